Public Class frmMain

    ''' <summary>
    ''' Loaded before any document exists, since New frmDocument(Me, title) reads it. frmPrefs edits
    ''' this same instance.
    ''' </summary>
    Public gPrefs As clsGlobalPrefs = clsGlobalPrefs.LoadDefault()
    Public gFont As clsFontPrefs = clsFontPrefs.LoadDefault()
    ''' <summary>
    ''' The clipboard of copied items, shared by all open documents.
    ''' </summary>
    Public PasteItems As New List(Of clsLaceItem)
    Public pastepossible As Boolean
    Public PreviewDialogDefDir As String

    ' Files handed to LoadFileDirect before the window was shown. Shown opens them.
    Private PendingFiles As New List(Of String)
    Private IsStarted As Boolean
    ' Numbers the untitled designs, so each window title is different.
    Private NewDesignCount As Integer

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        openFileDialog1.InitialDirectory = gPrefs.DefDir
        saveFileDialog1.InitialDirectory = gPrefs.DefDir
        ExportFileDialog.InitialDirectory = gPrefs.DefDir
        OpenBitmapDialog.InitialDirectory = gPrefs.DefDir
        PreviewDialogDefDir = gPrefs.DefDir

    End Sub

    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        IsStarted = True
        ' A file from the command line replaces the empty design the program otherwise starts with.
        If PendingFiles.Count = 0 Then
            NewDocument()
        Else
            For Each f As String In PendingFiles
                OpenDocument(f, False)
            Next
            PendingFiles.Clear()
        End If
        ' The About box, which is also the registration prompt, unless "Show on startup" was
        ' cleared.
        If Not clsLaceUser.LoadDefault().Hide Then
            Dim a As New frmAbout
            a.mdi = Me
            a.ShowDialog(Me)
        End If
        ' The quiet check reports only an update. OK means the updater has started, so the
        ' program closes for it.
        If gPrefs.CheckUpdatesAutomatically Then
            Dim w As New frmPleaseWait
            w.fmain = Me
            w.showuptodate = False
            If w.ShowDialog(Me) = DialogResult.OK Then Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens a design from the command line or from a second launch. My/Program.vb calls this
    ''' before the window exists, so until it has been shown the path is kept for Shown.
    ''' </summary>
    Public Sub LoadFileDirect(path As String)
        If Not IsStarted Then
            PendingFiles.Add(path)
            Exit Sub
        End If
        OpenDocument(path, False)
        Activate()
    End Sub

    Private Function ActiveDocument() As frmDocument
        Return TryCast(ActiveMdiChild, frmDocument)
    End Function

    ''' <summary>
    ''' LastSaveTimer_Tick finds the active document by its title, so no two windows may share one.
    ''' A title in use gets " (2)", " (3)" and so on. doc is left out of the comparison.
    ''' </summary>
    Private Function UniqueTitle(title As String, Optional doc As Form = Nothing) As String
        Dim result As String = title
        Dim n As Integer = 1
        Do While MdiChildren.Any(Function(f) f IsNot doc AndAlso f.Text = result)
            n += 1
            result = title & " (" & n.ToString & ")"
        Loop
        Return result
    End Function

    ''' <summary>
    ''' "New Design 1", "New Design 2" and so on: the button caption without its dots, and a number.
    ''' </summary>
    Private Function NewDesignTitle() As String
        NewDesignCount += 1
        Return My.Resources.New_Design___.TrimEnd("."c) & " " & NewDesignCount.ToString
    End Function

    Private Function NewDocument() As frmDocument
        Dim doc As New frmDocument(Me, UniqueTitle(NewDesignTitle()))
        ShowDocument(doc)
        Return doc
    End Function

    ''' <summary>
    ''' The document is shown before OpenFile, which does not set up the ribbon for a hidden window.
    ''' A design opened "from existing" gets a new title and keeps no file name.
    ''' </summary>
    Private Sub OpenDocument(path As String, IsFromExisting As Boolean)
        Dim title As String
        If IsFromExisting Then
            title = NewDesignTitle()
        Else
            title = System.IO.Path.GetFileName(path)
        End If
        Dim doc As New frmDocument(Me, UniqueTitle(title))
        ShowDocument(doc)
        doc.OpenFile(path, IsFromExisting)
    End Sub

    Private Sub ShowDocument(doc As frmDocument)
        AddHandler doc.Activated, AddressOf Document_Activated
        AddHandler doc.FormClosed, AddressOf Document_FormClosed
        doc.Show()
        doc.FormActivated()
    End Sub

    ''' <summary>
    ''' The document has no Activated handler of its own: this binds the ribbon to it and sets the
    ''' ribbon from it. The child's own event is used because Mono does not raise MdiChildActivate
    ''' when Ctrl+Tab changes the active document.
    ''' </summary>
    Private Sub Document_Activated(sender As Object, e As EventArgs)
        Dim doc As frmDocument = DirectCast(sender, frmDocument)
        If Not doc.IsDisposed Then doc.FormActivated()
    End Sub

    Private Sub Document_FormClosed(sender As Object, e As FormClosedEventArgs)
        ' With the last document closed no item may run a command of a closed document.
        If Not MdiChildren.Any(Function(f) f IsNot sender AndAlso Not f.IsDisposed) Then
            BindCommands(Nothing)
            lblStatusX.Text = ""
            lblStatusY.Text = ""
            lblStatusLayer.Text = ""
            lblStatusSelected.Text = ""
            lblStatusTimeSinceSave.Text = ""
            lblStatusTimeSinceSave.BackColor = Nothing
            lblStatusTimeSinceSave.ForeColor = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Points every item at the command of the same job in doc, so a click runs that document's
    ''' handler. Nothing detaches them all.
    ''' </summary>
    Public Sub BindCommands(doc As frmDocument)
        cmdCloseDesign.Command = doc?.CommandClose
        cmdUndo.Command = doc?.CommandUndo
        cmdRedo.Command = doc?.CommandRedo
        cmdCut.Command = doc?.CommandCut
        cmdCopy.Command = doc?.CommandCopy
        cmdPaste.Command = doc?.CommandPaste
        cmdDelete.Command = doc?.CommandDelete
        cmdSelectAll.Command = doc?.CommandSelectAll
        cmdSelectAllLayer.Command = doc?.CommandSelectAllLayer
        cmdSelectAllType.Command = doc?.CommandSelectAllType
        cmdDeselectAll.Command = doc?.CommandDeselectAll
        cmdSelectDuplicates.Command = doc?.CommandSelectDuplicates
        cmdEdit.Command = doc?.CommandEdit
        cmdGroup.Command = doc?.CommandGroup
        cmdUngroup.Command = doc?.CommandUngroup
        cmdDuplicate.Command = doc?.CommandDuplicate
        SliderDupX.Command = doc?.CommandDupX
        SliderDupY.Command = doc?.CommandDupY
        cmdColoursAndWidths.Command = doc?.CommandColoursAndWidths
        cmdFlip.Command = doc?.CommandFlip
        cmdRotate.Command = doc?.CommandRotate
        cmdRotateRoundPoint.Command = doc?.CommandRotateRoundPoint
        cmdSetAngle.Command = doc?.CommandSetAngle
        cmdToDots.Command = doc?.CommandToDots
        cmdToDotDash.Command = doc?.CommandToDotDash
        cmdToTrail.Command = doc?.CommandToTrail
        cmdToFootside.Command = doc?.CommandToFootside
        cmd1Twist.Command = doc?.Command1Twist
        cmd2Twists.Command = doc?.Command2Twists
        cmd3Twists.Command = doc?.Command3Twists
        cmd4Twists.Command = doc?.Command4Twists
        cmdDelTwists.Command = doc?.CommandDelTwists
        cmdDeleteAllTwists.Command = doc?.CommandDeleteAllTwists
        cmdArrowSimple.Command = doc?.CommandArrowType
        cmdArrowSmallSimple.Command = doc?.CommandArrowType
        cmdArrowTriangle.Command = doc?.CommandArrowType
        cmdArrowSmallTriangle.Command = doc?.CommandArrowType
        cmdArrowRXP.Command = doc?.CommandArrowType
        SliderStarPoints.Command = doc?.CommandStarPoints
        SliderStarDepth.Command = doc?.CommandStarDepth
        chkShowCurveNodes.Command = doc?.CommandCurveNodesVisible
        cmdToolSingleSelect.Command = doc?.CommandToolSingleSelect
        cmdToolGroupSelect.Command = doc?.CommandToolGroupSelect
        cmdToolFreehandSelect.Command = doc?.CommandToolFreehandSelect
        cmdToolDot.Command = doc?.CommandToolDot
        cmdToolGimp.Command = doc?.CommandToolGimp
        cmdToolCurvedGimp.Command = doc?.CommandToolCurvedGimp
        cmdToolTally.Command = doc?.CommandToolTally
        cmdToolLeaf.Command = doc?.CommandToolLeaf
        cmdToolRoseground.Command = doc?.CommandToolRoseground
        cmdToolFan.Command = doc?.CommandToolFan
        cmdToolSpider.Command = doc?.CommandToolSpider
        cmdShape.Command = doc?.CommandToolShape
        cmdFilledShape.Command = doc?.CommandToolFilledShape
        cmdToolFreehandFill.Command = doc?.CommandToolFreehandFill
        cmdToolSmoothCurve.Command = doc?.CommandToolSmoothCurve
        cmdToolTrailArtist.Command = doc?.CommandToolTrailArtist
        cmdToolFreehandArtist.Command = doc?.CommandToolFreehandArtist
        cmdToolArrowLine.Command = doc?.CommandToolArrowLine
        cmdToolText.Command = doc?.CommandToolText
        cmdToolPicture.Command = doc?.CommandToolPicture
        chkShowGrid.Command = doc?.CommandShowGrid
        chkSnapToGrid.Command = doc?.CommandSnapToGrid
        chkShowGridOnTop.Command = doc?.CommandShowGridOnTop
        chkTinyDots.Command = doc?.CommandTinyDots
        chkStandardDots.Command = doc?.CommandStandardDots
        chkLargeDots.Command = doc?.CommandLargeDots
        chkNoLines.Command = doc?.CommandNoLines
        chkStandardLines.Command = doc?.CommandStandardLines
        chkTambourLines.Command = doc?.CommandTambourLines
        cmdBasicGround.Command = doc?.CommandBasicGround
        cmdRosegroundGround.Command = doc?.CommandRosegroundGround
        cmdHoneycombGround.Command = doc?.CommandHoneycombGround
        cmdFlandersGround.Command = doc?.CommandFlandersGround
        cmdKatGround.Command = doc?.CommandKatGround
        sliderBoldGridRepeat.Command = doc?.CommandBoldGridFreq
        colpickGridDotColour.Command = doc?.CommandGridDotColour
        colpickGridLineColour.Command = doc?.CommandGridLineColour
        colpickGridHighlightColour.Command = doc?.CommandGridHighlightColour
        colpickGridBackgroundColour.Command = doc?.CommandGridBackgroundColour
        chkShowGuidelines.Command = doc?.CommandShowGuidelines
        colpickGuidelineColour.Command = doc?.CommandGuidelineColour
        cmdSavePreferences.Command = doc?.CommandSavePreferences
        cmdResetToDefault.Command = doc?.CommandResetToDefault
        comboCurrentLayer.Command = doc?.CommandLayer
        colpickLayerColour.Command = doc?.CommandLayerColour
        swLayerOn.Command = doc?.CommandLayerOn
        swLayerLock.Command = doc?.CommandLayerLock
        swUseLayerColours.Command = doc?.CommandUseLayerColours
        cmdToFront.Command = doc?.CommandToFront
        cmdToBack.Command = doc?.CommandToBack
        cmdForward1Layer.Command = doc?.CommandForward1Layer
        cmdBack1Layer.Command = doc?.CommandBack1Layer
        cmdToCurrentLayer.Command = doc?.CommandToCurrentLayer
        cmdLoadBackground.Command = doc?.CommandLoadBackground
        cmdClearBackground.Command = doc?.CommandClearBackground
        SwitchBackgroundOn.Command = doc?.CommandBackgroundOn
        SliderBackgroundAngle.Command = doc?.CommandBackgroundAngle
        cmdToolBackgroundAdjustMode.Command = doc?.CommandToolBackgroundAdjustMode
        cmdLoadMotif.Command = doc?.CommandLoadMotif
        cmdSaveMotif.Command = doc?.CommandSaveMotif
        chkShowRulers.Command = doc?.CommandShowRulers
        swRulerCMInch.Command = doc?.CommandRulerCMorInch
        cmdExportPDF.Command = doc?.CommandExportPDF
        cmdExportEPS.Command = doc?.CommandExportEPS
        cmdExportJPG.Command = doc?.CommandExportJPG
        cmdExportPNG.Command = doc?.CommandExportPNG
        pmCut.Command = doc?.CommandCut
        pmCopy.Command = doc?.CommandCopy
        pmPaste.Command = doc?.CommandPaste
        pmDelete.Command = doc?.CommandDelete
        pmDuplicate.Command = doc?.CommandDuplicate
        pmEdit.Command = doc?.CommandEdit
        sliderPopupChangeSize.Command = doc?.CommandChangeSize
        cmdPopupChangeColour.Command = doc?.CommandChangeColour
        pmToFront.Command = doc?.CommandToFront
        pmToBack.Command = doc?.CommandToBack
        pmForward1Layer.Command = doc?.CommandForward1Layer
        pmBack1Layer.Command = doc?.CommandBack1Layer
        pmToCurrentLayer.Command = doc?.CommandToCurrentLayer
        pm1Twist.Command = doc?.Command1Twist
        pm2Twists.Command = doc?.Command2Twists
        pm3Twists.Command = doc?.Command3Twists
        pm4Twists.Command = doc?.Command4Twists
        pmDelTwists.Command = doc?.CommandDelTwists
        pmDeleteAllTwists.Command = doc?.CommandDeleteAllTwists
        zoomSliderCtrl.Command = doc?.CommandZoom
    End Sub

    ''' <summary>
    ''' Shows the selection of the active document and sets the commands that depend on it (select
    ''' all and clicking only come here). UpdateSelectionCommandsState cannot be used for that: it
    ''' calls UpdateStatusBar, which calls this.
    ''' </summary>
    Public Sub SetStatusBarValues()
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then
            lblStatusSelected.Text = ""
            Exit Sub
        End If
        doc.ShowSelected()
        doc.CommandUndo.Enabled = doc.UndoPossible
        doc.CommandRedo.Enabled = doc.RedoPossible
        doc.CommandCut.Enabled = doc.NumSelected > 0
        doc.CommandCopy.Enabled = doc.NumSelected > 0
        doc.CommandDelete.Enabled = doc.NumSelected > 0
        doc.CommandDuplicate.Enabled = doc.NumSelected > 0
        doc.CommandPaste.Enabled = pastepossible
    End Sub

    ''' <summary>
    ''' The right-click edit menu, opened at the mouse position.
    ''' </summary>
    Public Sub EditContextMenu()
        ctxEdit.Show(Control.MousePosition)
    End Sub

    ''' <summary>
    ''' Asks for a file name for doc and gives the window that name. False when the user cancels.
    ''' Writing the file is left to doc.SaveFile.
    ''' </summary>
    Public Function SaveDocument(doc As frmDocument) As Boolean
        saveFileDialog1.Title = My.Resources.Save_Design__
        If doc.FileName <> "" Then
            saveFileDialog1.FileName = System.IO.Path.GetFileName(doc.FileName)
        Else
            saveFileDialog1.FileName = ""
        End If
        If saveFileDialog1.ShowDialog(Me) <> DialogResult.OK Then Return False
        doc.FileName = saveFileDialog1.FileName
        doc.Text = UniqueTitle(System.IO.Path.GetFileName(doc.FileName), doc)
        Return True
    End Function

    ''' <summary>
    ''' True when the update server (gPrefs.UpdateServer) answers at all, even with an error page.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Try
            Dim req As System.Net.WebRequest = System.Net.WebRequest.Create(gPrefs.UpdateServer)
            req.Timeout = 10000
            req.GetResponse().Close()
            Return True
        Catch ex As System.Net.WebException
            Return ex.Response IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The text of a file in the update folder that frmUpdate downloads from, or "ERROR" when it
    ''' cannot be read.
    ''' </summary>
    Public Function readwebfile(name As String) As String
        Try
            Using client As New System.Net.WebClient
                Return client.DownloadString(gPrefs.UpdateServer & name)
            End Using
        Catch ex As Exception
            Return "ERROR"
        End Try
    End Function

#Region "File"

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        NewDocument()
    End Sub

    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        openFileDialog1.FileName = ""
        If openFileDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        OpenDocument(openFileDialog1.FileName, False)
    End Sub

    Private Sub cmdNewFromExisting_Click(sender As Object, e As EventArgs) Handles cmdNewFromExisting.Click
        openFileDialog1.FileName = ""
        If openFileDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        OpenDocument(openFileDialog1.FileName, True)
    End Sub

    Private Sub cmdNewFromTemplate_Click(sender As Object, e As EventArgs) Handles cmdNewFromTemplate.Click
        Dim doc As frmDocument = NewDocument()
        Dim f As New frmLoadTemplate
        f.doc = doc
        f.mdi = Me
        If f.ShowDialog(Me) = DialogResult.OK Then
            doc.FormActivated()
            doc.screen.Refresh()
        Else
            doc.Close()
        End If
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then Exit Sub
        ' An untitled design is named first. SaveFile is the demo build's refusal.
        If doc.FileName = "" AndAlso Not SaveDocument(doc) Then Exit Sub
        doc.SaveFile()
    End Sub

    Private Sub cmdSaveAs_Click(sender As Object, e As EventArgs) Handles cmdSaveAs.Click
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then Exit Sub
        If SaveDocument(doc) Then doc.SaveFile()
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        ActiveDocument()?.PrintDesign()
    End Sub

    ''' <summary>
    ''' Closing the main window closes every document, and each one asks to save its changes.
    ''' </summary>
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Close()
    End Sub

