Public Class frmPrintByGridOrThread
    Public g_ExportByThread As Boolean
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        g_ExportByThread = True


    End Sub

    Private Sub frmPrintByGridOrThread_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A value set before showing overrides the designer default.
        rbChooseByThread.Checked = g_ExportByThread
        rbChooseByGrid.Checked = Not g_ExportByThread
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        g_ExportByThread = rbChooseByThread.Checked
        ' Only cmdCancel has a designer DialogResult, so this line closes the dialog as OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
