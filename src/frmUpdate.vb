Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Public Class frmUpdate
    ''' <summary>
    ''' Filled in by the caller before the form is shown; frmUpdate_Load copies these three strings
    ''' into the controls, so later changes are not displayed.
    ''' </summary>
    Public currentversion As String
    Public newversion As String
    Public whatsnew As String
    ''' <summary>
    ''' Must be set before the download starts: its gPrefs.UpdateServer names the server.
    ''' </summary>
    Public fmain As frmMain
    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        lblCurrentVersion.Text = currentversion
        lblNewVersion.Text = newversion
        ' The new version is appended directly after the resource text, and the code adds no
        ' separator.
        panelWhatsNew.Text = My.Resources.Whats_new_in_version___ & newversion
        txtWhatsNew.Text = whatsnew
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdDownload_Click(sender As Object, e As EventArgs) Handles cmdDownload.Click
        If Not IO.Directory.Exists(Globals.AppSettingsFolder) Then
            IO.Directory.CreateDirectory(Globals.AppSettingsFolder)
        End If
        ' This is plain concatenation, so AppSettingsFolder must end with a path separator.
        ' client_DownloadCompleted rebuilds this exact path, so change both together.
        Dim downloadfile As String = Globals.AppSettingsFolder & "lace8update.dat"


        Dim client As System.Net.WebClient
        client = New System.Net.WebClient
        AddHandler client.DownloadProgressChanged, AddressOf client_ProgressChanged
        AddHandler client.DownloadFileCompleted, AddressOf client_DownloadCompleted

        ' DownloadFileAsync returns at once, and progress and completion arrive through the two
        ' handlers attached above. The URL is UpdateServer followed directly by the file name.
        client.DownloadFileAsync(New Uri(fmain.gPrefs.UpdateServer & "lace8update.dat"), downloadfile)
        cmdDownload.Text = My.Resources.Download_in_Progress__
        ' Disabling the button prevents a second download from starting into the same file while
        ' this one runs.
        cmdDownload.Enabled = False
    End Sub

    Private Sub client_ProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        ' The byte counts become Doubles so the division keeps its fraction. For example, 300 of
        ' 900 bytes gives 33.33, which is truncated to 33 for the bar.
        Dim bytesIn As Double = [Double].Parse(e.BytesReceived.ToString())
        Dim totalBytes As Double = [Double].Parse(e.TotalBytesToReceive.ToString())
        Dim percentage As Double = bytesIn / totalBytes * 100
        ProgressBarX1.Value = Integer.Parse([Math].Truncate(percentage).ToString())

    End Sub

    Private Sub client_DownloadCompleted(ByVal sender As [Object], ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        Dim downloadfile As String = Globals.AppSettingsFolder & "lace8update.dat"
        ' A failed or cancelled transfer ends here with a message, and the download button stays
        ' disabled.
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            MsgBox(My.Resources.There_was_a_problem_downloading_the_update___)
            Return
        End If
        Try

            If IO.File.Exists(downloadfile) Then
                ' The whole file is read into memory. Each byte is XORed with &HFF, which inverts
                ' every bit, so &H0F becomes &HF0.
                Dim FileStreamIn As New System.IO.FileStream(downloadfile, IO.FileMode.Open)
                Dim reader As New System.IO.BinaryReader(FileStreamIn)
                Dim ByteArray() As Byte
                ByteArray = reader.ReadBytes(FileStreamIn.Length)
                FileStreamIn.Close()
                For i As Integer = 0 To ByteArray.Length - 1
                    ByteArray(i) = ByteArray(i) Xor &HFF
                Next
                ' FileMode.Create truncates the downloaded file, so the converted bytes replace it
                ' in place.
                Dim FileStreamOut As New System.IO.FileStream(downloadfile, IO.FileMode.Create)
                Dim lWriter As New System.IO.BinaryWriter(FileStreamOut)
                lWriter.Write(ByteArray)
                lWriter.Close()
            Else
                MsgBox(My.Resources.There_was_a_problem_downloading_the_update___)
                Return
            End If
        Catch ex As Exception
            MsgBox(My.Resources.There_was_a_problem_downloading_the_update______ & ex.Message)
            Return
        End Try
        Try


            Dim info As New TaskDialogInfo(
                "Lace8",
                eTaskDialogIcon.Information,
               My.Resources.Lace8_update_is_ready_to_install__,
                My.Resources.Lace8_will_now_exit_and_restart_to_apply_the_update___ & vbCrLf & vbCrLf & My.Resources.Click_OK_to_continue__,
                 eTaskDialogButton.Ok)
            Dim result As eTaskDialogResult
            ' The dialog offers only an OK button, so its result is not inspected. The updater
            ' starts once the dialog closes.
            result = TaskDialog.Show(info)

            Dim proc As New Process()
            proc.StartInfo.UseShellExecute = True
            proc.StartInfo.FileName = Application.StartupPath & "\Lace8Updater.exe"
            proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            proc.StartInfo.CreateNoWindow = False
            ' The updater receives the running executable's path and the converted file's path.
            ' Each argument is quoted so that paths containing spaces stay whole.
            proc.StartInfo.Arguments = String.Format("""/filetoupdate={0}"" ""/downloadfile={1}""", Application.StartupPath & "\lace8.exe", downloadfile)
            ' The runas verb with shell execute requests elevation. If that request is declined,
            ' Start throws, and the Catch below reports it.
            proc.StartInfo.Verb = "runas"
            proc.Start()


            ' This is reached only after the updater process has started, and it closes the form
            ' with OK for the caller.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox(My.Resources.There_was_a_problem_updating______ & ex.Message)
        End Try
    End Sub

End Class
