''' <summary>
''' Collects a rotation angle and a keep-original choice; the OK button and each preset button store
''' both in public fields and set DialogResult to OK, so the caller reads selAngle and
''' selLeaveOriginal after an OK result.
''' </summary>
Public Class frmRotate

    ''' <summary>
    ''' Only set when a button closes the dialog with OK; until then it keeps its earlier value, or
    ''' zero on a new form.
    ''' </summary>
    Public selAngle As Double
    Public selLeaveOriginal As Boolean
    Private Sub frmRotate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Every button copies the checkbox first, so the choice applies to typed and preset angles
        ' alike.
        Me.selLeaveOriginal = chkLeaveOriginal.Checked
        Me.selAngle = dblAngle.Value
        ' On a modally shown form, this closes it and returns OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmd45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd45.Click
        Me.selLeaveOriginal = chkLeaveOriginal.Checked
        ' Preset buttons ignore whatever dblAngle holds.
        Me.selAngle = 45
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmd60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd60.Click
        Me.selLeaveOriginal = chkLeaveOriginal.Checked
        Me.selAngle = 60
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmd90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd90.Click
        Me.selLeaveOriginal = chkLeaveOriginal.Checked
        Me.selAngle = 90
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmd180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd180.Click
        Me.selLeaveOriginal = chkLeaveOriginal.Checked
        Me.selAngle = 180
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
