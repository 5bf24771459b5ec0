''' <summary>
''' Dialog that loads the caller's angle and radial values into two input controls and, on OK,
''' writes the edited values back to the public fields.
''' </summary>
Public Class frmPolarPaste
    ''' <summary>
    ''' Set these before showing the dialog and read them after an OK result; only the OK handler
    ''' overwrites them.
    ''' </summary>
    Public selAngle As Double
    Public selRadial As Double

    Private Sub frmPolarPaste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dblAngle.Value = selAngle
        dblOffset.Value = selRadial
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        selRadial = dblOffset.Value
        selAngle = dblAngle.Value
        ' Setting DialogResult ends a modal ShowDialog call with OK.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
