''' <summary>
''' Shows the guidelines of the frmDocument in doc in a ListView, one row per guideline with its
''' orientation and position in ruler units, and lets the user select or delete them. Each change to
''' doc.Guidelines rebuilds the list through ShowGuidelines and refreshes doc.screen, so list row
''' indexes match indexes in doc.Guidelines. doc is read during Load, so it needs to be assigned
''' before the form is shown.
''' </summary>
Public Class frmGuidelines
  Public doc As frmDocument

  Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Private Sub frmGuidelines_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ShowGuidelines()
  End Sub

  Private Sub ShowGuidelines()
    With lvGuidelines
      .Items.Clear()
      Try
        Dim units As String = ""
        If doc.RulerPrefs.RulerCMorInch = RulerScale.INCH Then
          units = My.Resources.inches__
        Else
          units = My.Resources.cm__
        End If

        ' Positions are divided by scale to get ruler units; for example, a ruler pixel spacing of
        ' 10 and a ScaleFactor of 2 give a scale of 30, so a position of 90 shows as 3.00.
        Dim pixInterval As Double = doc.screen.GetRulerPixelSpacing * 6
        Dim scale As Single = CSng(pixInterval / doc.ScaleFactor)
        For Each gd As modStructures.Guideline In doc.Guidelines
          ' A negative X marks a horizontal guideline, whose position is then read from Y.
          Dim strType As String = IIf(gd.xypos.X < 0, My.Resources.Horizontal__, My.Resources.Vertical__)
          Dim s2 As String
          If gd.xypos.X = -1 Then
            s2 = Format(gd.xypos.Y / scale, "0.00") & units
          Else
            s2 = Format(gd.xypos.X / scale, "0.00") & units
          End If
          Dim item As ListViewItem = New ListViewItem(New String() {strType, s2})
          .Items.Add(item)
        Next
        ' The Delete button stays disabled after a rebuild until a row is selected again.
        cmdDeleteAll.Enabled = (.Items.Count > 0)
        cmdDelete.Enabled = (.SelectedItems.Count > 0)
      Catch ex As Exception
        MsgBox(My.Resources.Problem_loading_guidelines___ & ex.Message)
        Exit Sub
      End Try
    End With

  End Sub

  Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cmdDelete.Click
        If lvGuidelines.SelectedIndices.Count = 0 Then
            Return
        End If
        Dim msg As Integer = MessageBoxEx.Show(My.Resources.Are_you_sure_you_wish_to_delete_this_guideline___, My.Resources.Delete_Guideline__,
         MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msg = DialogResult.No Then Exit Sub
        Dim item As ListViewItem = lvGuidelines.SelectedItems.Item(0)
        ' The row index is used directly as the guideline index, which relies on the list being
        ' built in doc.Guidelines order.
        Dim index As Integer = lvGuidelines.SelectedIndices.Item(0)
        doc.Guidelines.RemoveAt(index)
        ShowGuidelines()
        doc.screen.Refresh()
    End Sub

    Private Sub lvGuidelines_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles lvGuidelines.SelectedIndexChanged
        cmdDelete.Enabled = (lvGuidelines.SelectedItems.Count > 0)
        ' With no selection, the guidelines' selected flags are left unchanged.
        If lvGuidelines.SelectedIndices.Count = 0 Then Exit Sub
        ' All flags are cleared first so that only the chosen guideline is highlighted after the
        ' refresh.
        For Each gd As Guideline In doc.Guidelines
            gd.selected = False
        Next
        Dim sel As Integer = lvGuidelines.SelectedIndices(0)
        doc.Guidelines(sel).selected = True
        doc.screen.Refresh()
    End Sub

    Private Sub cmdDeleteAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cmdDeleteAll.Click
        If lvGuidelines.Items.Count = 0 Then Exit Sub
        Dim msg As Integer = MessageBoxEx.Show(My.Resources.Are_you_sure_you_wish_to_delete_all_guidelines___, My.Resources.Delete_Guidelines__,
         MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msg = DialogResult.No Then Exit Sub
        ' Rebuilding the empty list disables both delete buttons.
        doc.Guidelines.Clear()
        ShowGuidelines()
        doc.screen.Refresh()
    End Sub
End Class
