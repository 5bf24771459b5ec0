' A preferences dialog that loads the main form's shared preferences object into its controls when
' it opens and writes the controls back when the user confirms. The mdi field must be set before
' the form is shown, because both loading and saving go through mdi.gPrefs. OK and Save As Default
' both call DoSave. DoSave rejects a default folder that does not exist; otherwise it writes every
' control back and points the main form's file dialogs at that folder. Save As Default also
' persists the result, but only after DoSave succeeds.
Imports DevComponents.DotNetBar

Public Class frmPrefs
    ''' <summary>
    ''' The owning main form. Load dereferences it immediately, so it must be assigned before the
    ''' dialog is displayed.
    ''' </summary>
    Public mdi As frmMain

    Private Sub frmPrefs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim g As clsGlobalPrefs
        g = mdi.gPrefs
        chkShowCurveNodes.Checked = g.ShowCurveNodes
        ' FindString matches by prefix and returns -1 when nothing matches, which leaves the combo
        ' with no selection.
        cmboPageSize.SelectedIndex = cmboPageSize.FindString(g.PDFPaperSize)
        txtDupXOff.Value = g.DupXOff
        txtDupYOff.Value = g.DupYOff
        txtPolarDupAngle.Value = g.PolarDupAngle
        txtPolarDupRadial.Value = g.PolarDupRadial
        txtAutoSaveMins.Value = g.AutoSaveMins
        txtStarPoints.Value = g.StarPoints
        txtStarDepth.Value = g.StarDepth
        txtCurveSteps.Value = g.CurveSteps
        chkPasteMotifsToOriginalLayer.Checked = g.PasteMotifsToOriginalLayer
        chkUseOldCurveDrawMethod.Checked = g.UseOldCurveDrawMethod
        txtPrXOff.Value = g.PrXOff
        txtPrYOff.Value = g.PrYOff
        ' Both radio buttons are set from the one flag, so exactly one of them reflects the stored
        ' leaf colour.
        rbLeafWhite.Checked = g.BWLeafColWhite
        rbLeafBlack.Checked = Not g.BWLeafColWhite
        chkPrintGridSize.Checked = g.PrintGridSize
        chkPrintOverlaps.Checked = g.PrintOverlaps
        chkPrintThreadSize.Checked = g.PrintThreadSize
        rbPrintAtTop.Checked = g.PrintAtTop
        rbPrintAtBottom.Checked = Not g.PrintAtTop
        txtPrintDotSize.Value = g.PrintDotSize
        chkAutoUpdate.Checked = g.CheckUpdatesAutomatically
        txtTwistLength.Value = g.TwistLength
        txtTwistSpacing.Value = g.TwistSpacing
        txtTwistWidth.Value = g.TwistWidth
        txtDefDir.Text = g.DefDir
        sliderArtistSpacing.Value = g.TrailArtistSpace
        ' This only drops the local reference; the preferences object stays owned by the main
        ' form.
        g = Nothing
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' On failure the dialog stays open, so the user can correct the folder and try again.
        If DoSave() = False Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK   ' Close the dialog
    End Sub

    Private Function DoSave() As Boolean
        ' The folder is checked before any assignment, so an invalid folder leaves every
        ' preference unchanged.
        If IO.Directory.Exists(txtDefDir.Text) = False Then
            TaskDialog.Show(New TaskDialogInfo("Lace8", eTaskDialogIcon.Exclamation, My.Resources.Directory_doesn_t_exist___, My.Resources.The_folder_you_selected_does_not_exist___ & vbCrLf & vbCrLf & My.Resources.Please_select_an_existing_folder_or_create_a_new_one___, eTaskDialogButton.Ok))
            Return False
        End If
        Dim g As clsGlobalPrefs
        ' Values are written straight into the shared object, so they take effect in the main form
        ' as soon as this returns, without being saved to disk here.
        g = mdi.gPrefs
        g.ShowCurveNodes = chkShowCurveNodes.Checked
        g.PDFPaperSize = cmboPageSize.SelectedItem.ToString
        g.DupXOff = txtDupXOff.Value
        g.DupYOff = txtDupYOff.Value
        g.PolarDupAngle = txtPolarDupAngle.Value
        g.PolarDupRadial = txtPolarDupRadial.Value
        g.AutoSaveMins = txtAutoSaveMins.Value
        g.StarPoints = txtStarPoints.Value
        g.StarDepth = txtStarDepth.Value
        g.CurveSteps = txtCurveSteps.Value
        g.PasteMotifsToOriginalLayer = chkPasteMotifsToOriginalLayer.Checked
        g.UseOldCurveDrawMethod = chkUseOldCurveDrawMethod.Checked
        g.PrXOff = txtPrXOff.Value
        g.PrYOff = txtPrYOff.Value
        ' Only the white button is read; black is implied as its complement.
        g.BWLeafColWhite = rbLeafWhite.Checked
        g.PrintGridSize = chkPrintGridSize.Checked
        g.PrintOverlaps = chkPrintOverlaps.Checked
        g.PrintThreadSize = chkPrintThreadSize.Checked
        g.PrintAtTop = rbPrintAtTop.Checked
        g.PrintDotSize = txtPrintDotSize.Value
        g.CheckUpdatesAutomatically = chkAutoUpdate.Checked
        g.TwistLength = txtTwistLength.Value
        g.TwistSpacing = txtTwistSpacing.Value
        g.TwistWidth = txtTwistWidth.Value
        g.DefDir = txtDefDir.Text
        g.TrailArtistSpace = sliderArtistSpacing.Value
        ' Keeps the main form's open, save, export and preview dialogs starting in the new default
        ' folder.
        mdi.ExportFileDialog.InitialDirectory = g.DefDir
        mdi.OpenBitmapDialog.InitialDirectory = g.DefDir
        mdi.saveFileDialog1.InitialDirectory = g.DefDir
        mdi.openFileDialog1.InitialDirectory = g.DefDir
        mdi.PreviewDialogDefDir = g.DefDir
        g = Nothing
        Return True
    End Function

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim fbd As New FolderBrowserDialog

        With fbd
            .Description = My.Resources.Select_default_folder_for_your_designs__
            .RootFolder = Environment.SpecialFolder.MyComputer
            .ShowNewFolderButton = True
            ' With an empty path the browser starts at its root rather than at a preselected
            ' folder.
            If txtDefDir.Text <> "" Then
                .SelectedPath = txtDefDir.Text
            End If
        End With

        ' Cancelling the browser leaves the current path text untouched.
        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDefDir.Text = fbd.SelectedPath
        End If
    End Sub

    Private Sub cmdSaveAsDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveAsDefault.Click
        If DoSave() Then
            ' Runs only after DoSave succeeded, so the values persisted as defaults are the
            ' validated ones just applied.
            mdi.gPrefs.SaveDefault()
            TaskDialog.Show(New TaskDialogInfo("Lace8", eTaskDialogIcon.Information, My.Resources.Preferences_Saved__, My.Resources.The_selected_settings_have_been_saved_as_default___, eTaskDialogButton.Ok))
            Me.DialogResult = Windows.Forms.DialogResult.OK   ' Close the dialog
        End If
    End Sub

    Private Sub sliderArtistSpacing_ValueChanged(sender As Object, e As EventArgs) Handles sliderArtistSpacing.ValueChanged
        ' Shows the value as a percentage on the slider, e.g. 40 becomes "40%".
        sliderArtistSpacing.Text = sliderArtistSpacing.Value.ToString & "%"
    End Sub
End Class
