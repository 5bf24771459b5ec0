''' <summary>
''' Starts the program's main window the way the program does, each test with its own settings folder.
''' </summary>
Module TestSupport
    Public Function NewSettingsFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "lacetest-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(d)
        Globals.AppSettingsFolder = d
        Return d
    End Function

    ''' <summary>
    ''' A shown main window with its first, empty design.
    ''' </summary>
    Public Function StartMain() As frmMain
        NewSettingsFolder()
        ' No About box and no update check at start.
        Dim u As New clsLaceUser With {.Hide = True}
        u.SaveDefault()
        Dim p = clsGlobalPrefs.LoadDefault()
        p.CheckUpdatesAutomatically = False
        p.SaveDefault()
        Dim m As New frmMain()
        m.Show()
        Pump()
        Return m
    End Function

    Public Function ActiveDoc(m As frmMain) As frmDocument
        Return CType(m.ActiveMdiChild, frmDocument)
    End Function

    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Public Sub Close(m As frmMain)
        For Each f As Form In m.MdiChildren
            CType(f, frmDocument).DocumentChanged = False
        Next
        m.Dispose()
    End Sub
End Module
