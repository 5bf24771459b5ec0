Public Class frmDotDash
  ''' <summary>
  ''' ShowAngle and ItemType are read when the form loads, so set them before showing it; the sel
  ''' fields hold the user's choices only after the dialog ends with OK.
  ''' </summary>
  Public selNumOfDots As Integer
  Public selLeaveOriginal As Boolean
  Public selSpaceEvenly As Boolean
  Public selOffsetAngle As Integer
  Public ShowAngle As Boolean
  Public ItemType As LaceItemType

  Private Sub frmDotDash_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    lblOffsetAngle.Visible = ShowAngle
    txtOffsetAngle.Visible = ShowAngle
    txtOffsetAngle.Text = "0"
    ' For gimp items even spacing is forced on and locked, so selSpaceEvenly comes back True.
    If (ItemType = LaceItemType.LACEITEM_GIMP) Then
      chkSpaceEvenly.Checked = True
      chkSpaceEvenly.Enabled = False
    End If
  End Sub

  Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
    ' A count that is not an integer keeps the dialog open with focus on its box, and the failed
    ' parse leaves selNumOfDots at 0.
    If Not Integer.TryParse(txtNumDots.Text, selNumOfDots) Then
      txtNumDots.Focus()
      Exit Sub
    End If
    selLeaveOriginal = chkLeaveOriginal.Checked
    selSpaceEvenly = chkSpaceEvenly.Checked
    If txtOffsetAngle.Visible Then
      If Not Integer.TryParse(txtOffsetAngle.Text, selOffsetAngle) Then
        txtOffsetAngle.Focus()
        Exit Sub
      End If
    Else
      ' When the angle box is hidden, the angle is reported as zero whatever its text holds.
      selOffsetAngle = 0
    End If

    ' Setting DialogResult closes the modal dialog with an OK result.
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

End Class
