''' <summary>
''' Edits which layers and drawn items of a document get printed, using 20 layer checkboxes and 12
''' item checkboxes that are matched to indexes in doc.PrintItems by their names. Load copies
''' doc.PrintItems into the boxes and labels each layer box. OK copies the boxes back and sets
''' DialogResult.OK. Only OK writes to the document, so closing the form any other way leaves its
''' print settings unchanged. The select-all, select-none and match-screen buttons change only the
''' boxes.
''' </summary>
Public Class frmPrintItems

	''' <summary>
	''' Load and every button read doc, so the caller must assign it before the form loads.
	''' </summary>
	Public doc As frmDocument
	Public mdi As frmMain

	Private Sub frmPrintItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim lngIndex As Integer

    ' Index n maps to the control named chkLayer followed by n inside grpLayers, for example
    ' chkLayer0 through chkLayer19. An index with no matching control is skipped without error.
    For lngIndex = 0 To 19
      For Each chk As Control In Me.grpLayers.Controls
        If (chk.Name = "chkLayer" & lngIndex.ToString) Then
          ' The cast assumes any control with a matching name is a DevComponents CheckBoxX.
          CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = doc.PrintItems.Layers(lngIndex)
          ' Labels are one-based. Index 0 gets the text "1 : " followed by LayerName(0).
          CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Text = CStr(lngIndex + 1) & " : " & doc.Layers.LayerName(lngIndex)
        End If
      Next
    Next

    ' Drawn items 0 to 11 pair with chkItem0 through chkItem11 in grpItems, using the same name
    ' lookup as the layers.
    For lngIndex = 0 To 11
      For Each chk As Control In Me.grpItems.Controls
        If (chk.Name = "chkItem" & lngIndex.ToString) Then
          CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = doc.PrintItems.DrawnItems(lngIndex)
        End If
      Next
    Next

  End Sub

  Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
    Dim lngIndex As Integer

    ' Only indexes that have a matching box are written back. Any other entry in DrawnItems or
    ' Layers keeps its previous value.
    For lngIndex = 0 To 11
      For Each chk As Control In Me.grpItems.Controls
        If (chk.Name = "chkItem" & lngIndex.ToString) Then
          doc.PrintItems.DrawnItems(lngIndex) = CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Checked
        End If
      Next
    Next

    For lngIndex = 0 To 19
      For Each chk As Control In Me.grpLayers.Controls
        If (chk.Name = "chkLayer" & lngIndex.ToString) Then
          doc.PrintItems.Layers(lngIndex) = CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Checked
        End If
      Next
    Next

    ' For a dialog shown with ShowDialog, setting DialogResult closes it and reports acceptance to
    ' the caller.
    Me.DialogResult = System.Windows.Forms.DialogResult.OK

  End Sub

  Private Sub cmdSelectAllElements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAllElements.Click
    Dim lngIndex As Integer

    ' The bulk buttons only tick or clear boxes. Nothing reaches doc.PrintItems until OK.
    For lngIndex = 0 To 11
      For Each chk As Control In Me.grpItems.Controls
        If (chk.Name = "chkItem" & lngIndex.ToString) Then
          CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = True
        End If
      Next
    Next

  End Sub

  Private Sub cmdSelectNoElements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectNoElements.Click
    Dim lngIndex As Integer

    For lngIndex = 0 To 11
      For Each chk As Control In Me.grpItems.Controls
        If (chk.Name = "chkItem" & lngIndex.ToString) Then
          CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False
        End If
      Next
    Next

  End Sub

  Private Sub cmdSelectAllLayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAllLayers.Click
    Dim lngIndex As Integer

    For lngIndex = 0 To 19
      For Each chk As Control In Me.grpLayers.Controls
        If (chk.Name = "chkLayer" & lngIndex.ToString) Then
          CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = True
        End If
      Next
    Next

  End Sub

  Private Sub cmdSelectNoLayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectNoLayers.Click
    Dim lngIndex As Integer

    For lngIndex = 0 To 19
      For Each chk As Control In Me.grpLayers.Controls
        If (chk.Name = "chkLayer" & lngIndex.ToString) Then
          CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False
        End If
      Next
    Next

  End Sub

  Private Sub cmdMatchScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMatchScreen.Click
    Dim lngIndex As Integer

    ' Replaces each layer tick with doc.Layers.Active for that index and leaves the element boxes
    ' as they are.
    For lngIndex = 0 To 19
      For Each chk As Control In Me.grpLayers.Controls
        If (chk.Name = "chkLayer" & lngIndex.ToString) Then
          CType(chk, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = doc.Layers.Active(lngIndex)
        End If
      Next
    Next

  End Sub
End Class
