''' <summary>
''' Dialog that gathers flip options and copies them into public fields when OK is clicked, so the
''' caller reads them after the dialog returns OK. The direction switch relabels the position
''' buttons, and the keep-original box enables the placement group.
''' </summary>
Public Class FrmFlip

    Public SelVertical As Boolean
    Public SelLeaveOriginal As Boolean
    Public SelPosition As Integer

#Region "Click"
    Private Sub CmdOkClick(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Inverted, so a True switch, which shows Left/Right labels, gives SelVertical = False.
        SelVertical = Not swDirection.Value
        SelLeaveOriginal = chkLeaveOriginal.Checked

        ' Stays 0 when neither rbOnTop nor rbBelowRight is checked, for example with rbAboveLeft.
        SelPosition = 0
        If rbOnTop.Checked Then
            SelPosition = 1
        End If
        If rbBelowRight.Checked Then
            SelPosition = 2
        End If

        DialogResult = DialogResult.OK
    End Sub

    Private Sub SwDirectionValueChanged(sender As Object, e As EventArgs) Handles swDirection.ValueChanged
        Select Case swDirection.Value
            Case True
                rbAboveLeft.Text = My.Resources.Words.frmFlip_SwDirectionValueChanged_Left
                rbBelowRight.Text = My.Resources.Words.frmFlip_SwDirectionValueChanged_Right
            Case False
                rbAboveLeft.Text = My.Resources.Words.frmFlip_SwDirectionValueChanged_Above
                rbBelowRight.Text = My.Resources.Words.frmFlip_SwDirectionValueChanged_Below
        End Select
    End Sub

    Private Sub ChkLeaveOriginalCheckedChanged(sender As Object, e As EventArgs) Handles chkLeaveOriginal.CheckedChanged
        grpPlaceItems.Enabled = chkLeaveOriginal.Checked
    End Sub
#End Region

End Class
