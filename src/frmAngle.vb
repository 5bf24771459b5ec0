''' <summary>
''' Lets the user pick an angle, typed into dblAngle and confirmed with OK, or taken from the 30, 45
''' and 60 buttons. Each choice stores it in selAngle and sets DialogResult to OK, which closes a
''' modal dialog so the caller can read selAngle.
''' </summary>
Public Class frmAngle
    Public selAngle As Double
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.selAngle = Me.dblAngle.Value
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmd45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd45.Click
        Me.selAngle = 45
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmd60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd60.Click
        Me.selAngle = 60
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmd30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd30.Click
        Me.selAngle = 30
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmAngle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A value the caller puts in selAngle before showing the form becomes the control's
        ' starting value.
        Me.dblAngle.Value = Me.selAngle
    End Sub
End Class
