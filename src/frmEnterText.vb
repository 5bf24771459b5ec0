' Modal prompt that collects one non-empty line of text: callers set title, prompt and seltext
' beforehand and read seltext back after an OK result.
Imports DevComponents.DotNetBar

Public Class frmEnterText

    Public seltext As String
    Public prompt As String
    Public title As String

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        ' Empty input shows a warning and keeps the dialog open.
        If txtText.Text = "" Then
            MessageBoxEx.Show(My.Resources.You_must_enter_a_value___, My.Resources.Enter_value__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            seltext = txtText.Text
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub frmEnterText_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Text = title
        lblPrompt.Text = prompt
        txtText.Text = seltext
    End Sub
End Class
