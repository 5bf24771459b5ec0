Imports System.Net
Imports System.Reflection

''' <summary>
''' The update check, the update download and the About box's registration, against a web server
''' on this machine.
''' </summary>
Public Class UpdateTests

    ''' <summary>A web server on 127.0.0.1 giving the files named in Files, 404 for any other.</summary>
    Private Class LocalServer
        Public ReadOnly Files As New Dictionary(Of String, Byte())
        Public ReadOnly Url As String
        Private ReadOnly listener As New HttpListener

        Public Sub New()
            Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
            probe.Stop()
            listener.Prefixes.Add(Url)
            listener.Start()
            Dim t As New System.Threading.Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
        End Sub

        Private Sub Serve()
            Try
                Do
                    Dim c = listener.GetContext()
                    Dim body As Byte() = Nothing
                    SyncLock Files
                        Files.TryGetValue(c.Request.Url.AbsolutePath.TrimStart("/"c), body)
                    End SyncLock
                    If body Is Nothing Then c.Response.StatusCode = 404 : body = New Byte() {}
                    c.Response.ContentLength64 = body.Length
                    c.Response.OutputStream.Write(body, 0, body.Length)
                    c.Response.Close()
                Loop
            Catch ex As Exception
                ' Stopped.
            End Try
        End Sub

        Public Sub Put(name As String, text As String)
            SyncLock Files
                Files(name) = System.Text.Encoding.UTF8.GetBytes(text)
            End SyncLock
        End Sub

        Public Sub [Stop]()
            If listener.IsListening Then listener.Stop()
        End Sub
    End Class

    ' Runs frmPleaseWait's checks; gives the texts of the message boxes shown (each answered OK)
    ' and the frmUpdate opened (answered Cancel) as "new version|what's new".
    Private Shared Function Check(m As frmMain, showuptodate As Boolean, ByRef result As DialogResult) As List(Of String)
        Dim texts As New List(Of String)
        Dim w As New frmPleaseWait With {.fmain = m, .showuptodate = showuptodate}
        Answering(Sub() w.DoChecks(),
                  Function(f)
                      If TypeOf f Is frmUpdate Then
                          texts.Add(Find(Of Control)(f, "lblNewVersion").Text & "|" & Find(Of Control)(f, "txtWhatsNew").Text)
                          Return DialogResult.Cancel
                      End If
                      texts.Add(MessageText(f))
                      Return DialogResult.OK
                  End Function)
        result = w.DialogResult
        w.Dispose()
        Return texts
    End Function

    <Fact>
    Public Sub UpdateCheckComparesVersionsAndReportsServerErrors()
        Dim m = StartMain()
        Dim s As New LocalServer
        Dim r As DialogResult
        Try
            m.gPrefs.UpdateServer = s.Url
            ' The version the code compares with (under the test runner, the runner's own).
            Dim current = Global.Forms.My.MyProject.Application.Info.Version
            Dim newer As New Version(current.Major, current.Minor + 1, 0, 0)
            s.Put("version.txt", current.ToString())
            s.Put("whatsnew.txt", "Faster drawing")
            Assert.Equal("Faster drawing", m.readwebfile("whatsnew.txt"))
            Assert.Equal("ERROR", m.readwebfile("missing.txt"))

            ' The same version: up to date, said only when asked for.
            Dim texts = Check(m, True, r)
            Assert.Single(texts)
            Assert.Contains(Res.You_are_up_to_date___, texts(0))
            Assert.Equal(DialogResult.Cancel, r)
            Assert.Empty(Check(m, False, r))

            ' A newer version opens the update dialog with it and what's new; declined gives Cancel.
            s.Put("version.txt", newer.ToString())
            Assert.Equal({newer.ToString() & "|Faster drawing"}, Check(m, False, r))
            Assert.Equal(DialogResult.Cancel, r)

            ' No version file on the server, then no server.
            SyncLock s.Files
                s.Files.Remove("version.txt")
            End SyncLock
            texts = Check(m, True, r)
            Assert.Contains(Res.Error_Connecting_To_The_Update_Server__, texts.Single())
            s.Stop()
            Assert.Equal("ERROR", m.readwebfile("whatsnew.txt"))
            texts = Check(m, True, r)
            Assert.Contains(Res.No_Internet_connection_detected__, texts.Single())
            Assert.Equal(DialogResult.Cancel, r)
        Finally
            s.Stop()
            Close(m)
        End Try
    End Sub

    ' Set for the run of DownloadDecodesTheUpdateFile in a copy of the output folder.
    Private Const InCopy As String = "LACE8_TEST_IN_COPY"

    ' Clicks Download and answers each message box OK until count have shown or the dialog closes;
    ' gives their texts.
    Private Shared Function Download(u As frmUpdate, count As Integer) As List(Of String)
        Dim texts As New List(Of String)
        u.Show()
        Answering(Sub()
                      Find(Of Button)(u, "cmdDownload").PerformClick()
                      Dim until = Now.AddSeconds(20)
                      Do While texts.Count < count AndAlso u.DialogResult <> DialogResult.OK AndAlso Now < until
                          Pump()
                          System.Threading.Thread.Sleep(20)
                      Loop
                  End Sub,
                  Function(f)
                      texts.Add(MessageText(f))
                      Return DialogResult.OK
                  End Function)
        Return texts
    End Function

    <Fact>
    Public Sub DownloadDecodesTheUpdateFile()
        ' In the copy the updater is beside the runner, and the download is a program: the updater.
        Dim updater = If(Environment.GetEnvironmentVariable(InCopy) Is Nothing, Nothing, Path.Combine(Application.StartupPath, "Lace8Updater.exe"))
        Dim m = StartMain()
        Dim s As New LocalServer
        Dim u As New frmUpdate With {.fmain = m, .currentversion = "8.0.0.0", .newversion = "8.1.0.0", .whatsnew = ""}
        Try
            m.gPrefs.UpdateServer = s.Url
            ' A failed download, over a file left from before, installs nothing.
            Directory.CreateDirectory(Globals.AppSettingsFolder)
            File.WriteAllBytes(Globals.AppSettingsFolder & "lace8update.dat", {1, 2, 3})
            Using failed As New frmUpdate With {.fmain = m}
                Assert.Contains(Res.There_was_a_problem_downloading_the_update___, Download(failed, 1).Single())
            End Using
            Dim plain = If(updater Is Nothing, Enumerable.Range(0, 5000).Select(Function(i) CByte(i Mod 251)).ToArray(), File.ReadAllBytes(updater))
            SyncLock s.Files
                s.Files("lace8update.dat") = plain.Select(Function(b) b Xor CByte(&HFF)).ToArray()
            End SyncLock
            Dim texts = Download(u, 2)
            Assert.Equal(plain, File.ReadAllBytes(Globals.AppSettingsFolder & "lace8update.dat"))
            Assert.Contains(Res.Lace8_update_is_ready_to_install__, texts(0))
            If updater IsNot Nothing Then
                Assert.Equal(DialogResult.OK, u.DialogResult)
                Return
            End If
            ' The updater is not beside the test runner: its start fails and is reported.
            Assert.Contains(Res.There_was_a_problem_updating______, texts(1))
            Assert.NotEqual(DialogResult.OK, u.DialogResult)
        Finally
            s.Stop()
            u.Dispose()
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub InstallReplacesTheProgramsFileAndStartsItAgain()
        If Environment.GetEnvironmentVariable(InCopy) IsNot Nothing Then Return
        ' frmUpdate hands the updater the lace8.exe beside the running program, so the download
        ' test runs again in a copy of the output folder, by a copy of the test runner.
        Dim copy = NewSettingsFolder() & "app"
        Directory.CreateDirectory(copy)
        Dim program = GetType(frmMain).Assembly.Location
        Dim output = Path.GetDirectoryName(program)
        For Each f In Directory.GetFiles(Application.StartupPath).Concat(Directory.GetFiles(output))
            File.Copy(f, Path.Combine(copy, Path.GetFileName(f)), True)
        Next
        Dim psi As New ProcessStartInfo("sh", String.Format("-c ""mono {0}/xunit.console.exe {0}/Forms.Tests.dll -noappdomain -method {1}.DownloadDecodesTheUpdateFile 2>&1""", copy, GetType(UpdateTests).FullName)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables(InCopy) = "1"
        Dim said As String
        Using p = Process.Start(psi)
            said = p.StandardOutput.ReadToEnd() ' until the updater and the program it starts have ended
            p.WaitForExit()
        End Using
        Assert.Contains("Total: 1, Errors: 0, Failed: 0", said)
        ' The program's own file in the copy is now the download.
        Assert.Equal(File.ReadAllBytes(Path.Combine(copy, "Lace8Updater.exe")), File.ReadAllBytes(Path.Combine(copy, Path.GetFileName(program))))
        Assert.Contains("lace8.exe updated", said)
        ' The new lace8.exe, here the updater, was started: without arguments it says what it needs.
        Assert.Contains("Lace8Updater: needs", said)
    End Sub

    <Fact>
    Public Sub AboutRegistersANameAndRefusesAnEmptyOne()
        Dim folder = NewSettingsFolder()
        Dim a As New frmAbout
        Dim b As frmAbout = Nothing
        Try
            a.Show()
            Dim texts As New List(Of String)
            Answering(Sub() Find(Of Button)(a, "cmdOK").PerformClick(),
                      Function(f)
                          texts.Add(MessageText(f))
                          Return DialogResult.OK
                      End Function)
            Assert.Contains(Res.Registration_Error, texts.Single())
            Assert.False(File.Exists(folder & "user.xml"))

            Find(Of TextBox)(a, "txtRegUser").Text = "Ann Lacemaker"
            Find(Of Button)(a, "cmdOK").PerformClick()
            Assert.Equal(DialogResult.OK, a.DialogResult)
            Assert.Equal("Ann Lacemaker", clsLaceUser.LoadDefault().RegisteredUser)
            Assert.False(clsLaceUser.LoadDefault().Hide)

            ' The next About box shows the name.
            b = New frmAbout
            b.Show()
            Assert.Equal(Res.Registered_To & "Ann Lacemaker", Find(Of Control)(b, "lblRegisteredTo").Text)
        Finally
            a.Dispose()
            b?.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MainWindowShowsAboutAtStartUnlessHidden()
        NewSettingsFolder()
        Dim p = clsGlobalPrefs.LoadDefault()
        p.CheckUpdatesAutomatically = False
        p.SaveDefault()
        Dim m As New frmMain
        Dim m2 As frmMain = Nothing
        Try
            Dim seen As New List(Of Form)
            Answering(Sub()
                          m.Show()
                          Pump()
                      End Sub,
                      Function(f)
                          seen.Add(f)
                          Return DialogResult.Cancel
                      End Function)
            Assert.IsType(Of frmAbout)(seen.Single())
            Assert.Empty(Answering(Sub() m2 = StartMain()))
        Finally
            Close(m)
            If m2 IsNot Nothing Then Close(m2)
        End Try
    End Sub
End Class
