' Shows the threads saved in Threads.xml in the settings folder and lets the user add, delete or
' pick one. The pick is returned through SelectedThread, with the dialog result set to OK. Rows in
' lvThreads are added in the same order as ThreadList, so a selected row index is used directly as
' a list index. Each add or delete reloads both the list and the view from the file through
' ShowThreads.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports DevComponents.DotNetBar

Public Class frmSelectThread
    Public ExportByThread As Boolean = True
    Public Portrait As Boolean = True
    Public ShowPagePosition As Boolean = False
    Public DrawCorner As Boolean = False
    Public SelectedThread As Thread
    ''' <summary>
    ''' Replaced wholesale when Threads.xml is read, so it must stay index-aligned with the rows of
    ''' lvThreads.
    ''' </summary>
    Dim ThreadList As New List(Of Thread)

    Private Sub frmSelectThread_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ShowThreads()
    End Sub

    Private Sub ShowThreads()
        ThreadList.Clear()
        lvThreads.Items.Clear()
        Try
            If Not Directory.Exists(AppSettingsFolder) Then Directory.CreateDirectory(AppSettingsFolder)
            Dim strFileName As String = AppSettingsFolder & "Threads.xml"
            If File.Exists(strFileName) Then
                Dim oPersistFile As New FileInfo(strFileName)
                ' A zero-length file is skipped rather than deserialized, leaving ThreadList empty
                ' and the view blank.
                If oPersistFile.Length > 0 Then
                    Dim s1 As New XmlSerializer(GetType(List(Of Thread)))
                    Using reader As StreamReader = New StreamReader(strFileName)
                        ThreadList = s1.Deserialize(reader)
                    End Using
                End If
            End If
            'now load the threads
            For Each aThread In ThreadList
                lvThreads.Items.Add(New ListViewItem(New String() {aThread.Name, aThread.Wraps.ToString}))
            Next
            ' After each reload no row is selected, so OK stays disabled and SelectedThread is
            ' cleared until the user picks a row.
            cmdOK.Enabled = False
            SelectedThread = Nothing
        Catch ex As Exception
            ' Read or XML errors are shown instead of thrown, so the dialog still opens.
            MsgBox(My.Resources.Problem_loading_threads___ & ex.Message)
        End Try
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As EventArgs) Handles cmdOK.Click
        If lvThreads.SelectedItems.Count > 0 Then
            ' Only the first selected row counts; its index maps to ThreadList because rows were
            ' added in list order.
            SelectedThread = ThreadList(lvThreads.SelectedIndices(0))
        Else
            SelectedThread = Nothing
            MsgBox(My.Resources.You_must_select_a_thread___)
            Exit Sub
        End If
        ' Setting DialogResult closes the modal dialog, after which callers read SelectedThread.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdAddThread_Click(sender As System.Object, e As EventArgs) Handles cmdAddThread.Click
        Dim newForm As New frmAddThread
        If newForm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ShowThreads()
    End Sub


    Private Sub lvThreads_SelectedIndexChanged(sender As System.Object, e As EventArgs) Handles lvThreads.SelectedIndexChanged
        cmdOK.Enabled = lvThreads.SelectedItems.Count > 0
        cmdDeleteThread.Enabled = lvThreads.SelectedItems.Count > 0
    End Sub

    Private Sub cmdDeleteThread_Click(sender As System.Object, e As EventArgs) Handles cmdDeleteThread.Click
        If lvThreads.SelectedIndices.Count = 0 Then Exit Sub
        If MessageBoxEx.Show(My.Resources.Are_you_sure_you_wish_to_delete_this_thread___, My.Resources.Delete_Thread__, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Dim lvi As ListViewItem = lvThreads.SelectedItems(0)
        'delete the thread from Threads.xml
        Dim SelectedIndex As Integer = lvThreads.SelectedIndices(0)
        ' Removes by row index, and then the remaining list overwrites the whole of Threads.xml.
        ThreadList.RemoveAt(SelectedIndex)
        Dim strFileName As String = AppSettingsFolder & "Threads.xml"
        Dim writer As New StreamWriter(strFileName)
        Dim s1 As New XmlSerializer(GetType(List(Of Thread)))
        s1.Serialize(writer, ThreadList)
        writer.Close()
        'refresh the listview
        ShowThreads()
    End Sub
End Class
