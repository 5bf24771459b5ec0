' Handles the document window's command and keyboard events, changing its tool, background, ruler,
' grid, group or item state; most handlers then repaint screen, and many also call CommandExecuted
' or set DocumentChanged. Edits to arrow type, angle and star settings call SaveUndo before
' changing an item, and only the first item of a batch is passed True. Many handlers reach the
' parent frmMain through ParentForm for its sliders, switches and gPrefs. Motif insertion runs
' GetMotifFromID and then DoMotifOpen, which fills MotifItems with shifted items built from the
' motif and puts the window into its motif state.
#Region "Option Statements"
Option Strict On
Option Explicit On
#End Region

#Region "Imports Statements"
Imports System
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Collections.Generic
Imports System.ComponentModel
Imports DevComponents.DotNetBar
#End Region

Partial Public Class frmDocument

    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Windows API Functions for Color Cursors"
    ''' <summary>
    ''' The twist, paste, rotate and motif cursors. They were native Win32 resources read through
    ''' user32, which is not to be had here, and their art is missing: a placeholder stands in.
    ''' </summary>
    Private Class ColorCursor

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Works like TryLoadCursor, but gives the placeholder instead of Nothing when the cursor
        ''' cannot be loaded.
        ''' </summary>
        Public Shared Function LoadCursor(ByVal embeddedWin32ResourceID As Integer) As Cursor
            Dim loadedCursor As Cursor = TryLoadCursor(embeddedWin32ResourceID)
            If loadedCursor Is Nothing Then Return Cursors.Cross

            Return loadedCursor
        End Function

        Public Shared Function TryLoadCursor(ByVal embeddedWin32ResourceID As Integer) As Cursor
            Return Nothing
        End Function

    End Class
#End Region

