''' <summary>
''' Edits a trail's dot count and distance from the line; the two public fields fill the text boxes
''' on load and are overwritten only when OK sets the OK dialog result.
''' </summary>
Public Class frmTrailOptions

    Public selNumOfDots As Integer
    Public selDistanceFromLine As Integer

    Private Sub frmTrailOptions_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtDistanceFromLine.Text = selDistanceFromLine
        txtNumDots.Text = selNumOfDots
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim distance As Integer, dots As Integer
        ' If either text fails to parse as an integer, the form stays open and both fields keep
        ' their earlier values.
        If Not Integer.TryParse(txtDistanceFromLine.Text, distance) OrElse Not Integer.TryParse(txtNumDots.Text, dots) Then Return
        selDistanceFromLine = distance
        selNumOfDots = dots
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
