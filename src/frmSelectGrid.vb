''' <summary>
''' A dialog that lists the print grids a caller puts in gridlist and, when closed with OK, leaves
''' the chosen position in selectedindex. Load shows one row per grid in list order, so a row index
''' is also a gridlist index. OK and double-click both go through CompleteSelection. Picking the
''' entry whose UserVal is -1 turns on the user-defined inputs, and confirming it appends a new grid
''' built from those inputs.
''' </summary>
Public Class frmSelectGrid
    Public gridlist As List(Of modStructures.printgrid) = New List(Of modStructures.printgrid)
    ''' <summary>
    ''' Stays -1 until a selection is confirmed, and is left unchanged when an error message is
    ''' shown first.
    ''' </summary>
    Public selectedindex As Integer = -1
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        CompleteSelection()
    End Sub

    Private Sub CompleteSelection()
        If lvGrids.SelectedIndices.Count = 0 Then
            DevComponents.DotNetBar.MessageBoxEx.Show(My.Resources.You_must_select_a_grid___, My.Resources.Select_Grid_Error__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            selectedindex = lvGrids.SelectedIndices(0)

            'Default user value is -1
            'Check to see if user defined has been selected but no value setup
            If gridlist.Item(lvGrids.SelectedIndices(0)).UserVal = -1 Then
                ' Only the text box for the chosen unit must be non-empty, and the other box is
                ' ignored.
                If (rbInch.Checked And txtUserInch.Text = "") Or (rbMM.Checked And txtUserMM.Text = "") Then
                    DevComponents.DotNetBar.MessageBoxEx.Show(My.Resources.You_must_enter_a_value_for_your_user_defined_grid_size___, My.Resources.Select_Grid_Error__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else
                    'Add user defined grid to list and set as initial print state
                    Dim User As New modStructures.printgrid
                    ' UserVal stays in the unit picked, so 2 typed with millimetres chosen is
                    ' stored as 2 with UserInch False.
                    User.UserInch = rbInch.Checked
                    User.UserStraight = rbStraight.Checked
                    If rbInch.Checked Then
                        User.UserVal = CSng(txtUserInch.Text)
                    Else
                        User.UserVal = CSng(txtUserMM.Text)
                    End If
                    User.Name = My.Resources.User_Defined__
                    gridlist.Add(User)
                    ' The new grid is last, so with 5 grids in the list it becomes item 5, not the
                    ' placeholder's index.
                    selectedindex = gridlist.Count - 1
                End If
            End If
            ' Setting DialogResult closes a form shown modally, and the error paths return without
            ' doing so.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub frmSelectGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lvGrids.Items.Clear()
        For Each Grid As modStructures.printgrid In gridlist
            ' Rows are added in gridlist order so that CompleteSelection can index gridlist with
            ' the row index.
            lvGrids.Items.Add(New ListViewItem(New String() {Grid.GridSize, Grid.Direction}))
        Next
    End Sub

    Private Sub rbMM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMM.CheckedChanged
        ' CheckedChanged also fires when rbMM is cleared by choosing inches, so this one handler
        ' keeps both boxes in step.
        txtUserInch.Enabled = Not rbMM.Checked
        txtUserMM.Enabled = rbMM.Checked
    End Sub

    Private Sub lvGrids_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvGrids.MouseDoubleClick
        CompleteSelection()
    End Sub

    Private Sub lvGrids_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lvGrids.SelectedIndexChanged
        ' With no row selected, the group keeps whatever state it last had.
        If lvGrids.SelectedIndices.Count > 0 Then
            If gridlist(lvGrids.SelectedIndices(0)).UserVal = -1 Then
                grpUserDefined.Enabled = True
            Else
                grpUserDefined.Enabled = False
            End If
        End If
    End Sub
End Class