#Region "enum UndoType"
    ''' <summary>
    ''' Kinds of undo record passed to SaveUndo; the handlers in this file pass only UNDO_CHANGE.
    ''' </summary>
    Public Enum UndoType
        UNDO_ADD = 1
        UNDO_DELETE = 2
        UNDO_CHANGE = 3
    End Enum
#End Region

    ''' <summary>
    ''' Unlike the supercurve, trail, freehand and picture tools below, the arrow and
    ''' background-adjust tools also update menu checks through SetMenuChecks.
    ''' </summary>
    Private Sub CommandToolArrow_Executed(sender As Object, e As EventArgs) Handles CommandToolArrowLine.Executed
        CurrentTool = ToolType.TOOL_ARROW
        SetMenuChecks()
        screen.Refresh()
    End Sub

    Private Sub CommandToolBGAdjust_Executed(sender As Object, e As EventArgs) Handles CommandToolBackgroundAdjustMode.Executed
        CurrentTool = ToolType.TOOL_BGADJUST
        SetMenuChecks()
        screen.Refresh()
        ' Confines the mouse pointer to the window's client area, converted to screen coordinates.
        Cursor.Clip = RectangleToScreen(ClientRectangle)
    End Sub

    Private Sub CommandToolSmoothCurve_Executed(sender As Object, e As EventArgs) Handles CommandToolSmoothCurve.Executed
        CurrentTool = ToolType.TOOL_SUPERCURVE
        screen.Refresh()
    End Sub

    Private Sub CommandToolTrailArtist_Executed(sender As Object, e As EventArgs) Handles CommandToolTrailArtist.Executed
        CurrentTool = ToolType.TOOL_TRAILARTIST
        screen.Refresh()
    End Sub

    Private Sub CommandToolFreehandArtist_Executed(sender As Object, e As EventArgs) Handles CommandToolFreehandArtist.Executed
        CurrentTool = ToolType.TOOL_FREEHANDARTIST
        screen.Refresh()
    End Sub

    Private Sub CommandToolPicture_Executed(sender As Object, e As EventArgs) Handles CommandToolPicture.Executed
        CurrentTool = ToolType.TOOL_PICTURE
        screen.Refresh()
    End Sub

    ''' <summary>
    ''' Maps Ctrl shortcuts onto the same handlers the ribbon commands use. The checks are separate
    ''' Ifs, so Delete works with or without modifiers while the letter shortcuts need Control.
    ''' </summary>
    Private Sub frmDocument_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Dim MDI As frmMain

        ' The parent is looked up here but used only by the Ctrl+V branch, which checks its
        ' pastepossible flag.
        MDI = TryCast(Me.ParentForm, frmMain)

        If e.Control = True Then
            ControlPressed = True
        End If

        If e.Shift = True Then
            ShiftPressed = True
        End If

        If e.KeyCode = Keys.Delete Then
            CommandDelete_Executed(sender, e)
        End If

        If e.Control = True And e.KeyCode = Keys.A Then
            CommandSelectAll_Executed(sender, e)
        End If

        If e.Control = True And e.KeyCode = Keys.X Then
            ' Cut, copy and duplicate are skipped when nothing is selected; undo and redo are
            ' gated by UndoPossible and RedoPossible.
            If NumSelected() > 0 Then
                CommandCut_Executed(sender, e)
            End If
        End If

        If e.Control = True And e.KeyCode = Keys.C Then
            If NumSelected() > 0 Then
                CommandCopy_Executed(sender, e)
            End If
        End If

        If e.Control = True And e.KeyCode = Keys.V Then
            If MDI.pastepossible = True Then
                CommandPaste_Executed(sender, e)
            End If
        End If

        If e.Control = True And e.KeyCode = Keys.E Then
            CommandEdit_Executed(sender, e)
        End If

        If e.Control = True And e.KeyCode = Keys.Z Then
            If UndoPossible = True Then
                CommandUndo_Executed(sender, e)
            End If
        End If

        If e.Control = True And e.KeyCode = Keys.Y Then
            If RedoPossible = True Then
                CommandRedo_Executed(sender, e)
            End If
        End If

        If e.Control = True And e.KeyCode = Keys.D Then
            If NumSelected() > 0 Then
                CommandDuplicate_Executed(sender, e)
            End If
        End If

        ' M is tracked as held without needing Control, and only its own release in KeyUp clears
        ' the flag.
        If e.KeyCode = Keys.M Then
            MPressed = True
        End If

        ' R alone forces a repaint of the drawing surface.
        If e.KeyCode = Keys.R Then
            screen.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Any key release clears both the Control and Shift flags, even when the released key was
    ''' neither, while MPressed clears only when M itself is released.
    ''' </summary>
    Private Sub frmDocument_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp

        ControlPressed = False
        ShiftPressed = False

        If e.KeyCode = Keys.M Then
            MPressed = False
        End If
    End Sub

    Private Sub CommandToDots_Executed(sender As Object, e As EventArgs) Handles CommandToDots.Executed
        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        ' False converts to dots, while the dot-dash handler below passes True to the same
        ' DoDotDash.
        DoDotDash(False)
        mdi.SetStatusBarValues()
        screen.Refresh()
        CommandExecuted()

    End Sub

    Private Sub CommandToDotDash_Executed(sender As Object, e As EventArgs) Handles CommandToDotDash.Executed
        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        DoDotDash(True)
        mdi.SetStatusBarValues()
        screen.Refresh()
        CommandExecuted()

    End Sub

    Private Sub CommandToTrail_Executed(sender As Object, e As EventArgs) Handles CommandToTrail.Executed
        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        ' DoFoot(True) is the trail conversion; the footside handler passes False.
        DoFoot(True)
        mdi.SetStatusBarValues()
        screen.Refresh()
        CommandExecuted()

    End Sub

    Private Sub CommandToFootside_Executed(sender As Object, e As EventArgs) Handles CommandToFootside.Executed
        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        DoFoot(False)
        mdi.SetStatusBarValues()
        screen.Refresh()
        CommandExecuted()

    End Sub

    Private Sub CommandColoursAndWidths_Executed(sender As Object, e As EventArgs) Handles CommandColoursAndWidths.Executed

        Dim mdi As frmMain
        Dim frm As frmColoursAndWidths

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        ' The dialog gets this document and the main form, and the repaint and CommandExecuted run
        ' whatever result the dialog returns.
        frm = New frmColoursAndWidths

        frm.doc = Me
        frm.mdi = mdi
        frm.ShowDialog()

        screen.Refresh()
        CommandExecuted()

    End Sub

    Private Sub CommandGlobalPreferences_Executed(sender As Object, e As EventArgs)

        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

    End Sub

    Private Sub CommandShowRulers_Executed(sender As Object, e As EventArgs) Handles CommandShowRulers.Executed

        Dim mdi As frmMain
        Dim icb As CheckBoxItem

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        ' The sender's checked state drives both rulers and is recorded in RulerPrefs, which
        ' CommandSavePreferences can store as the default.
        icb = TryCast(sender, CheckBoxItem)
        hRuler.Visible = icb.Checked
        vRuler.Visible = icb.Checked
        RulerPrefs.RulersVisible = icb.Checked
        screen.Refresh()

    End Sub

    Private Sub CommandRulerCMorInch_Executed(sender As Object, e As EventArgs) Handles CommandRulerCMorInch.Executed
        Dim sw As SwitchButtonItem

        If TypeOf (sender) Is SwitchButtonItem Then
            sw = TryCast(sender, SwitchButtonItem)
            ' Switch off means centimetres and on means inches; CommandResetToDefault_Executed
            ' sets the switch back with the same mapping.
            If sw.Value = False Then
                RulerPrefs.RulerCMorInch = RulerScale.CM
            Else
                RulerPrefs.RulerCMorInch = RulerScale.INCH
            End If
            hRuler.Refresh()
            vRuler.Refresh()
        End If

        screen.Refresh()
    End Sub

    Private Sub CommandArrowType_Executed(sender As Object, e As EventArgs) Handles CommandArrowType.Executed

        Dim d As ButtonItem
        Dim ta As ArrowType
        Dim ud As Boolean
        Dim cmd As String

        If TypeOf (sender) Is ButtonItem Then
            d = TryCast(sender, ButtonItem)
            ' The arrow style is chosen by the clicked button's Name; for example, a button named
            ' cmdArrowTriangle gives TRIANGLE_ARROW.
            cmd = d.Name
            If cmd = "cmdArrowSimple" Then
                ta = ArrowType.SIMPLE_ARROW
            ElseIf cmd = "cmdArrowSmallSimple" Then
                ta = ArrowType.SIMPLE_SMALL_ARROW
            ElseIf cmd = "cmdArrowTriangle" Then
                ta = ArrowType.TRIANGLE_ARROW
            ElseIf cmd = "cmdArrowSmallTriangle" Then
                ta = ArrowType.TRIANGLE_SMALL_ARROW
            ElseIf cmd = "cmdArrowRXP" Then
                ta = ArrowType.RXP_ARROW
            End If

            ' ud is True only for the first selected arrow passed to SaveUndo, so the rest of the
            ' batch gets False; selected items that are not arrows are left untouched.
            ud = True
            For Each Li As clsLaceItem In Items
                If Li.Selected = True Then
                    If Li.Type = LaceItemType.LACEITEM_ARROW Then
                        SaveUndo(Li, UndoType.UNDO_CHANGE, ud)
                        ud = False
                        Li.ArrowType = ta
                        DocumentChanged = True
                    End If
                End If
            Next

            screen.Refresh()
        End If

    End Sub

    Private Sub CommandFlip_Executed(sender As Object, e As EventArgs) Handles CommandFlip.Executed
        Flip()
    End Sub

    Private Sub CommandRotate_Executed(sender As Object, e As EventArgs) Handles CommandRotate.Executed
        Rotate()
    End Sub

    Private Sub CommandRotateRoundPoint_Executed(sender As Object, e As EventArgs) Handles CommandRotateRoundPoint.Executed

        ' Only a non-cancel result from the shared frotateroundpoint dialog sets turning; a cancel
        ' leaves the state unchanged.
        If frotateroundpoint.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If

        turning = True

    End Sub

    Private Sub CommandGroup_Executed(sender As Object, e As EventArgs) Handles CommandGroup.Executed

        Dim gid As String

        ' One new GUID string is made per invocation, so every item selected now shares one
        ' GroupID, replacing any group it was in before.
        gid = System.Guid.NewGuid().ToString()

        For Each Li As clsLaceItem In Items
            If Li.Selected Then
                Li.GroupID = gid
            End If
        Next

        ' DocumentChanged is set even when no item was selected, and grouping records no undo.
        DocumentChanged = True
        screen.Refresh()

    End Sub

    Private Sub CommandUngroup_Executed(sender As Object, e As EventArgs) Handles CommandUngroup.Executed

        For Each Li As clsLaceItem In Items
            If Li.Selected Then
                ' Ungrouping only clears the GroupID of selected items, so unselected members of
                ' the same group keep it.
                Li.GroupID = ""
            End If
        Next

        DocumentChanged = True
        screen.Refresh()

    End Sub

    Private Sub CommandSavePreferences_Executed(sender As Object, e As EventArgs) Handles CommandSavePreferences.Executed

        ' Only grid and ruler settings are saved as defaults here, although
        ' CommandResetToDefault_Executed also reloads layer defaults.
        Grid.SaveAsDefault()
        RulerPrefs.SaveDefault()
        TaskDialog.Show(New TaskDialogInfo("Lace8", eTaskDialogIcon.Information, My.Resources.Resources.Settings_Saved__,
                                           My.Resources.Resources.Lace8_settings_from_the_current_design_have_been_saved_as_default__ &
                                           vbCrLf & vbCrLf & My.Resources.Resources.The_current_grid_and_ruler_settings_will_be_used_for_all_new_designs___, eTaskDialogButton.Ok))
    End Sub

    Private Sub CommandClose_Executed(sender As Object, e As EventArgs) Handles CommandClose.Executed
        Me.Close()
    End Sub

    Public Sub CommandResetToDefault_Executed(sender As Object, e As EventArgs) Handles CommandResetToDefault.Executed

        Dim mdi As frmMain
        Dim b As CheckBoxItem
        Dim c As SwitchButtonItem

        ' Grid, rulers and layers are reloaded before the parent check, so they change even when
        ' there is no frmMain whose ruler controls could be synced.
        Grid = clsGridParams.LoadDefault
        RulerPrefs = clsRulerPrefs.LoadDefault
        Layers = LaceLayers.LoadDefault
        ' Without saved layer defaults LoadDefault gives Nothing: then the 20 numbered layers.
        If Layers Is Nothing Then
            Layers = New LaceLayers
            For i = 0 To 19
                Layers.LayerName(i) = My.Resources.Layer__ & (i + 1).ToString
            Next
        End If

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        ' The main form's ruler checkbox and unit switch are set from the reloaded preferences so
        ' the ribbon matches them.
        b = mdi.chkShowRulers
        b.Checked = RulerPrefs.RulersVisible
        hRuler.Visible = b.Checked
        vRuler.Visible = b.Checked
        RulerPrefs.RulersVisible = b.Checked

        c = mdi.swRulerCMInch
        If RulerPrefs.RulerCMorInch = RulerScale.CM Then
            c.Value = False
        Else
            c.Value = True
        End If

        DocumentChanged = True
        hRuler.Refresh()
        vRuler.Refresh()
        CommandExecuted()
        screen.Refresh()
    End Sub

    Private Sub CommandSetAngle_Executed(sender As Object, e As EventArgs) Handles CommandSetAngle.Executed

        Dim F As frmAngle
        Dim ud As Boolean

        F = New frmAngle
        ' The dialog starts at the edit item's angle when there is one; otherwise it opens at
        ' frmAngle's own default.
        If EditItem IsNot Nothing Then
            F.selAngle = CDbl(EditItem.Angle)
        End If

        If F.ShowDialog <> DialogResult.OK Then
            Exit Sub
        End If

        ud = True
        For Each Li As clsLaceItem In Items
            If Li.Selected = True Then
                SaveUndo(Li, UndoType.UNDO_CHANGE, ud)
                ' Every selected item gets the same angle. CInt rounds half to even, so a chosen
                ' 44.5 is stored as 44 and 45.5 as 46.
                Li.Angle = CInt(F.selAngle)
                ud = False
            End If
        Next

        CommandExecuted()
        screen.Refresh()

    End Sub

    Private Sub CommandClearBackground_Executed(sender As Object, e As EventArgs) Handles CommandClearBackground.Executed

        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        ' The switch is turned off before the image check, so it goes off even when no background
        ' image is loaded.
        mdi.SwitchBackgroundOn.Value = False

        If background.image Is Nothing Then
            Exit Sub
        End If

        ' The bitmap is disposed before the reference is dropped, releasing its resources at once.
        background.image.Dispose()
        background.image = Nothing
        DocumentChanged = True
        EnableCommands(True)
        SetMenuChecks()
        screen.Refresh()

    End Sub

    Private Sub CommandBackgroundOn_Executed(sender As Object, e As EventArgs) Handles CommandBackgroundOn.Executed

        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        ' Visibility follows the main form's switch while the image is kept, so turning the
        ' background back on needs no reload.
        background.visible = mdi.SwitchBackgroundOn.Value
        DocumentChanged = True
        EnableCommands(True)
        SetMenuChecks()
        screen.Refresh()
    End Sub

    Private Sub CommandBackgroundAngle_Executed(sender As Object, e As EventArgs) Handles CommandBackgroundAngle.Executed

        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        background.angle = mdi.SliderBackgroundAngle.Value
        ' The slider caption shows the resource text, then the value, then a degree sign; a value
        ' of 45 shows as that text followed by 45°.
        mdi.SliderBackgroundAngle.Text = My.Resources.Resources.Background_Angle__ & mdi.SliderBackgroundAngle.Value.ToString & "°"
        DocumentChanged = True
        screen.Refresh()

    End Sub

    Private Sub CommandLoadBackground_Executed(sender As Object, e As EventArgs) Handles CommandLoadBackground.Executed

        Dim bSize As Size
        Dim ex As Exception

        If OpenBitmapDialog.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If

        ' The previous image is disposed and hidden before the new file is tried, so a failed load
        ' leaves the document with no background at all.
        If background.image IsNot Nothing Then
            background.image.Dispose()
            background.image = Nothing
            background.visible = False
        End If
        Try
            background.image = New Bitmap(OpenBitmapDialog.FileName)
            ' The background is sized at six times the bitmap's pixel size and placed at
            ' 1000,1000; for example, a 200 by 150 image gets a bgsize of 1200 by 900.
            bSize = New Size(background.image.Size.Width * 6, background.image.Size.Height * 6)
            background.bgsize = bSize
            background.position = New Point(1000, 1000)
        Catch ex
            MsgBox(My.Resources.Resources.There_was_a_problem_loading_the_image____ & ex.Message)
            background.visible = False
            background.image = Nothing
            SetMenuChecks()
            Exit Sub
        End Try
        ' The angle reset, visibility and DocumentChanged are reached only after a successful
        ' load, because the catch block exits first.
        background.angle = 0

        background.visible = True
        EnableCommands(True)

        DocumentChanged = True

        SetMenuChecks()
        screen.Refresh()

    End Sub

    Private Sub CommandStarPoints_Executed(sender As Object, e As EventArgs) Handles CommandStarPoints.Executed

        Dim mdi As frmMain
        Dim ud As Boolean

        mdi = TryCast(Me.ParentForm, frmMain)
        ud = True
        ' The slider value is applied only when an item is being edited and it is a star shape;
        ' the repaint and CommandExecuted still run for an edit item that is not a star.
        If EditItem Is Nothing Then
            Exit Sub
        End If
        If EditItem.Type = LaceItemType.LACEITEM_SHAPE Then
            If EditItem.Shape = ShapeType.SHAPE_STAR Then
                SaveUndo(EditItem, UndoType.UNDO_CHANGE, ud)
                ' The point count is kept in the item's TextType field as a Byte, so CByte raises
                ' OverflowException for slider values above 255.
                EditItem.TextType = CByte(mdi.SliderStarPoints.Value)
            End If
        End If
        screen.Refresh()
        CommandExecuted()

    End Sub

    Private Sub CommandStarDepth_Executed(sender As Object, e As EventArgs) Handles CommandStarDepth.Executed

        Dim mdi As frmMain
        Dim ud As Boolean

        mdi = TryCast(Me.ParentForm, frmMain)
        ud = True
        If EditItem Is Nothing Then
            Exit Sub
        End If
        If EditItem.Type = LaceItemType.LACEITEM_SHAPE Then
            If EditItem.Shape = ShapeType.SHAPE_STAR Then
                SaveUndo(EditItem, UndoType.UNDO_CHANGE, ud)
                ' Star depth is kept in the item's Size field, converted with CByte like the point
                ' count.
                EditItem.Size = CByte(mdi.SliderStarDepth.Value)
            End If
        End If

        screen.Refresh()
        CommandExecuted()

    End Sub

    Private Sub CommandCurveNodesVisible_Executed(sender As Object, e As EventArgs) Handles CommandCurveNodesVisible.Executed

        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)

        If EditItem Is Nothing Then
            Exit Sub
        End If
        ' Node visibility applies only to a supercurve item and records neither undo nor
        ' DocumentChanged.
        If EditItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
            EditItem.ShowNodes = mdi.chkShowCurveNodes.Checked
        End If

        screen.Refresh()

    End Sub

    Private Sub CommandLoadMotif_Executed(sender As Object, e As EventArgs) Handles CommandLoadMotif.Executed

        Dim mdi As frmMain
        Dim frm As frmLoadMotif

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        frm = New frmLoadMotif
        frm.doc = Me
        frm.mdi = mdi
        ' On first use the motif path falls back to the default directory from the main form's
        ' gPrefs.
        If CurrentMotifPath = "" Then
            CurrentMotifPath = mdi.gPrefs.DefDir
        End If

        ' Both cancel and success end with the single-select pointer tool active; only success
        ' opens the chosen motif.
        If frm.ShowDialog() = DialogResult.Cancel Then
            CommandToolSingleSelect.Checked = True
            CurrentTool = ToolType.TOOL_POINTER
            Exit Sub
        End If

        DoMotifOpen(frm.SelectedMotif)
        CommandToolSingleSelect.Checked = True
        CurrentTool = ToolType.TOOL_POINTER
    End Sub

    Public Function GetMotifFromID(ByVal MotifID As String) As Motif

        ' Searches folders, then sections, then motifs in order and returns the first ID match, so
        ' with duplicate IDs the earliest one wins.
        For Each fld As MotifFolder In MyMotifs.Folders
            For Each sec As MotifSection In fld.Sections
                For Each m As Motif In sec.Motifs
                    If m.MotifID = MotifID Then
                        Return m
                    End If
                Next
            Next
        Next

        Return Nothing  'if ID is not found
    End Function

    Public Sub DoMotifOpen(ByVal MotifID As String)

        Dim mdi As frmMain
        Dim P As Point
        Dim m As Motif
        Dim minx As Integer
        Dim miny As Integer
        Dim Offpoint As Point
        Dim existingSnap As Boolean

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        ' Any current selection is dropped and moving is stopped before the motif is staged.
        If NumSelected() > 0 Then
            UnselectAll()
            MovingActive = False
        End If

        m = GetMotifFromID(MotifID)
        If m Is Nothing Then
            Exit Sub
        End If

        ' 32000 seeds the minimum search. Curves contribute their top-left from GetCurveTL, and
        ' other items only their start and end points, not their control points. With an empty
        ' motif both minimums stay 32000.
        minx = 32000
        miny = 32000
        For Each Li As clsLaceItem In m.MotifItems
            If Li.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                P = GetCurveTL(Li)
                If P.X < minx Then minx = P.X
                If P.Y < miny Then miny = P.Y
            Else
                If Li.StartPt.X < minx Then minx = Li.StartPt.X
                If Li.EndPt.X < minx Then minx = Li.EndPt.X
                If Li.StartPt.Y < miny Then miny = Li.StartPt.Y
                If Li.EndPt.Y < miny Then miny = Li.EndPt.Y
            End If
        Next

        P = New Point(minx, miny)
        ' On a non-polar grid the top-left is pulled back by three times the screen's GetXF and
        ' GetYF values and snapped with snapping forced on and SnapIsGlobal set, then Grid.Snap is
        ' restored. On a polar grid the origin is used, so items keep their coordinates.
        If Not (Grid.Type = GridType.Polar) Then ' do not adjust for grid if grid is polar
            Dim snapoffsetx As Single
            Dim snapoffsety As Single

            snapoffsetx = CSng(screen.GetXF(Me) * 3)
            snapoffsety = CSng(screen.GetYF(Me) * 3)
            P.X = CInt(P.X - snapoffsetx)
            P.Y = CInt(P.Y - snapoffsety)
            existingSnap = Grid.Snap
            Grid.Snap = True
            SnapIsGlobal = True
            SnapToGrid(Me, P, False)
            SnapIsGlobal = False
            Grid.Snap = existingSnap
        Else
            P = New Point(0, 0)
        End If

        minx = P.X
        miny = P.Y
        ' Negating the snapped corner gives the shift that moves it to the origin; for example, a
        ' snapped corner of 240,120 gives -240,-120 and moves a point at 250,130 to 10,10.
        minx *= -1
        miny *= -1

        MotifItems.Clear()
        For Each Li As clsLaceItem In m.MotifItems
            Dim mi As clsLaceItem

            ' Each staged item is built from the motif item through clsLaceItem's constructor and
            ' then shifted. Curves move every element point, and other items move their start, end
            ' and both control points.
            mi = New clsLaceItem(Li)
            mi.Selected = False
            If mi.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                For Each rl As ilsPoint In mi.Elements
                    rl.Offset(minx, miny)
                Next
            Else
                mi.StartPt.Offset(minx, miny)
                mi.EndPt.Offset(minx, miny)
                mi.CtrlPt1.Offset(minx, miny)
                mi.CtrlPt2.Offset(minx, miny)
            End If
            mi.Selected = False
            mi.ItemIsMotifing = True
            mi.Moving = True
            ' Items land on the current layer unless the PasteMotifsToOriginalLayer preference
            ' keeps their own layer.
            If mdi.gPrefs.PasteMotifsToOriginalLayer = False Then
                mi.Layer = Layers.CurrentLayer
            End If
            MotifItems.Add(mi)
        Next

        ' These fields leave the window in its motif state, with the motif point unset at -1,-1
        ' and no offset, and the cursor confined to the client area.
        Motifing = True
        MotifPoint = New Point(-1, -1)
        MotifOffset = New Point(0, 0)
        Cursor.Clip = RectangleToScreen(ClientRectangle)

    End Sub

    Private Sub CommandDupX_Executed(sender As Object, e As EventArgs) Handles CommandDupX.Executed

        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        ' The horizontal duplicate offset is stored in the shared gPrefs as a Short, and the
        ' slider caption is rebuilt to show it.
        mdi.gPrefs.DupXOff = CShort(mdi.SliderDupX.Value)
        mdi.SliderDupX.Text = My.Resources.Resources.Horizonal_Offset__ & mdi.gPrefs.DupXOff.ToString
    End Sub

    Private Sub CommandDupY_Executed(sender As Object, e As EventArgs) Handles CommandDupY.Executed

        Dim mdi As frmMain

        mdi = TryCast(Me.ParentForm, frmMain)
        If mdi Is Nothing Then
            Exit Sub
        End If

        ' This works like the horizontal offset above, but for the vertical duplicate offset.
        mdi.gPrefs.DupYOff = CShort(mdi.SliderDupY.Value)
        mdi.SliderDupY.Text = My.Resources.Resources.Vertical_Offset__ & mdi.gPrefs.DupYOff.ToString
    End Sub

    Private Sub TimerAutobackup_Tick(sender As Object, e As EventArgs) Handles TimerAutobackup.Tick

    End Sub

End Class
