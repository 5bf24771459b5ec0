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

    ''' <summary>
    ''' Runs action, answering each modal window it opens (dialogs and message boxes) with what
    ''' answer gives for it (it may fill the window in first). Gives the captions of those windows.
    ''' </summary>
    Public Function Answering(action As Action, Optional answer As Func(Of Form, DialogResult) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim done As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal AndAlso f.Visible AndAlso done.Add(f) Then
                                       seen.Add(f.Text)
                                       f.DialogResult = If(answer Is Nothing, DialogResult.OK, answer(f))
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>A control of a form by name, wherever it sits.</summary>
    Public Function Find(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>A new item of the document with the next ID, as the program adds one.</summary>
    Public Function AddItem(doc As frmDocument, type As LaceItemType, startPt As Point, endPt As Point) As clsLaceItem
        Dim itm As New clsLaceItem(doc, doc.GUID, type, startPt, endPt)
        itm.Colour = Color.Black
        doc.Items.Add(itm)
        doc.GUID += 1
        Return itm
    End Function

    ''' <summary>
    ''' The text of a message box (Mono's message box window keeps it in msgbox_text), or the
    ''' caption of any other window.
    ''' </summary>
    Public Function MessageText(f As Form) As String
        Dim fld = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fld Is Nothing, f.Text, CStr(fld.GetValue(f)))
    End Function

    ''' <summary>Answers a file dialog (a Form under Mono) by typing path and pressing Open/Save.</summary>
    Public Function PickFile(f As Form, path As String) As DialogResult
        f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
        CType(f.AcceptButton, Button).PerformClick()
        Return f.DialogResult
    End Function

    ''' <summary>A left click on the canvas at p (canvas pixels), as the canvas passes it on.</summary>
    Public Sub ClickAt(doc As frmDocument, p As Point)
        doc.DocLeftMouseDown(doc.screen, New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
        doc.DocLeftMouseUp(doc.screen, New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
        Pump()
    End Sub

    ''' <summary>A left-button drag on the canvas from a to b, moving through a few points.</summary>
    Public Sub DragFromTo(doc As frmDocument, a As Point, b As Point)
        doc.DocLeftMouseDown(doc.screen, New MouseEventArgs(MouseButtons.Left, 1, a.X, a.Y, 0))
        For i As Integer = 1 To 4
            doc.DocMouseMove(doc.screen, New MouseEventArgs(MouseButtons.Left, 0, a.X + (b.X - a.X) * i \ 4, a.Y + (b.Y - a.Y) * i \ 4, 0))
        Next
        doc.DocLeftMouseUp(doc.screen, New MouseEventArgs(MouseButtons.Left, 1, b.X, b.Y, 0))
        Pump()
    End Sub

    Public Sub RightClickAt(doc As frmDocument, p As Point)
        doc.DocRightMouseDown(doc.screen, New MouseEventArgs(MouseButtons.Right, 1, p.X, p.Y, 0))
        doc.DocLeftMouseUp(doc.screen, New MouseEventArgs(MouseButtons.Right, 1, p.X, p.Y, 0))
        Pump()
    End Sub

    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Public Sub Close(m As frmMain)
        ' An edit menu left open makes Mono crash when the process ends.
        m.ctxEdit.Close()
        Pump()
        For Each f As Form In m.MdiChildren
            CType(f, frmDocument).DocumentChanged = False
        Next
        m.Dispose()
        ' Windows left to the finalizer must go while the display is still there: Mono's
        ' finalizers fail once it has closed, and the run then ends with an error.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Module