#End Region

#Region "Dialogs"

    Private Sub cmdPreferences_Click(sender As Object, e As EventArgs) Handles cmdPreferences.Click
        Dim f As New frmPrefs
        f.mdi = Me
        If f.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The duplicate offset sliders show the preferences.
        Dim doc As frmDocument = ActiveDocument()
        If doc IsNot Nothing Then doc.SetupToolbarItems()
    End Sub

    Private Sub cmdLayers_Click(sender As Object, e As EventArgs) Handles cmdLayers.Click
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then Exit Sub
        Dim f As New frmLayers
        f.Params = doc.Layers
        For Each itm As clsLaceItem In doc.Items
            If itm.Layer < 20 Then f.NumItems(itm.Layer) += 1
        Next
        If f.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        If f.SaveAsDefault Then
            ' SaveDefault shows its own message when the file cannot be written.
            If doc.Layers.SaveDefault() Then
                TaskDialog.Show(New TaskDialogInfo("Lace8", eTaskDialogIcon.Information, My.Resources.Settings_Saved__, My.Resources.Layers_have_been_saved_as_default___, eTaskDialogButton.Ok))
            End If
        End If
        doc.DocumentChanged = True
        doc.SetupLayersDropdown()
        doc.SetupLayersDetailsInToolbar()
        doc.screen.Refresh()
    End Sub

    Private Sub cmdGridType_Click(sender As Object, e As EventArgs) Handles cmdGridType.Click
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then Exit Sub
        Dim f As New frmGridType
        f.Params = doc.Grid
        f.doc = doc
        If f.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        doc.DocumentChanged = True
        ' The fill tools depend on the grid type, so the ribbon is set again before the redraw.
        doc.FormActivated()
        doc.screen.Refresh()
    End Sub

    Private Sub cmdGuidelines_Click(sender As Object, e As EventArgs) Handles cmdGuidelines.Click
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then Exit Sub
        Dim f As New frmGuidelines
        f.doc = doc
        f.ShowDialog(Me)
        doc.screen.Refresh()
    End Sub

    Private Sub cmdAbout_Click(sender As Object, e As EventArgs) Handles cmdAbout.Click
        Dim f As New frmAbout
        f.mdi = Me
        f.ShowDialog(Me)
    End Sub

    Private Sub cmdImportMotifs_Click(sender As Object, e As EventArgs) Handles cmdImportMotifs.Click
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then Exit Sub
        doc.ImportMotifs()
    End Sub

    Private Sub cmdBackupMotifs_Click(sender As Object, e As EventArgs) Handles cmdBackupMotifs.Click
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then Exit Sub
        doc.BackupMotifs()
    End Sub

    Private Sub cmdRestoreMotifs_Click(sender As Object, e As EventArgs) Handles cmdRestoreMotifs.Click
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then Exit Sub
        doc.RestoreMotifs()
    End Sub

    ''' <summary>
    ''' OK means the updater has been started, so the program closes for it.
    ''' </summary>
    Private Sub cmdCheckUpdates_Click(sender As Object, e As EventArgs) Handles cmdCheckUpdates.Click
        Dim f As New frmPleaseWait
        f.fmain = Me
        f.showuptodate = True
        If f.ShowDialog(Me) = DialogResult.OK Then Close()
    End Sub

#End Region

#Region "Grid dot size and lines"

    ' Dot sizes and line styles are each a group of check boxes of which one is checked. Clicking
    ' one unchecks the others; their commands then run too and leave the grid alone, since they
    ' act only when checked.
    Private Sub DotSize_Click(sender As Object, e As EventArgs) Handles chkTinyDots.Click, chkStandardDots.Click, chkLargeDots.Click
        CheckOneOf(DirectCast(sender, CheckBoxItem), chkTinyDots, chkStandardDots, chkLargeDots)
    End Sub

    Private Sub Lines_Click(sender As Object, e As EventArgs) Handles chkNoLines.Click, chkStandardLines.Click, chkTambourLines.Click
        CheckOneOf(DirectCast(sender, CheckBoxItem), chkNoLines, chkStandardLines, chkTambourLines)
    End Sub

    Private Sub CheckOneOf(clicked As CheckBoxItem, ParamArray group() As CheckBoxItem)
        ' A click on the checked one leaves it checked.
        If Not clicked.Checked Then
            clicked.Checked = True
            Exit Sub
        End If
        For Each c As CheckBoxItem In group
            If c IsNot clicked Then c.Checked = False
        Next
    End Sub

#End Region

#Region "Shape picker"

    Private Sub ddShapeKind_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ddShapeKind.DropDownItemClicked
        PickShape(CType(e.ClickedItem.Tag, modEnums.ShapeType), cmdShape)
    End Sub

    Private Sub ddFilledShapeKind_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ddFilledShapeKind.DropDownItemClicked
        PickShape(CType(e.ClickedItem.Tag, modEnums.ShapeType), cmdFilledShape)
    End Sub

    ''' <summary>
    ''' Sets the shape kind the shape tools draw, shows it on the shape buttons and chooses the tool
    ''' through its button.
    ''' </summary>
    Private Sub PickShape(kind As modEnums.ShapeType, tool As ButtonItem)
        Dim doc As frmDocument = ActiveDocument()
        If doc Is Nothing Then Exit Sub
        doc.CurrentShape = kind
        doc.SetupToolbarItems()
        tool.PerformClick()
    End Sub

#End Region

End Class
