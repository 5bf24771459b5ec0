Public Class frmTrailOptions

    ''' <summary>
    ''' Callers set these before showing; only OK overwrites them.
    ''' </summary>
    Public selNumOfDots As Integer
    Public selDistanceFromLine As Integer

    Private Sub frmTrailOptions_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtDistanceFromLine.Text = selDistanceFromLine
        txtNumDots.Text = selNumOfDots
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        selDistanceFromLine = txtDistanceFromLine.Text
        selNumOfDots = txtNumDots.Text
        ' cmdOK has no DialogResult in the designer, so setting it here closes the dialog.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
