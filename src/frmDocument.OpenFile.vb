' Loads a lace design into this document window and refreshes the parent frmMain's ribbon
' controls, colour pickers, sliders and layer combo to match the document's state. OpenFile picks
' a loader from the file extension: lc8 files go through clsLace8Design, and lc5 to lc7 files are
' read field by field from a binary stream. Older designs then have their coordinates rescaled
' with ProcessLoadedPoint and their element sizes adjusted. Once loading ends, OpenFile calls
' SetupLayersDropdown, EnableDocMenuItems and SetupToolbarItems to push the document's Grid,
' Layers, background and shape state onto the main form. FormDeactivated uses EnableCommands to
' turn the same command set off.
#Region "Imports"

Imports System.IO
Imports System.Drawing.Drawing2D
Imports ABCpdf
Imports DevComponents.DotNetBar

#End Region

Partial Public Class frmDocument
    Inherits Office2007Form

#Region "Functions"

    ''' <summary>
    ''' Copies this document's grid colours, bold-line frequency, background angle, duplicate
    ''' offsets, layer details and current shape onto frmMain's controls. The parent form is cast
    ''' without a Nothing check, so this needs a frmMain parent; OpenFile only calls it after
    ''' checking for one.
    ''' </summary>
    Public Sub SetupToolbarItems()

        Dim frm As frmMain
        frm = TryCast(Me.ParentForm, frmMain)

        Dim com As Command

        ' Each colour picker needs UpdateSelectedColorImage after SelectedColor is set so its
        ' button image shows the new colour.
        frm.colpickGridDotColour.SelectedColor = Grid.DotColor
        frm.colpickGridDotColour.UpdateSelectedColorImage()

        frm.colpickGridLineColour.SelectedColor = Grid.LineColor
        frm.colpickGridLineColour.UpdateSelectedColorImage()

        frm.colpickGridHighlightColour.SelectedColor = Grid.HighlightColor
        frm.colpickGridHighlightColour.UpdateSelectedColorImage()

        frm.colpickGridBackgroundColour.SelectedColor = Grid.BackgroundColor
        frm.colpickGridBackgroundColour.UpdateSelectedColorImage()

        frm.colpickGuidelineColour.SelectedColor = Grid.GuidelineColor
        frm.colpickGuidelineColour.UpdateSelectedColorImage()

        com = frm.sliderBoldGridRepeat.Command
        ' Commands are bound to Nothing while the bold-repeat slider is set and bound back to this
        ' document afterwards, the same pattern SetupLayersDropdown uses when it detaches the
        ' combo's Command around its changes.
        frm.BindCommands(Nothing)
        frm.sliderBoldGridRepeat.Value = Grid.BoldFreq
        frm.sliderBoldGridRepeat.Text = My.Resources.Bold_Line_Repeat__ & Grid.BoldFreq.ToString
        frm.BindCommands(Me)

        frm.SliderBackgroundAngle.Value = background.angle
        frm.SliderBackgroundAngle.Text = My.Resources.Background_Angle__ & frm.SliderBackgroundAngle.Value.ToString & "°"

        frm.SliderDupX.Value = frm.gPrefs.DupXOff
        frm.SliderDupY.Value = frm.gPrefs.DupYOff
        frm.SliderDupX.Text = My.Resources.Horizonal_Offset__ & frm.gPrefs.DupXOff.ToString
        frm.SliderDupY.Text = My.Resources.Vertical_Offset__ & frm.gPrefs.DupYOff.ToString

        SetupLayersDropdown()
        SetupLayersDetailsInToolbar()

        frm.SetStatusBarValues()

        ' The shape and filled-shape buttons show matching images for the current shape; a shape
        ' type with no Case leaves both images unchanged.
        Select Case CurrentShape

            Case modEnums.ShapeType.SHAPE_CIRCLE
                frm.cmdShape.Image = My.Resources.LaceResources.circle
                frm.cmdFilledShape.Image = My.Resources.LaceResources.filledcircle

            Case modEnums.ShapeType.SHAPE_DIAMOND
                frm.cmdShape.Image = My.Resources.LaceResources.diamond
                frm.cmdFilledShape.Image = My.Resources.LaceResources.filleddiamond

            Case modEnums.ShapeType.SHAPE_HEXAGON
                frm.cmdShape.Image = My.Resources.LaceResources.hexagon
                frm.cmdFilledShape.Image = My.Resources.LaceResources.filledhexagon

            Case modEnums.ShapeType.SHAPE_PENTAGON
                frm.cmdShape.Image = My.Resources.LaceResources.pentagon
                frm.cmdFilledShape.Image = My.Resources.LaceResources.filledpentagon

            Case modEnums.ShapeType.SHAPE_ROTSQUARE
                frm.cmdShape.Image = My.Resources.LaceResources.rotatablerect
                frm.cmdFilledShape.Image = My.Resources.LaceResources.filledrotatablerect

            Case modEnums.ShapeType.SHAPE_SQUARE
                frm.cmdShape.Image = My.Resources.LaceResources.square
                frm.cmdFilledShape.Image = My.Resources.LaceResources.filledsquare

            Case modEnums.ShapeType.SHAPE_TRIANGLE
                frm.cmdShape.Image = My.Resources.LaceResources.triangle
                frm.cmdFilledShape.Image = My.Resources.LaceResources.filledtriangle

            Case modEnums.ShapeType.SHAPE_STAR
                frm.cmdShape.Image = My.Resources.LaceResources.star
                frm.cmdFilledShape.Image = My.Resources.LaceResources.filledstar

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the 20-entry layer combo from Layers.LayerName and selects the current layer.
    ''' </summary>
    Public Sub SetupLayersDropdown()

        Dim frm As frmMain
        frm = TryCast(Me.ParentForm, frmMain)

        Dim i As Integer
        Dim com As Command

        ' The combo's Command is detached while items are cleared, added and selected, then
        ' restored, so these programmatic changes run with no command attached.
        com = frm.comboCurrentLayer.Command
        frm.comboCurrentLayer.Command = Nothing
        frm.comboCurrentLayer.Items.Clear()
        For i = 1 To 20

            ' Entries are numbered 1 to 20 with two digits (01, 02, ...), while LayerName is
            ' zero-based, hence i - 1; for i = 3 the entry reads the prefix, "03: " and
            ' LayerName(2).
            frm.comboCurrentLayer.Items.Add(My.Resources.Layer_Initial__ & i.ToString("D2") & ": " & Layers.LayerName(i - 1))
        Next
        ' CurrentLayer is zero-based, so it maps directly to the combo index of the entry built
        ' from the same LayerName slot.
        frm.comboCurrentLayer.SelectedIndex = Layers.CurrentLayer
        frm.comboCurrentLayer.Command = com

    End Sub

    ''' <summary>
    ''' Refreshes menu checks, the layer colour picker, the count of elements on the current layer
    ''' and the status-bar layer label.
    ''' </summary>
    Public Sub SetupLayersDetailsInToolbar()

        Dim frm As frmMain
        frm = TryCast(Me.ParentForm, frmMain)

        Dim itm As clsLaceItem
        Dim num As Long

        SetMenuChecks()

        frm.colpickLayerColour.SelectedColor = Layers.Colour(Layers.CurrentLayer)

        num = 0
        ' Counts every item whose Layer equals the current layer; with no items the label shows 0.
        For Each itm In Items
            If itm.Layer = Layers.CurrentLayer Then
                num = num + 1
            End If
        Next
        frm.lblCurrentLayerNumElements.Text = num.ToString & My.Resources._Elements__
        ' The label numbers the layer from 1 (CurrentLayer + 1 with two digits) and inserts the
        ' locked suffix only when that layer is locked.
        frm.lblStatusLayer.Text = My.Resources.Layer_Initial__ & (Layers.CurrentLayer + 1).ToString("D2") & IIf(Layers.Locked(Layers.CurrentLayer) = True, My.Resources._locked__, "").ToString & ": " & Layers.LayerName(Layers.CurrentLayer)

    End Sub

    ''' <summary>
    ''' Turns on this document's commands and resyncs menu checks, zoom, scroll ranges and
    ''' selection-dependent commands; it does nothing while the form is hidden.
    ''' </summary>
    Private Sub EnableDocMenuItems()

        If Me.Visible = True Then

            EnableCommands(True)
            SetMenuChecks()

            'Reset Zoom percent value
            Dim zoomValue As Integer
            ' Zoom text shows the true percentage, but the value given to the zoom control is
            ' remapped piecewise: 25–100% maps to 0–100 and 100–500% maps to 100–200.
            zoomValue = CInt(Fix(ScaleFactor * 100))
            CommandZoom.Text = zoomValue.ToString & "%"
            If zoomValue < 100 Then
                ' Example: ScaleFactor 0.5 gives 50, then (50 - 25) * 100 / 75 = 33.3, stored as
                ' 33.
                zoomValue = CInt(((zoomValue - 25) * 100) / 75)
            ElseIf zoomValue > 100 Then
                ' Example: ScaleFactor 3 gives 300, then (300 - 100) * 100 / 400 + 100 = 150;
                ' exactly 100% is left as 100.
                zoomValue = CInt(((zoomValue - 100) * 100) / 400) + 100
            End If
            CommandZoom.SetValue("Value", zoomValue)

            SetAutoscrollValues(ScaleFactor)

            UpdateSelectionCommandsState()

        End If

    End Sub

    ''' <summary>
    ''' Called when this document stops being the active one; it turns off every command
    ''' EnableCommands controls.
    ''' </summary>
    Public Sub FormDeactivated()
        DisableDocMenuItems()
    End Sub

    Private Sub DisableDocMenuItems()
        EnableCommands(False)
    End Sub


    ''' <summary>
    ''' Sets Enabled on each document command to en. A few also need extra state when enabling:
    ''' filled-shape and freehand-fill tools need a visible, non-polar grid, background commands
    ''' need a loaded background image, and undo/redo need UndoPossible or RedoPossible. When en is
    ''' False, every one is disabled.
    ''' </summary>
    Private Sub EnableCommands(ByVal en As Boolean)

        CommandShowGrid.Enabled = en
        CommandTinyDots.Enabled = en
        CommandStandardDots.Enabled = en
        CommandLargeDots.Enabled = en
        CommandNoLines.Enabled = en
        CommandStandardLines.Enabled = en
        CommandTambourLines.Enabled = en
        CommandBasicGround.Enabled = en
        CommandHoneycombGround.Enabled = en
        CommandRosegroundGround.Enabled = en
        CommandFlandersGround.Enabled = en
        CommandKatGround.Enabled = en
        CommandGridDotColour.Enabled = en
        CommandGridLineColour.Enabled = en
        CommandGridHighlightColour.Enabled = en
        CommandGridBackgroundColour.Enabled = en
        CommandLayer.Enabled = en
        CommandLayerColour.Enabled = en
        CommandLayerLock.Enabled = en
        CommandLayerOn.Enabled = en
        CommandUseLayerColours.Enabled = en
        CommandExportPDF.Enabled = en
        CommandExportEPS.Enabled = en
        CommandExportJPG.Enabled = en
        CommandExportPNG.Enabled = en
        CommandCut.Enabled = en
        CommandCopy.Enabled = en
        CommandPaste.Enabled = en
        CommandDelete.Enabled = en
        CommandSelectAll.Enabled = en
        CommandDeselectAll.Enabled = en
        CommandDuplicate.Enabled = en
        CommandChangeColour.Enabled = en
        CommandEdit.Enabled = en
        CommandChangeSize.Enabled = en
        CommandToDots.Enabled = en
        CommandToDotDash.Enabled = en
        CommandToTrail.Enabled = en
        CommandToFootside.Enabled = en
        CommandSetAngle.Enabled = en
        CommandSnapToGrid.Enabled = en
        CommandShowGridOnTop.Enabled = en
        CommandBoldGridFreq.Enabled = en
        CommandGuidelineColour.Enabled = en
        CommandShowGuidelines.Enabled = en
        CommandColoursAndWidths.Enabled = en
        CommandSavePreferences.Enabled = en
        CommandToolGroupSelect.Enabled = en
        CommandToolFreehandSelect.Enabled = en
        CommandToolSingleSelect.Enabled = en
        CommandToolDot.Enabled = en
        CommandToolGimp.Enabled = en
        CommandToolCurvedGimp.Enabled = en
        CommandToolTally.Enabled = en
        CommandToolLeaf.Enabled = en
        CommandToolRoseground.Enabled = en
        CommandToolFan.Enabled = en
        CommandToolShape.Enabled = en
        CommandToolFilledShape.Enabled = en And (Grid.Show = True) And (Grid.Type <> modEnums.GridType.Polar)
        CommandToolFreehandFill.Enabled = en And (Grid.Show = True) And (Grid.Type <> modEnums.GridType.Polar)
        CommandToolSpider.Enabled = en
        CommandToolText.Enabled = en
        CommandToolArrowLine.Enabled = en
        CommandToolBackgroundAdjustMode.Enabled = en And (background.image IsNot Nothing)
        CommandToolSmoothCurve.Enabled = en
        CommandToolTrailArtist.Enabled = en
        CommandToolFreehandArtist.Enabled = en
        CommandToolPicture.Enabled = en
        CommandUndo.Enabled = en And UndoPossible
        CommandRedo.Enabled = en And RedoPossible
        CommandDeleteAllTwists.Enabled = en
        CommandDelTwists.Enabled = en
        Command1Twist.Enabled = en
        Command2Twists.Enabled = en
        Command3Twists.Enabled = en
        Command4Twists.Enabled = en
        CommandSelectAllLayer.Enabled = en
        CommandSelectAllType.Enabled = en
        CommandShowRulers.Enabled = en
        CommandRulerCMorInch.Enabled = en
        CommandArrowType.Enabled = en
        CommandFlip.Enabled = en
        CommandRotate.Enabled = en
        CommandRotateRoundPoint.Enabled = en
        CommandGroup.Enabled = en
        CommandUngroup.Enabled = en
        CommandClose.Enabled = en
        CommandResetToDefault.Enabled = en
        CommandToFront.Enabled = en
        CommandToBack.Enabled = en
        CommandForward1Layer.Enabled = en
        CommandBack1Layer.Enabled = en
        CommandToCurrentLayer.Enabled = en
        CommandSelectDuplicates.Enabled = en
        CommandLoadBackground.Enabled = en
        CommandClearBackground.Enabled = en And (background.image IsNot Nothing)
        CommandBackgroundOn.Enabled = en And (background.image IsNot Nothing)
        CommandBackgroundAngle.Enabled = en And (background.image IsNot Nothing)
        CommandStarPoints.Enabled = en
        CommandStarDepth.Enabled = en
        CommandCurveNodesVisible.Enabled = en
        CommandLoadMotif.Enabled = en
        CommandSaveMotif.Enabled = en
        CommandDupX.Enabled = en
        CommandDupY.Enabled = en

    End Sub

    ''' <summary>
    ''' Loads a design file into this document by extension: lc8 through clsLace8Design, lc5, lc6
    ''' and lc7 through the binary reader below. IsFromExisting keeps the document's FileName from
    ''' being replaced. An empty filename returns at once, and an unknown extension shows a message
    ''' and closes the form.
    ''' </summary>
    Public Sub OpenFile(ByVal filename As String, Optional ByVal IsFromExisting As Boolean = False)

        If filename = "" Then Exit Sub

        Dim frm As frmMain
        frm = TryCast(Me.ParentForm, frmMain)

        Dim ver As Integer
        Dim legacyGridType As Integer = 0
        Dim gridcorner As Integer = 0

        ver = 0
        ' Version comes only from the last three characters of the name, compared in lower case;
        ' the file contents are not checked.
        If filename.ToLower.EndsWith("lc8") Then ver = 8
        If filename.ToLower.EndsWith("lc7") Then ver = 7
        If filename.ToLower.EndsWith("lc6") Then ver = 6
        If filename.ToLower.EndsWith("lc5") Then ver = 5

        If ver = 0 Then
            MsgBox(My.Resources.Invalid_File_Extension__)
            Me.Close()
            Exit Sub
        End If

        If IsFromExisting = False Then
            Me.FileName = filename     'don't set this if a new doc has been created from an existing one
        End If
        If ver < 8 Then Me.FileName = ""   'marks that design has been loaded from previous versions, which might need saving in a different format

        ' Cleared before loading and again after the toolbar refresh at the end.
        DocumentChanged = False


        If ver = 8 Then

            Try
                Dim design As clsLace8Design
                ' A load exception is reported with its message and ends the method before the
                ' toolbar and menu refresh at the end of OpenFile.
                design = clsLace8Design.LoadFromFile(filename)
                If design IsNot Nothing Then
                    design.CopyToDoc(Me)
                    Me.hRuler.Visible = RulerPrefs.RulersVisible
                    Me.vRuler.Visible = RulerPrefs.RulersVisible
                End If

            Catch ex As Exception
                MsgBox(My.Resources.Error_loading___ & filename & " : " & ex.Message)
                Exit Sub
            End Try


        Else

            Dim inputStream As FileStream
            ' The stream is opened before the Try, so an open failure propagates to the caller,
            ' and the Finally only closes a stream that was opened.
            inputStream = New FileStream(filename, FileMode.Open)

            Dim reader As BinaryReader
            reader = New BinaryReader(inputStream)

            Dim count As Integer
            Dim itm As clsLaceItem
            Dim cont As Boolean

            Try

                Do While True

                    ' Each item takes the current GUID and GUID moves on before Read is tried, so
                    ' the read that ends the loop also uses up one GUID value.
                    itm = New clsLaceItem(GUID)
                    GUID += 1
                    ' Items are read back to back until Read returns False. That return marks the
                    ' end of the item list, and the fixed-layout settings that follow start there.
                    If itm.Read(reader, ver) = True Then
                        itm.Selected = False
                        ' Items stored without a type are loaded as dots.
                        If itm.Type = modEnums.LaceItemType.LACEITEM_UNDEFINED Then
                            itm.Type = modEnums.LaceItemType.LACEITEM_DOT
                        End If
                        Items.Add(itm)
                        cont = True
                    Else
                        cont = False
                    End If
                    If cont = False Then Exit Do

                Loop
                itm = Nothing

                'layers active/locked
                For count = 0 To 20
                    Dim lay As Byte
                    lay = reader.ReadByte
                    Layers.Active(count) = CBool(lay And 1)
                    Layers.Locked(count) = CBool(lay And 2)
                Next
                ' The current layer is stored as a 16-bit value and narrowed to a byte.
                Layers.CurrentLayer = CByte(reader.ReadUInt16)

                ' Versions 6 and 7 store 21 layer colours and a use-layer-colours flag; each name
                ' is set to a numbered default here, and version 7 later overwrites names 0 to 19
                ' from the file.
                If ver > 5 Then
                    For count = 0 To 20
                        Layers.Colour(count) = ReadColour(reader)
                        Layers.LayerName(count) = My.Resources.Layer_Initial_Colon__ & (count + 1).ToString
                    Next
                    Layers.UseLayerColours = reader.ReadBoolean
                End If

                ' Versions 5 and 6 carry one more colour at this point, read only to keep the
                ' stream position aligned.
                If ver < 7 Then ReadColour(reader)

                Dim lf As New LOGFONT
                Dim ilslf As New LOGFONT
                Dim ilslogf As New ILSLOGFONT

                ' The design-text font uses 32-bit fields in versions 6 and 7 (five fields, eight
                ' flag bytes and a 32-byte face name, 60 bytes) and 16-bit fields in version 5 (50
                ' bytes). The result is applied to every design-group text item.
                If ver > 5 Then
                    With lf
                        .lfHeight = reader.ReadUInt32
                        .lfWidth = reader.ReadUInt32
                        .lfEscapement = reader.ReadUInt32
                        .lfOrientation = reader.ReadUInt32
                        .lfWeight = reader.ReadUInt32
                        .lfItalic = reader.ReadByte
                        .lfUnderline = reader.ReadByte
                        .lfStrikeOut = reader.ReadByte
                        .lfCharSet = reader.ReadByte
                        .lfOutPrecision = reader.ReadByte
                        .lfClipPrecision = reader.ReadByte
                        .lfQuality = reader.ReadByte
                        .lfPitchAndFamily = reader.ReadByte
                        .lfFaceName = reader.ReadBytes(32)
                    End With
                    Dim fc As String
                    Dim fs As FontStyle
                    fc = ConvertToString(lf.lfFaceName)
                    fc = StripNulls(fc)
                    fs = FontStyle.Regular
                    If lf.lfItalic Then fs = fs Or FontStyle.Italic
                    ' Bold is set only when the weight is exactly 700, and italic for any nonzero
                    ' italic byte.
                    If lf.lfWeight = 700 Then fs = fs Or FontStyle.Bold
                    For Each itm In Items
                        If itm.Type = modEnums.LaceItemType.LACEITEM_TEXT And itm.TextType = modEnums.ElementGroup.TEXTGROUP_DESIGN Then
                            itm.TextFontFace = fc
                            itm.TextFontStyle = fs
                        End If
                    Next
                Else
                    ' Version 5 layout: five 16-bit fields, then the same flag bytes and 32-byte
                    ' face name.
                    With ilslogf
                        .lfHeight = reader.ReadInt16
                        .lfWeight = reader.ReadInt16
                        .lfEscapement = reader.ReadInt16
                        .lfOrientation = reader.ReadInt16
                        .lfWeight = reader.ReadInt16
                        .lfItalic = reader.ReadByte
                        .lfUnderline = reader.ReadByte
                        .lfStrikeOut = reader.ReadByte
                        .lfCharSet = reader.ReadByte
                        .lfOutPrecision = reader.ReadByte
                        .lfClipPrecision = reader.ReadByte
                        .lfQuality = reader.ReadByte
                        .lfPitchAndFamily = reader.ReadByte
                        .lfFaceName = reader.ReadBytes(32)
                    End With
                    Dim fc As String
                    Dim fs As FontStyle
                    fc = ConvertToString(ilslogf.lfFaceName)
                    fs = FontStyle.Regular
                    If ilslogf.lfItalic Then fs = fs Or FontStyle.Italic
                    If ilslogf.lfWeight = 700 Then fs = fs Or FontStyle.Bold
                    For Each itm In Items
                        If itm.Type = modEnums.LaceItemType.LACEITEM_TEXT And itm.TextType = modEnums.ElementGroup.TEXTGROUP_DESIGN Then
                            itm.TextFontFace = fc
                            itm.TextFontStyle = fs
                        End If
                    Next
                End If

                ' Version 7 adds a second font block, applied to text items whose TextType is
                ' above the design group.
                If ver = 7 Then

                    With ilslf
                        .lfHeight = reader.ReadInt32
                        .lfWidth = reader.ReadInt32
                        .lfEscapement = reader.ReadInt32
                        .lfOrientation = reader.ReadInt32
                        .lfWeight = reader.ReadInt32
                        .lfItalic = reader.ReadByte
                        .lfUnderline = reader.ReadByte
                        .lfStrikeOut = reader.ReadByte
                        .lfCharSet = reader.ReadByte
                        .lfOutPrecision = reader.ReadByte
                        .lfClipPrecision = reader.ReadByte
                        .lfQuality = reader.ReadByte
                        .lfPitchAndFamily = reader.ReadByte
                        .lfFaceName = reader.ReadBytes(32)
                    End With
                    Dim fc As String
                    Dim fs As FontStyle
                    fc = ConvertToString(ilslf.lfFaceName)
                    fs = FontStyle.Regular
                    If ilslf.lfItalic Then fs = fs Or FontStyle.Italic
                    If ilslf.lfWeight = 700 Then fs = fs Or FontStyle.Bold
                    For Each itm In Items
                        If itm.Type = modEnums.LaceItemType.LACEITEM_TEXT And itm.TextType > modEnums.ElementGroup.TEXTGROUP_DESIGN Then
                            itm.TextFontFace = fc
                            itm.TextFontStyle = fs
                        End If
                    Next

                End If

                ' Grid settings come in fixed order; for a version 7 file, changing any read here
                ' shifts every field after it.
                With Grid

                    .Type = CType(reader.ReadUInt16, modEnums.GridType)
                    ' The raw stored grid type is kept before any remapping below, because the
                    ' later rescale of version 5 and 6 items needs the original number.
                    legacyGridType = .Type

                    .Corner = CBool(reader.ReadUInt16)
                    ' CInt(True) is -1 in Visual Basic, so gridcorner is -1 for corner grids and 0
                    ' otherwise. ProcessLoadedPoint multiplies its base offsets by this value.
                    gridcorner = CInt(.Corner)

                    .DotColor = ReadColour(reader)
                    .LineColor = ReadColour(reader)
                    .HighlightColor = ReadColour(reader)
                    .BackgroundColor = ReadColour(reader)
                    .Show = CBool(reader.ReadUInt16)
                    .Lines = CByte(reader.ReadUInt16)
                    .Ground = CByte(reader.ReadUInt16)
                    .PRatio = CSng(reader.ReadDouble)
                    .DotSize = CByte(reader.ReadUInt16 + 2) 'seems to be processed differently on loading, deduct 2 each time
                    .Snap = CBool(reader.ReadUInt16)
                    ' Quarter-polar exists only from version 6; version 5 files default to off.
                    If ver > 5 Then
                        .QtrPolar = reader.ReadBoolean
                    Else
                        .QtrPolar = False
                    End If

                    ' Only version 7 stores the grid angle, guideline colour and draw angle; it
                    ' maps Centre_Square to Polar.
                    If ver = 7 Then
                        'angle added for version 7
                        .Angle = reader.ReadSingle
                        .GuidelineColor = ReadColour(reader)
                        .DrawAngle = reader.ReadUInt32
                        If .Type = modEnums.GridType.Centre_Square Then .Type = modEnums.GridType.Polar
                    Else
                        ' Older files get a 90 draw angle, and most grid types become Angled with
                        ' a fixed angle; for example a version 6 Ground_Triangle grid becomes
                        ' Angled at 60 degrees, and Centre_Square becomes Polar at 45.
                        .DrawAngle = 90
                        .Angle = 45
                        Select Case .Type
                            Case modEnums.GridType.Angled
                                .Angle = 45
                                .Type = modEnums.GridType.Angled
                            Case modEnums.GridType.User
                                .Angle = 52
                                .Type = modEnums.GridType.Angled
                            Case modEnums.GridType.Polar
                                .Angle = 54
                                .Type = modEnums.GridType.Angled
                            Case modEnums.GridType.Ground_Square
                                .Angle = 56
                                .Type = modEnums.GridType.Angled
                            Case modEnums.GridType.Ground_Triangle
                                .Angle = 60
                                .Type = modEnums.GridType.Angled
                            Case modEnums.GridType.Ground_Hexagon
                                .Angle = 72
                                .Type = modEnums.GridType.Angled
                            Case modEnums.GridType.Centre_Square
                                .Angle = 45
                                .Type = modEnums.GridType.Polar
                        End Select
                    End If

                End With

                'Load Draw parameters

                If ver > 5 Then

                    ' Version 7 stores element widths, colours, obsolete settings, layer names and
                    ' guidelines here; version 6 stores legacy curve data instead.
                    If ver = 7 Then

                        With Draw

                            .LeafWidth = reader.ReadUInt16
                            .GimpWidth = reader.ReadUInt16
                            .CurvedGimpWidth = reader.ReadUInt16
                            .SmoothWidth = reader.ReadUInt16
                            .ArrowWidth = reader.ReadUInt16
                            .ArrowSize = reader.ReadUInt16
                            .FanDepth = reader.ReadUInt16
                            .TallySize = reader.ReadUInt16
                            .RosegroundSize = reader.ReadUInt16

                        End With

                        'colours
                        With Colours
                            .Dot = ReadColour(reader)
                            .Gimp = ReadColour(reader)
                            .CurvedGimp = ReadColour(reader)
                            .Tally = ReadColour(reader)
                            .Rose = ReadColour(reader)
                            .Leaf = ReadColour(reader)
                            .Text = ReadColour(reader)
                            .SmoothCurve = ReadColour(reader)
                            .Arrow = ReadColour(reader)
                            'Not Used - was File
                            ReadColour(reader)
                        End With

                        ' Obsolete settings are read and discarded in their stored order and sizes
                        ' so the stream reaches the layer names and guidelines at the right
                        ' offset.
                        reader.ReadUInt16() 'Old file setting DefaultColourLine
                        reader.ReadUInt16() 'Old file setting DefaultColourDots
                        reader.ReadUInt16() 'Old file setting DefaultGridDotColour
                        reader.ReadUInt16() 'Old file setting DefaultGridLineColour
                        reader.ReadUInt16() 'Old file setting DefaultGridHighlightColour
                        reader.ReadUInt16() 'Old file setting DefaultGridBackgroundColour
                        reader.ReadUInt16() 'Old file setting OutputFileFormat
                        reader.ReadDouble() 'Old file setting OutputEPSScale
                        reader.ReadUInt16() 'Old file setting OutputJPGQual
                        reader.ReadBoolean() 'Old file setting OutputHideGrid
                        ReadColour(reader) 'Old file setting OutputColBack 
                        reader.ReadUInt16() 'Old file setting Autosave
                        reader.ReadUInt16() 'Old file setting AutosaveVal
                        reader.ReadUInt16() 'Old file setting AutosaveInterval
                        reader.ReadBoolean() 'Old file setting SaveOverwrite
                        reader.ReadSingle() 'Old file setting ConsoleScale - not used in new GUI apps
                        'Not Used - was ArtPath
                        reader.ReadBoolean()
                        'Not used - was ArtFile(4)
                        reader.ReadUInt16()
                        reader.ReadBoolean()
                        reader.ReadUInt16()
                        reader.ReadInt32()
                        reader.ReadInt32()
                        reader.ReadUInt16()
                        reader.ReadUInt16()
                        reader.ReadUInt16()
                        reader.ReadUInt16() 'Unused spare 
                        reader.ReadBytes(5) 'no equivalent entry in LECAD file
                        reader.ReadBytes(5) 'no equivalent entry in LECAD file
                        reader.ReadBytes(126) 'Unused Spare 
                        reader.ReadByte()
                        reader.ReadByte()
                        reader.ReadByte()
                        reader.ReadByte()
                        reader.ReadByte()
                        reader.ReadByte()
                        reader.ReadByte()
                        reader.ReadByte()
                        reader.ReadByte()

                        Dim pos As Integer
                        ' Twenty 20-byte names are read into layers 0 to 19; layer 20 keeps the
                        ' numbered default set earlier.
                        For pos = 0 To 19
                            Dim Temp As Byte()
                            ReDim Temp(19)

                            Temp = reader.ReadBytes(20)
                            Layers.LayerName(pos) = ConvertToString(Temp)
                        Next pos

                        'GUIDELINES
                        'available from version 7 on

                        Dim gl As Guideline
                        ' Guidelines are read until Read returns False or throws, which also
                        ' covers the end of the stream. Only guidelines with a positive X or Y are
                        ' kept.
                        Do While True


                            gl = New Guideline
                            Try
                                If gl.Read(reader) = True Then
                                    If gl.xypos.X > 0 Or gl.xypos.Y > 0 Then
                                        Guidelines.Add(gl)
                                    End If
                                    cont = True
                                Else
                                    cont = False
                                End If
                            Catch ex As Exception
                                cont = False
                            End Try

                            If cont = False Then Exit Do

                        Loop
                        gl = Nothing


                    Else

                        ' Version 6 only; its curve data is read by LoadLegacyCurves at this
                        ' position in the stream.
                        LoadLegacyCurves(reader) 'from V8 on, curves processed in clsLaceItems

                    End If

                End If

            Finally
                ' Closing the stream in the Finally keeps the file from staying open when a read
                ' throws partway; the exception still propagates to the caller.
                inputStream.Close()
            End Try
            inputStream = Nothing

            ' Version 5 and 6 coordinates are converted to the current scale with the raw grid
            ' type and corner flag read earlier. Shapes are not moved, tally and roseground sizes
            ' reset to 1, and fans and text are recomputed.
            If ver < 7 Then
                'rescale items
                For Each itm In Items
                    If (itm.Type <> modEnums.LaceItemType.LACEITEM_SHAPE) Then RescaleItem(itm, legacyGridType, gridcorner)
                    If itm.Type = modEnums.LaceItemType.LACEITEM_TALLY Then itm.Size = 1
                    If itm.Type = modEnums.LaceItemType.LACEITEM_ROSEGROUND Then itm.Size = 1
                    ' The fan's stored end points are swapped, and its size comes from their
                    ' distance: a distance of 100 gives 50 * 0.414 = 20.7, then / 4 = 5.18,
                    ' rounded up to 6.
                    If itm.Type = modEnums.LaceItemType.LACEITEM_FAN Then
                        Dim p As Point = itm.StartPt
                        itm.StartPt = itm.EndPt
                        itm.EndPt = p
                        Dim h As Integer
                        Dim v As Integer
                        h = itm.StartPt.X - itm.EndPt.X
                        v = itm.StartPt.Y - itm.EndPt.Y
                        Dim dist As Double
                        dist = Math.Sqrt(CDbl(h) * CDbl(h) + CDbl(v) * CDbl(v))
                        dist /= 2
                        dist *= 0.414213562 'sqrt(2)-1
                        dist /= 4
                        itm.Size = CType(Math.Ceiling(dist), Byte)
                    End If
                    If itm.Type = modEnums.LaceItemType.LACEITEM_TEXT Then
                        'Size is inflated when loading from file - reduce value by dividing by 10
                        itm.Size = CByte(itm.Width \ 10)
                        itm.Text = StripNulls(itm.Text)
                        If itm.Size = 0 Then
                            itm.Size = 10
                        End If
                        itm.TextFontFace = "Arial"
                    End If
                Next
            End If

        End If

        ' The UI refresh runs only when the parent is a frmMain; the order refreshes status bar
        ' and layer combo, clears the changed flag, enables commands and finally syncs the
        ' toolbar.
        If Not frm Is Nothing Then

            frm.SetStatusBarValues()
            SetupLayersDropdown()
            DocumentChanged = False
            EnableDocMenuItems()
            SetupToolbarItems()

        End If

    End Sub


    ''' <summary>
    ''' Turns a fixed-length, zero-terminated ASCII byte buffer into a string. Every byte from the
    ''' first zero onward becomes a space and the result is trimmed, so {65, 66, 0, 67} gives "AB".
    ''' The caller's array is changed in place, since arrays are passed by reference even ByVal.
    ''' </summary>
    Public Function ConvertToString(ByVal input As Byte()) As String

        'converts a null terminated array of characters in to a string object

        Dim nullfound As Boolean = False
        Dim pos As Integer

        For pos = 0 To input.Length - 1
            If input(pos) = 0 Or nullfound Then
                nullfound = True
                input(pos) = 32
            End If
        Next

        Dim result As String
        result = System.Text.Encoding.ASCII.GetString(input)

        Return result.Trim

    End Function

    ''' <summary>
    ''' Converts a legacy item's coordinates in place: supercurves convert each element point, and
    ''' all other items convert their start, two control and end points through ProcessLoadedPoint.
    ''' </summary>
    Public Sub RescaleItem(ByRef Item As clsLaceItem, ByVal GridType As Integer, ByVal Corner As Integer)

        If Item.Type = modEnums.LaceItemType.LACEITEM_SUPERCURVE Then
            Dim pt As ilsPoint
            For Each pt In Item.Elements
                Dim converted As Point
                converted = ProcessLoadedPoint(pt.Point, GridType, Corner)
                pt.x = converted.X
                pt.y = converted.Y
            Next
        Else
            Item.StartPt = ProcessLoadedPoint(Item.StartPt, GridType, Corner)
            Item.CtrlPt1 = ProcessLoadedPoint(Item.CtrlPt1, GridType, Corner)
            Item.CtrlPt2 = ProcessLoadedPoint(Item.CtrlPt2, GridType, Corner)
            Item.EndPt = ProcessLoadedPoint(Item.EndPt, GridType, Corner)
        End If

    End Sub

    ''' <summary>
    ''' Keeps only the text before the first null character; InStr is 1-based, so "AB" &amp;
    ''' vbNullChar &amp; "C" gives position 3 and Left keeps 2 characters. Strings without a null
    ''' are returned unchanged.
    ''' </summary>
    Public Function StripNulls(ByVal OriginalStr As String) As String
        If InStr(OriginalStr, vbNullChar) > 0 Then
            OriginalStr = Strings.Left(OriginalStr, InStr(OriginalStr, vbNullChar) - 1)
        End If
        StripNulls = OriginalStr
    End Function

    ''' <summary>
    ''' Maps a version 5 or 6 point to current coordinates from the grid type's x/y scale, the
    ''' form's screen factors and the corner flag (0 or -1).
    ''' </summary>
    Public Function ProcessLoadedPoint(ByVal p As Point, ByVal GridType As Integer, ByVal Corner As Integer) As Point

        Dim stx As Double
        Dim sty As Double
        Dim scalex As Double = 6
        Dim scaley As Double = 6

        ' Types 1, 2 and 8, and any type without a Case, keep the 6 by 6 default.
        Select Case GridType
            Case 1, 2, 8
                scalex = 6
                scaley = 6
            Case 3
                scalex = 9
                scaley = 7
            Case 4
                scalex = 7
                scaley = 5
            Case 5
                scalex = 6
                scaley = 4
            Case 6
                scalex = 7
                scaley = 4
            Case 7
                scalex = 9
                scaley = 3
        End Select

        Dim isCorner As Boolean = False
        Dim testx As Integer
        Dim testy As Integer
        ' A point counts as a corner point only for corner grids, when X + Y exceeds 50*scalex*6 +
        ' 60*scaley*6; for type 1 that is 1800 + 2160 = 3960.
        If Corner Then
            testx = p.X
            testy = p.Y
            If testx + testy > 50 * scalex * 6 + 60 * scaley * 6 Then
                isCorner = True
            End If
        End If

        Dim scalefx As Double
        scalefx = screen.GetXF(Me)

        Dim scalefy As Double
        scalefy = screen.GetYF(Me)

        If isCorner = True Then

            Dim basey As Double
            ' With Corner = -1 this base is negative, so subtracting it moves Y up by 61 grid
            ' steps before scaling.
            basey = 61 * scaley * 6 * Corner

            Dim basex As Double
            basex = 0

            ' In this branch X is divided by scaley*6 and rescaled with scalefy*6, while Y uses
            ' scalex*6 and scalefx*6. Adding the new bases (also negative when Corner is -1) then
            ' positions the result.
            stx = (p.X - basex) / (scaley * 6)
            sty = (p.Y - basey) / (scalex * 6)

            stx *= scalefy * 6
            sty *= scalefx * 6

            basex = 75 * scalefy * 6 * Corner
            basey = 120 * scalefy * 6 * Corner

            stx += basex
            sty += basey

        Else

            Dim basex As Double
            ' For non-corner points on a corner grid both bases are negative; when Corner is 0
            ' they are zero, so for type 1 and a screen factor of 1, X = 600 maps to 600 / 6 =
            ' 100.
            basex = 51 * scalex * 6 * Corner
            Dim basey As Double
            basey = 59 * scaley * 6 * Corner

            stx = (p.X + basex) * scalefx / scalex
            sty = (p.Y + basey) * scalefy / scaley

        End If

        Dim result As Point
        ' The Double coordinates are converted to Integer when the Point is built, and Visual
        ' Basic rounds them to the nearest whole number.
        result = New Point(stx, sty)

        Return result

    End Function

#End Region


End Class
