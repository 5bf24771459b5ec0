''' <summary>
''' Dialog that round-trips export settings through its public fields: the caller sets them before
''' showing it, Load copies them into the controls, and OK writes the choices back and closes with
''' DialogResult OK.
''' </summary>
Public Class frmExportToBitmap
    Public g_ExportByThread As Boolean = True
    Public g_Resolution As Integer = 300
    Public IsEPS As Boolean = False


    Private Sub frmExportToBitmap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SliderResolution.Value = g_Resolution
        rbChooseByThread.Checked = g_ExportByThread
        rbChooseByGrid.Checked = Not g_ExportByThread
        ' For EPS the resolution group is disabled, so OK returns the g_Resolution value that was
        ' loaded.
        If IsEPS Then grpImageRes.Enabled = False
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        'Return values 
        g_ExportByThread = rbChooseByThread.Checked
        g_Resolution = SliderResolution.Value
        ' Without OK, the fields keep the caller's values.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub SliderResolution_ValueChanged(sender As Object, e As EventArgs) Handles SliderResolution.ValueChanged
        SliderResolution.Text = SliderResolution.Value.ToString & My.Resources.Resources._dots_per_inch__
    End Sub

End Class
