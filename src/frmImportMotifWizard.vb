' Imports motif files with the .lcm extension from a chosen disk folder into a named folder and
' section of the document's motif collection. Text-changed handlers on each wizard page set the
' Next button state, so the user advances only once the disk folder holds .lcm files and the
' folder and section names are non-empty. Leaving the disk-folder page proposes its last path
' segment as the collection folder name, and leaving the folder page fills the section list from
' that folder. The finish handler creates a missing folder or section, reads every file, appends
' the motifs and saves the collection. The doc field must be set before the form loads.
Imports System.IO
Imports DevComponents.DotNetBar

Public Class frmImportMotifWizard
    ''' <summary>
    ''' Document whose motif collection is listed and extended; the Load handler dereferences it, so
    ''' it must be assigned before the form is shown.
    ''' </summary>
    Public doc As frmDocument

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtMotifFolder_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMotifFolder.TextChanged
        ' Next is set to Auto only when the path exists and holds at least one .lcm file; an
        ' existing but empty folder leaves it False.
        If Directory.Exists(txtMotifFolder.Text) = True Then
            Dim di As New DirectoryInfo(txtMotifFolder.Text)
            Dim aryFi As FileInfo() = di.GetFiles("*.lcm")
            If aryFi.Length > 0 Then
                WizardMotifFolderPage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.Auto
            Else
                WizardMotifFolderPage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.False
            End If
        Else
            WizardMotifFolderPage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.False
        End If
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBrowse.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtMotifFolder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub frmImportMotifWizard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Existing collection folders are offered for picking, but any name typed into txtFolder
        ' is accepted and created at finish.
        If doc.MyMotifs.Folders.Count > 0 Then
            For Each fldr As MotifFolder In doc.MyMotifs.Folders
                ListViewFolders.Items.Add(fldr.FolderName)
            Next
        End If
    End Sub

    Private Sub ListViewFolders_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListViewFolders.ItemSelectionChanged
        ' Copying the selection into the text box lets txtFolder_TextChanged gate Next; clearing
        ' the selection leaves the text as it was.
        If ListViewFolders.SelectedItems.Count > 0 Then
            txtFolder.Text = ListViewFolders.SelectedItems(0).Text
        End If
    End Sub

    Private Sub txtFolder_TextChanged(sender As Object, e As EventArgs) Handles txtFolder.TextChanged
        If txtFolder.Text <> "" Then
            WizardFolderChoicePage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.Auto
        Else
            WizardFolderChoicePage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.False
        End If
    End Sub

    Private Sub ListViewSection_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListViewSection.ItemSelectionChanged
        If ListViewSection.SelectedItems.Count > 0 Then
            txtSection.Text = ListViewSection.SelectedItems(0).Text
        End If
    End Sub

    Private Sub txtSection_TextChanged(sender As Object, e As EventArgs) Handles txtSection.TextChanged
        If txtSection.Text <> "" Then
            WizardSectionChoicePage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.Auto
        Else
            WizardSectionChoicePage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.False
        End If
    End Sub

    Private Sub WizardFolderChoicePage_NextButtonClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WizardFolderChoicePage.NextButtonClick
        ListViewSection.Items.Clear()
        ' Rebuilds the section list for the folder named in txtFolder using an exact,
        ' case-sensitive match, while the finish handler matches case-insensitively, so typing
        ' "lace" shows no sections here yet imports into an existing "Lace". A new name leaves the
        ' list empty.
        Dim desiredFolder As MotifFolder = doc.MyMotifs.Folders.Find(Function(f As MotifFolder) f.FolderName = txtFolder.Text)
        If desiredFolder IsNot Nothing Then
            For Each sect As MotifSection In desiredFolder.Sections
                ListViewSection.Items.Add(sect.SectionName)
            Next
        End If
        ListViewSection.Refresh()
    End Sub


    Private Sub WizardFinish1Page_FinishButtonClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WizardFinish1Page.FinishButtonClick
        ' Case-insensitive lookup; a missing folder or section is created so the import always has
        ' a target.
        Dim desiredFolder As MotifFolder = doc.MyMotifs.Folders.Find(Function(f As MotifFolder) f.FolderName.ToUpper = txtFolder.Text.ToUpper)
        If desiredFolder Is Nothing Then
            desiredFolder = New MotifFolder(txtFolder.Text)
            doc.MyMotifs.Folders.Add(desiredFolder)
        End If
        Dim desiredSection As MotifSection = desiredFolder.Sections.Find(Function(s As MotifSection) s.SectionName.ToUpper = txtSection.Text.ToUpper)
        If desiredSection Is Nothing Then
            desiredSection = New MotifSection(txtSection.Text)
            desiredFolder.Sections.Add(desiredSection)
        End If
        ' The directory is checked again at finish; if it is gone or holds no .lcm files a message
        ' is shown and the form is not closed, though any folder or section added above stays in
        ' the collection.
        If Directory.Exists(txtMotifFolder.Text) = True Then
            Dim di As New DirectoryInfo(txtMotifFolder.Text)
            Dim aryFi As FileInfo() = di.GetFiles("*.lcm")
            ' One header object is reused, with Read refilling it for each file.
            Dim tmpHdr As New modStructures.clsMotifHeader
            If aryFi.Length > 0 Then
                Dim file_stream As System.IO.FileStream

                Dim sItem As clsLaceItem

                For Each fi As FileInfo In aryFi
                    file_stream = New System.IO.FileStream(fi.FullName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    If file_stream Is Nothing Then
                        MessageBoxEx.Show(My.Resources.Resources.Cannot_open_file____ & fi.FullName & My.Resources.Resources._so_wizard_has_been_closed__, My.Resources.Resources.Import_Motifs__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If

                    Try
                        Dim br As New System.IO.BinaryReader(file_stream)
                        ' Reading the header first leaves the stream positioned at the item
                        ' records that follow.
                        tmpHdr.Read(doc, file_stream, br)
                        Dim nMasterVer As Integer = 6
                        ' Only header version 1 with an ID containing "LACERXP" in any case is
                        ' treated as format 7; other files get a message and are skipped while the
                        ' loop goes on.
                        If tmpHdr.Version = 1 AndAlso tmpHdr.ID.ToUpper.Contains("LACERXP") = True Then
                            nMasterVer = 7
                        End If
                        If nMasterVer < 7 Then
                            MessageBoxEx.Show(My.Resources.Resources.Not_importing_motif_from_file____ & fi.FullName & My.Resources.Resources._as_it_is_not_a_Lace_R_XP_motif__It_may_be_from_Lace_2000_or_an_earlier_version_which_is_not_supported_in_Lace_8__, My.Resources.Resources.Import_Motifs__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            Dim tmpM As Motif = New Motif
                            ' A new GUID per import means importing the same file twice yields two
                            ' distinct motifs; the name comes from the file, e.g. "rose.lcm" gives
                            ' "rose".
                            tmpM.MotifID = Guid.NewGuid.ToString
                            tmpM.MotifName = Path.GetFileNameWithoutExtension(fi.FullName)
                            ' Items are read until a ControlObject item, which ends the motif and
                            ' is not stored; each pass creates a fresh item, and stored items
                            ' start unselected.
                            Do
                                sItem = New clsLaceItem(0)
                                ' Passes 7, the same format version accepted above.
                                sItem.Read(br, 7)
                                If sItem.Type <> modEnums.LaceItemType.ControlObject Then
                                    sItem.Selected = False
                                    tmpM.MotifItems.Add(sItem)
                                End If
                            Loop Until sItem.Type = modEnums.LaceItemType.ControlObject
                            desiredSection.Motifs.Add(tmpM)
                        End If
                        br.Close()
                    Finally
                        ' The stream is closed even when reading throws; the exception still
                        ' propagates and ends the import loop.
                        file_stream.Close()
                    End Try
                Next
                ' The collection is saved once, after all files are processed.
                doc.MyMotifs.SaveMotifCollection("")
            Else
                MessageBoxEx.Show(My.Resources.Resources.Sorry__but_I_can_t_find_any_motif_files_in_the_selected_folder___, My.Resources.Resources.Import_Motifs__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            MessageBoxEx.Show(My.Resources.Resources.Sorry__but_I_can_t_find_any_motif_files_in_the_selected_folder___, My.Resources.Resources.Import_Motifs__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub WizardMotifFolderPage_NextButtonClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WizardMotifFolderPage.NextButtonClick
        ' Derives a default collection folder name from the last path segment: "C:\Motifs\Roses\"
        ' loses its trailing backslash and becomes "Roses"; a path with no backslash is kept whole
        ' because LastIndexOf returns -1 and the substring starts at 0.
        Dim newFolder As String = txtMotifFolder.Text
        newFolder.TrimEnd(CChar(newFolder))
        If newFolder.EndsWith("\") Then
            newFolder = newFolder.Substring(0, newFolder.Length - 1)
        End If
        newFolder = newFolder.Substring(newFolder.LastIndexOf("\") + 1)
        txtFolder.Text = newFolder
    End Sub

End Class
