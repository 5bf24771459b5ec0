Public Class frmLoadMotif
    ''' <summary>
    ''' Must be set before the form is shown: Load lists doc.MyMotifs.
    ''' </summary>
    Public doc As frmDocument
    Public mdi As frmMain
    ''' <summary>
    ''' The MotifID of the chosen motif, set when OK is clicked.
    ''' </summary>
    Public SelectedMotif As String = ""

    Private Sub frmLoadMotif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListViewFolders.Items.Clear()
        ' Each row keeps its folder, section or motif ID in Tag, so equal names stay apart.
        For Each f As MotifFolder In doc.MyMotifs.Folders
            Dim lvi As ListViewItem = ListViewFolders.Items.Add(f.FolderName)
            lvi.Tag = f
        Next
        If doc.MyMotifs.Folders.Count = 0 Then
            ShowMotifsMessage(My.Resources.There_are_no_motifs___)
            Exit Sub
        End If
        ShowMotifsMessage(My.Resources._Select_a_Folder_to_view_motifs___)
        ' select the formerly used folder, if it is still there
        For Each lvi As ListViewItem In ListViewFolders.Items
            If lvi.Text = doc.MotifFolder Then
                lvi.Selected = True
                ListViewFolders.Select()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows a message as the only row of the motif list; the row has no motif ID.
    ''' </summary>
    Private Sub ShowMotifsMessage(ByVal msg As String)
        ListViewMotifs.Items.Clear()
        ListViewMotifs.Items.Add(msg).ForeColor = SystemColors.GrayText
        cmdOK.Enabled = False
    End Sub

    Private Sub ListViewFolders_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewFolders.SelectedIndexChanged
        If ListViewFolders.SelectedItems.Count = 0 Then Exit Sub
        ListViewSections.Items.Clear()
        ShowMotifsMessage(My.Resources._Select_a_Folder_to_view_motifs___)
        Dim mf As MotifFolder = CType(ListViewFolders.SelectedItems(0).Tag, MotifFolder)
        For Each s As MotifSection In mf.Sections
            Dim lvi As ListViewItem = ListViewSections.Items.Add(s.SectionName)
            lvi.Tag = s
        Next
        If ListViewSections.Items.Count = 0 Then Exit Sub
        ' select the formerly used section, if it is still there, otherwise the first one
        Dim selected As ListViewItem = ListViewSections.Items(0)
        For Each lvi As ListViewItem In ListViewSections.Items
            If lvi.Text = doc.MotifSection Then
                selected = lvi
                Exit For
            End If
        Next
        selected.Selected = True
    End Sub

    Private Sub ListViewSections_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewSections.SelectedIndexChanged
        If ListViewSections.SelectedItems.Count = 0 Then Exit Sub
        Dim ms As MotifSection = CType(ListViewSections.SelectedItems(0).Tag, MotifSection)
        If ms.Motifs.Count = 0 Then
            ShowMotifsMessage(My.Resources._There_are_no_motifs_in_this_section___)
            Exit Sub
        End If
        ListViewMotifs.Items.Clear()
        For Each m As Motif In ms.Motifs
            Dim lvi As ListViewItem = ListViewMotifs.Items.Add(m.MotifName)
            lvi.Tag = m.MotifID
        Next
        cmdOK.Enabled = False
    End Sub

    Private Sub ListViewMotifs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewMotifs.SelectedIndexChanged
        ' Message rows have no Tag, so they cannot be chosen.
        cmdOK.Enabled = ListViewMotifs.SelectedItems.Count > 0 AndAlso ListViewMotifs.SelectedItems(0).Tag IsNot Nothing
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ListViewMotifs.SelectedItems.Count = 0 OrElse ListViewMotifs.SelectedItems(0).Tag Is Nothing Then Exit Sub
        SelectedMotif = CStr(ListViewMotifs.SelectedItems(0).Tag)
        ' remembered for the next motif dialog
        If ListViewFolders.SelectedItems.Count > 0 Then doc.MotifFolder = ListViewFolders.SelectedItems(0).Text
        If ListViewSections.SelectedItems.Count > 0 Then doc.MotifSection = ListViewSections.SelectedItems(0).Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
