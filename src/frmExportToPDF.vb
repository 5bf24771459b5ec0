''' <summary>
''' Dialog that edits PDF export settings held in its public fields. The caller sets the fields,
''' shows the form and reads them back afterwards. Load copies the fields into the controls, and OK
''' copies the controls back and returns DialogResult.OK. The fixed dot size is stored as a number
''' but chosen by combo index, using size = index × 0.1 + 0.3.
''' </summary>
Public Class frmExportToPDF
    Public g_ExportByThread As Boolean
    Public g_Portrait As Boolean
    Public g_ShowPagePosition As Boolean
    Public g_DrawCorner As Boolean
    Public g_PaperSize As String
    Public g_UseFixedSizeDots As Boolean
    Public g_FixedDotSize As Single

    Public Sub New()
        InitializeComponent()
        ' g_PaperSize is left Nothing, which VB compares equal to "", so Load falls back to index
        ' 1.
        g_ExportByThread = True
        g_Portrait = True
        g_ShowPagePosition = False
        g_DrawCorner = False
    End Sub

    Private Sub ExportToPDF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rbChooseByThread.Checked = g_ExportByThread
        rbChooseByGrid.Checked = Not g_ExportByThread
        rbPortrait.Checked = g_Portrait
        rbLandscape.Checked = Not g_Portrait
        chkShowPagePosition.Checked = g_ShowPagePosition
        chkDrawCornerLocationMarkers.Checked = g_DrawCorner

        If g_PaperSize <> "" Then
            ' FindString returns -1 when no item matches, which triggers the fallback below.
            cmboPageSize.SelectedIndex = cmboPageSize.FindString(g_PaperSize)
            If cmboPageSize.SelectedIndex < 0 Then cmboPageSize.SelectedIndex = 1
        Else
            cmboPageSize.SelectedIndex = 1  'Arbitrary default;   it also means "im using page size" when selected...
        End If
        ' Index 7 is 1.0. An unset size of 0 gives (0 − 0.3) / 0.1 = −3, out of range, so 7 stays.
        cmboFixedSize.SelectedIndex = 7
        chkFixed.Checked = g_UseFixedSizeDots
        Dim dotIndex As Integer = CInt(Math.Round((g_FixedDotSize - 0.3) / 0.1))
        If dotIndex >= 0 AndAlso dotIndex < cmboFixedSize.Items.Count Then cmboFixedSize.SelectedIndex = dotIndex
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        g_ExportByThread = rbChooseByThread.Checked
        g_Portrait = rbPortrait.Checked
        g_ShowPagePosition = chkShowPagePosition.Checked
        g_DrawCorner = chkDrawCornerLocationMarkers.Checked
        ' An empty paper size records the exact-size choice instead of a named page.
        If rbUseExactSize.Checked Then
            g_PaperSize = ""
        Else
            g_PaperSize = cmboPageSize.SelectedItem.ToString
        End If
        g_UseFixedSizeDots = chkFixed.Checked
        ' Saved even when fixed dots are off; for example, index 2 gives 0.5.
        g_FixedDotSize = CSng(cmboFixedSize.SelectedIndex * 0.1 + 0.3)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub rbUseExactSize_CheckedChanged(sender As Object, e As EventArgs) Handles rbUseExactSize.CheckedChanged
        ' Exact size clears and locks the page-position and corner options.
        If rbUseExactSize.Checked Then
            chkDrawCornerLocationMarkers.Checked = False
            chkShowPagePosition.Checked = False
            GroupOptions.Enabled = False
        Else
            GroupOptions.Enabled = True
        End If
    End Sub

    Private Sub chkFixed_CheckedChanged(sender As Object, e As EventArgs) Handles chkFixed.CheckedChanged
        cmboFixedSize.Enabled = chkFixed.Checked
    End Sub

End Class
