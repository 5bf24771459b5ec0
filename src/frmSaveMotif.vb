' A dialog for managing a two-level collection of motif folders, each holding named sections, kept
' in doc.MyMotifs. Loading fills the folder list, and selecting a folder fills the section list
' from that folder's MotifSection objects. Each add, rename or delete changes the in-memory
' collection first, then updates the list views, then writes the whole collection with
' SaveMotifCollection(""). List items are matched to model objects by their exact text, while
' duplicate-name checks ignore case. EnableButtons runs after selection changes so that the edit
' and delete buttons track what is selected.
Imports DevComponents.DotNetBar

Public Class frmSaveMotif
    ''' <summary>
    ''' Must be assigned before the form loads, because LoadLists reads it at once; it supplies the
    ''' motif collection and the remembered folder and section names used to restore the selection.
    ''' </summary>
    Public doc As frmDocument

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        MessageBoxEx.Show("Sorry, this function is not possible with the demo version of Lace 8", _
                  "Function Not Available", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub

    Private Sub frmSaveMotif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLists()
    End Sub

    ''' <summary>
    ''' Rebuilds both lists from doc; setting an item's Selected raises the folder list's selection
    ''' events, and ListViewFolders_SelectedIndexChanged then fills the sections.
    ''' </summary>
    Private Sub LoadLists()

        ' The sections are cleared here too, so after a folder is deleted no sections of the
        ' removed folder remain on show.
        ListViewFolders.Items.Clear()
        ListViewSections.Items.Clear()


        If doc.MyMotifs.Folders.Count > 0 Then

            For Each f As MotifFolder In doc.MyMotifs.Folders
                ListViewFolders.Items.Add(f.FolderName)
            Next
            ' The remembered folder is restored only on an exact, case-sensitive text match; if
            ' nothing matches, no folder is selected and the section list stays empty.
            If doc.MotifFolder <> "" Then
                ' select the formerly selected one, if it is still there
                For Each lvi As ListViewItem In ListViewFolders.Items
                    If lvi.Text = doc.MotifFolder Then
                        lvi.Selected = True
                        ListViewFolders.Select()
                    End If
                Next
            End If


        Else
            ' With no folders, a placeholder item is shown and selected; no MotifFolder stands
            ' behind it, so every Folders.Find on its text returns Nothing.
            ListViewFolders.Items.Add(My.Resources.Lace_8_Motifs__)
            ListViewFolders.Items(0).Selected = True
        End If


    End Sub


    Private Sub ListViewFolders_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListViewFolders.ItemSelectionChanged
        EnableButtons()

    End Sub

    ''' <summary>
    ''' This event also fires when the selection drops to none, so the exit keeps the current
    ''' sections on show until another folder is chosen.
    ''' </summary>
    Private Sub ListViewFolders_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewFolders.SelectedIndexChanged
        If ListViewFolders.SelectedItems.Count = 0 Then Exit Sub

        ListViewSections.Items.Clear()
        ListViewSections.Enabled = True
        ' Case-sensitive lookup by the item text; the placeholder folder item yields Nothing here,
        ' which leads to the empty-section branch below.
        Dim mf As MotifFolder = doc.MyMotifs.Folders.Find(Function(f) f.FolderName = ListViewFolders.SelectedItems(0).Text)
        If mf IsNot Nothing Then
            For Each section As MotifSection In mf.Sections
                ListViewSections.Items.Add(section.SectionName)
            Next
            ' If the remembered section is not in this folder, nothing is selected; with no
            ' remembered name, the first section is selected instead.
            If doc.MotifSection <> "" Then
                ' select the formerly selected one, if it is still there
                For Each lvi As ListViewItem In ListViewSections.Items
                    If lvi.Text = doc.MotifSection Then
                        lvi.Selected = True
                        ListViewSections.Select()
                    End If
                Next
            Else
                If ListViewSections.Items.Count > 0 Then ListViewSections.Items(0).Selected = True
            End If
        End If
        ' Reached both for a real folder without sections and for an unknown folder; the list then
        ' shows a single selected placeholder section.
        If ListViewSections.Items.Count = 0 Then
            ' there are no sections for this folder
            ListViewSections.Items.Clear()
            ListViewSections.Enabled = True
            ListViewSections.Items.Add(My.Resources.Motifs__)
            ListViewSections.Items(0).Selected = True
        End If
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Only the edit and delete buttons depend on selection; the add buttons are left as they are.
    ''' </summary>
    Private Sub EnableButtons()
        cmdEditFolder.Enabled = ListViewFolders.SelectedItems.Count > 0
        cmdDeleteFolder.Enabled = ListViewFolders.SelectedItems.Count > 0
        cmdEditSection.Enabled = ListViewSections.SelectedItems.Count > 0
        cmdDeleteSection.Enabled = ListViewSections.SelectedItems.Count > 0

    End Sub

    Private Sub cmdAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddFolder.Click
        Dim f As New frmEnterText
        f.title = My.Resources.Add_Folder__
        f.prompt = My.Resources.Enter_name_for_new_folder___
        f.seltext = ""
        ' Any result other than OK, for example closing the dialog, adds nothing.
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' add the new folder
            AddAFolder(f.seltext)
        End If
    End Sub

    ''' <summary>
    ''' Rejects a name that matches an existing folder ignoring case, e.g. "edges" when "Edges"
    ''' exists; otherwise the folder is added to the model and the list, and the collection is
    ''' saved.
    ''' </summary>
    Private Sub AddAFolder(ByVal foldername As String)
        For Each mfol As MotifFolder In doc.MyMotifs.Folders
            If mfol.FolderName.ToUpper = foldername.ToUpper Then
                MessageBoxEx.Show(My.Resources.Sorry_but_the_folder___ & foldername & My.Resources._is_already_in_use___, My.Resources.Add_Folder__, _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next
        ' if we are here then it's not a duplicate
        doc.MyMotifs.Folders.Add(New MotifFolder(foldername))
        ' The new item is appended but not selected, so the section list and buttons keep
        ' following the earlier selection.
        ListViewFolders.Items.Add(foldername)
        doc.MyMotifs.SaveMotifCollection("")
    End Sub

    Private Sub ListViewSections_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListViewSections.ItemSelectionChanged
        EnableButtons()
    End Sub

    Private Sub ListViewSections_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewSections.SelectedIndexChanged
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Renames the selected folder; the exits below keep the model and list unchanged when the
    ''' dialog is cancelled or the text comes back identical.
    ''' </summary>
    Private Sub cmdEditFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditFolder.Click
        If ListViewFolders.SelectedItems.Count = 0 Then Exit Sub
        Dim f As New frmEnterText
        f.title = My.Resources.Edit_folder_name__
        f.prompt = My.Resources.Enter_name_for_folder__
        f.seltext = ListViewFolders.SelectedItems(0).Text
        If f.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' Only an exact match counts as unchanged, so "edges" to "Edges" goes on and renames the
        ' folder.
        If f.seltext = ListViewFolders.SelectedItems(0).Text Then Exit Sub
        Dim mf As MotifFolder = doc.MyMotifs.Folders.Find(Function(fo) fo.FolderName = ListViewFolders.SelectedItems(0).Text)
        ' Other folders are compared without regard to case, as in AddAFolder; the selected folder
        ' itself is skipped, so a new name that differs only in case counts as free.
        Dim ff As MotifFolder = doc.MyMotifs.Folders.Find(Function(fo) fo IsNot mf AndAlso fo.FolderName.ToUpper = f.seltext.ToUpper)
        ' The folder is missing when the placeholder item was selected; after the clear, the list
        ' holds only the entered name, whether or not AddAFolder accepted it.
        If mf Is Nothing Then
            ' the selected folder has disappeared!
            ' Simplest thing to do is to add a new folder
            AddAFolder(f.seltext)
            ' and clear the listview;
            ' the rest sorts itself out in the load
            ListViewFolders.Items.Clear()
            ListViewFolders.Items.Add(f.seltext)
            Exit Sub
        End If
        ' E.g. renaming "Edges" to "CORNERS" while a folder "Corners" exists stops here with
        ' nothing changed.
        If ff IsNot Nothing Then
            MessageBoxEx.Show(My.Resources.Sorry_but_the_folder___ & f.seltext & My.Resources._is_already_in_use___, My.Resources.Edit_folder__, _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If
        ' passed all the checks. rename the folder, and update the listview
        mf.FolderName = f.seltext
        ' The item's text is changed in place, so it stays selected and the section list is not
        ' rebuilt.
        ListViewFolders.SelectedItems(0).Text = f.seltext
        doc.MyMotifs.SaveMotifCollection("")

    End Sub

    Private Sub cmdAddSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddSection.Click
        Dim f As New frmEnterText
        f.title = My.Resources.Add_Section__
        f.prompt = My.Resources.Enter_name_for_new_section___
        f.seltext = ""
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' add the new section
            AddASection(f.seltext)
        End If

    End Sub

    ''' <summary>
    ''' Sections belong to the selected folder, so the same section name may still exist under
    ''' another folder.
    ''' </summary>
    Private Sub AddASection(ByVal sectionname As String)
        If ListViewFolders.SelectedItems.Count = 0 Then
            MessageBoxEx.Show(My.Resources.You_must_select_a_folder_before_adding_a_section___, My.Resources.Add_Section__, _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim mf As MotifFolder = doc.MyMotifs.Folders.Find(Function(f) f.FolderName = ListViewFolders.SelectedItems(0).Text)
        ' Also reached when the placeholder folder item is selected, since it has no MotifFolder
        ' behind it.
        If mf Is Nothing Then
            ' this would be odd! The folder has disappeared!
            ' Let's say something about it
            MessageBoxEx.Show(My.Resources.Cannot_load_the_folder_details___, My.Resources.Add_Section__, _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        For Each s As MotifSection In mf.Sections
            ' Case-insensitive, e.g. "Border" is refused when "BORDER" is already in this folder.
            If s.SectionName.ToUpper = sectionname.ToUpper Then
                MessageBoxEx.Show(My.Resources.Sorry_but_the_section___ & sectionname & _
                    My.Resources._is_already_in_use_in_this_folder___, My.Resources.Add_Section__, _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next
        ' if we have got here, it's not a duplicate
        mf.Sections.Add(New MotifSection(sectionname))
        ' If the list was showing the placeholder section, the new item is added next to it rather
        ' than replacing it.
        ListViewSections.Items.Add(sectionname)
        doc.MyMotifs.SaveMotifCollection("")


    End Sub

    ''' <summary>
    ''' The folder is checked before the dialog opens, so no name is asked for when the section
    ''' could not be stored.
    ''' </summary>
    Private Sub cmdEditSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditSection.Click
        If ListViewFolders.SelectedItems.Count = 0 Then
            MessageBoxEx.Show(My.Resources.You_must_select_a_folder_before_editing_a_section___, My.Resources.Add_Section__, _
                                                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim mf As MotifFolder = doc.MyMotifs.Folders.Find(Function(fo) fo.FolderName = ListViewFolders.SelectedItems(0).Text)
        If mf Is Nothing Then
            ' this would be odd! The folder has disappeared!
            ' Let's say something about it
            MessageBoxEx.Show(My.Resources.Cannot_load_the_folder_details___, My.Resources.Edit_section__, _
                                                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If ListViewSections.SelectedItems.Count = 0 Then Exit Sub
        Dim f As New frmEnterText
        f.title = My.Resources.Edit_section_name__
        f.prompt = My.Resources.Enter_name_for_section__
        f.seltext = ListViewSections.SelectedItems(0).Text
        If f.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' An identical name exits without saving; a change of case alone goes on and is accepted
        ' through the skip of ms below.
        If f.seltext = ListViewSections.SelectedItems(0).Text Then Exit Sub
        Dim ms As MotifSection = mf.Sections.Find(Function(s) s.SectionName = ListViewSections.SelectedItems(0).Text)
        ' Other sections are compared without regard to case; the selected section is skipped, so a
        ' rename that changes only the case is accepted.
        Dim fs As MotifSection = mf.Sections.Find(Function(s) s IsNot ms AndAlso s.SectionName.ToUpper = f.seltext.ToUpper)
        ' The section is missing when the placeholder section item was selected; after the clear,
        ' the list shows only the entered name, whether or not AddASection accepted it.
        If ms Is Nothing Then
            ' the selected section has disappeared!
            ' Simplest thing to do is to add a new section
            AddASection(f.seltext)
            ' and clear the listview;
            ' the rest sorts itself out in the load
            ListViewSections.Items.Clear()
            ListViewSections.Items.Add(f.seltext)
            Exit Sub
        End If
        If fs IsNot Nothing Then
            MessageBoxEx.Show(My.Resources.Sorry_but_the_section___ & f.seltext & My.Resources._is_already_in_use___, My.Resources.Edit_section__, _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' passed all the checks. rename the section, and update the listview
        ms.SectionName = f.seltext
        ' Updated in place, as for folders, so the selection is kept.
        ListViewSections.SelectedItems(0).Text = f.seltext
        doc.MyMotifs.SaveMotifCollection("")

    End Sub

    ''' <summary>
    ''' Valid only while the validated list has a selected item; the CType throws
    ''' InvalidCastException if the validator is attached to a control that is not a ListView.
    ''' </summary>
    Private Sub CustomValidator1_ValidateValue(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.Validator.ValidateValueEventArgs) Handles CustomValidator1.ValidateValue
        Dim lv As ListView = CType(e.ControlToValidate, ListView)
        If lv.SelectedItems.Count = 0 Then
            e.IsValid = False
        Else
            e.IsValid = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as CustomValidator1, for the second validated list.
    ''' </summary>
    Private Sub CustomValidator2_ValidateValue(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.Validator.ValidateValueEventArgs) Handles CustomValidator2.ValidateValue
        Dim lv As ListView = CType(e.ControlToValidate, ListView)
        If lv.SelectedItems.Count = 0 Then
            e.IsValid = False
        Else
            e.IsValid = True
        End If
    End Sub

    ''' <summary>
    ''' Shows how many motifs and sections will be lost, and acts only when the answer is not No.
    ''' </summary>
    Private Sub cmdDeleteFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteFolder.Click
        If ListViewFolders.SelectedItems.Count = 0 Then Exit Sub
        Dim mf As MotifFolder = doc.MyMotifs.Folders.Find(Function(f) f.FolderName = ListViewFolders.SelectedItems(0).Text)
        If mf Is Nothing Then
            MessageBoxEx.Show(My.Resources.Cannot_load_the_folder_details___, My.Resources.Delete_Folder__, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' NumberOfMotifs supplies the motif total across the folder, while the section count comes
        ' straight from mf.Sections.
        Dim NumM As Integer = mf.NumberOfMotifs()
        If MessageBoxEx.Show(My.Resources.This_folder_contains___ & NumM.ToString & My.Resources._motif_s__in___ & mf.Sections.Count.ToString & My.Resources._section_s____ & vbCrLf & vbCrLf _
            & My.Resources.Are_you_sure_you_want_to_delete_this_folder_and_any_motifs_it_contains___, My.Resources.Delete_Folder__, _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' otherwise we can proceed
        For Each sec As MotifSection In mf.Sections
            ' release the area motifs
            sec.Motifs.Clear()

        Next
        ' delete all the sections
        mf.Sections.Clear()
        ' The collection is saved only after the removal, so the written data no longer holds this
        ' folder.
        doc.MyMotifs.Folders.Remove(mf)
        doc.MyMotifs.SaveMotifCollection("")
        ' reload the whole box.
        LoadLists()
    End Sub

    ''' <summary>
    ''' The section selection is checked before the folder selection, so with no section selected
    ''' the click does nothing and shows no message.
    ''' </summary>
    Private Sub cmdDeleteSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteSection.Click
        If ListViewSections.SelectedItems.Count = 0 Then Exit Sub
        If ListViewFolders.SelectedItems.Count = 0 Then
            MessageBoxEx.Show(My.Resources.Please_ensure_a_folder_is_selected_before_deleting_a_section__, My.Resources.Delete_Section__, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim mf As MotifFolder = doc.MyMotifs.Folders.Find(Function(f) f.FolderName = ListViewFolders.SelectedItems(0).Text)
        If mf Is Nothing Then
            MessageBoxEx.Show(My.Resources.Cannot_load_the_folder_details_for_this_section___, My.Resources.Delete_Section__, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim ms As MotifSection = mf.Sections.Find(Function(s) s.SectionName = ListViewSections.SelectedItems(0).Text)
        ' A placeholder or unmatched section item ends here without a message.
        If ms Is Nothing Then Exit Sub

        ' The count shown covers only this section's own motifs.
        If MessageBoxEx.Show(My.Resources.This_section_contains___ & ms.Motifs.Count.ToString & My.Resources._motif_s____ & vbCrLf & vbCrLf _
                    & My.Resources.Are_you_sure_you_want_to_delete_this_section_and_any_motifs_it_contains___, My.Resources.Delete_Section__, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                            Windows.Forms.DialogResult.No Then Exit Sub
        ' otherwise we can proceed
        'release the motifs
        ms.Motifs.Clear()
        mf.Sections.Remove(ms)
        doc.MyMotifs.SaveMotifCollection("")
        ' After the save, the list item is removed directly instead of through a reload; if it was
        ' the last one, the list is left empty without a placeholder.
        ListViewSections.Items.Remove(ListViewSections.SelectedItems(0))

    End Sub
End Class
