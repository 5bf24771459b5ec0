''' <summary>
''' Prompt for a distance: seldistance presets txtDistance on load, and OK copies the edited value
''' back to seldistance for the caller to read.
''' </summary>
Public Class frmShowDuplicates
    Public seldistance As Integer = 0
    Private Sub frmShowDuplicates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.txtDistance.Value = Me.seldistance
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        seldistance = Me.txtDistance.Value
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
