''' <summary>
''' The main window's own jobs: designs, files, the binding of its items to the active design, the
''' status bar, the edit menu, the shared clipboard and the dialogs its buttons open.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Clicks a button of the open dialog f, answering the message boxes it opens with answer.
    ''' </summary>
    Private Shared Function ClickIn(f As Form, button As String, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        ' Every form that appears while the click runs is passed to the answer function. The open
        ' dialog f itself gets None, so only the message boxes its button raises are given answer.
        ' The returned captions are what the callers check.
        Return Answering(Sub() Find(Of Button)(f, button).PerformClick(),
                         Function(x) If(x Is f, DialogResult.None, answer))
    End Function

    ''' <summary>Clicks a button of dialog f that closes it, and gives its result.</summary>
    Private Shared Function Press(f As Form, button As String) As DialogResult
        Find(Of Button)(f, button).PerformClick()
        ' DialogResult is read right after the click, so this only gives a useful result for a
        ' button that sets it, such as OK.
        Return f.DialogResult
    End Function

    ''' <summary>
    ''' Each call makes a new folder under the temp path with a unique name. The "N" format writes
    ''' the GUID as 32 hex digits with no hyphens. Files written by one test never meet those of
    ''' another.
    ''' </summary>
    Private Shared Function TempFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "lacefiles-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>
    ''' The main window starts with one design, so two clicks of New give three. Each new design
    ''' gets a title no other design has. The last one made becomes active, and it is the last entry
    ''' of MdiChildren.
    ''' </summary>
    <Fact>
    Public Sub NewDesignsGetTheirOwnTitles()
        Dim m = StartMain()
        Try
            m.cmdNew.PerformClick()
            m.cmdNew.PerformClick()
            Assert.Equal(3, m.MdiChildren.Length)
            Assert.Equal(3, m.MdiChildren.Select(Function(f) f.Text).Distinct().Count())
            Assert.Same(m.MdiChildren(2), ActiveDoc(m))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub OpenLoadsTheChosenFileIntoANewDesign()
        Dim m = StartMain()
        Try
            Dim file = Path.Combine(TempFolder(), "one.lc8")
            ' A hand-written design with a single black dot at (360, 360). The loaded items can
            ' then be checked exactly below.
            IO.File.WriteAllText(file, "<clsLace8Design><Items><clsLaceItem><Type>LACEITEM_DOT</Type><StartPt><X>360</X><Y>360</Y></StartPt><Colour>Black</Colour></clsLaceItem></Items></clsLace8Design>")
            Answering(Sub() m.cmdOpen.PerformClick(), Function(f) PickFile(f, file))
            Dim doc = ActiveDoc(m)
            Assert.Equal(2, m.MdiChildren.Length)
            ' The title is the bare file name, while FileName keeps the full path. A design that
            ' has just been loaded counts as unchanged.
            Assert.Equal("one.lc8", doc.Text)
            Assert.Equal(file, doc.FileName)
            Dim dot = Assert.Single(doc.Items)
            Assert.Equal(LaceItemType.LACEITEM_DOT, dot.Type)
            Assert.Equal(New Point(360, 360), dot.StartPt)
            Assert.False(doc.DocumentChanged)
            ' The same file again gets a title of its own; a cancelled dialog opens nothing.
            Answering(Sub() m.cmdOpen.PerformClick(), Function(f) PickFile(f, file))
            Assert.Equal("one.lc8 (2)", ActiveDoc(m).Text)
            Answering(Sub() m.cmdOpen.PerformClick(), Function(f) DialogResult.Cancel)
            ' The cancelled open adds nothing, so there are still three designs: the first design
            ' plus the two loads.
            Assert.Equal(3, m.MdiChildren.Length)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SaveIsRefusedAndWritesNoFile()
        Dim m = StartMain()
        Try
            Dim file = Path.Combine(TempFolder(), "mine.lc8")
            ' Only the Save Design dialog is given the path; every other box that appears is
            ' answered OK. The captions show the order: the save dialog first, then the refusal
            ' message.
            Dim captions = Answering(Sub() m.cmdSave.PerformClick(), Function(f) If(f.Text = Res.Save_Design__, PickFile(f, file), DialogResult.OK))
            Assert.Equal({Res.Save_Design__, "Function Not Available"}, captions)
            Assert.False(IO.File.Exists(file))
            ' The design takes the chosen name all the same.
            Assert.Equal("mine.lc8", ActiveDoc(m).Text)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub CancelledSaveAsKeepsTheNameAndSavesNothing()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim title = doc.Text
            ' Save As on a design that was never saved opens only the save dialog. Cancelling it
            ' leaves the generated title and the empty FileName of a new design as they were.
            Dim captions = Answering(Sub() m.cmdSaveAs.PerformClick(), Function(f) DialogResult.Cancel)
            Assert.Equal({Res.Save_Design__}, captions)
            Assert.Equal(title, doc.Text)
            Assert.Equal("", doc.FileName)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingAChangedDesignAsksFirst()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Marking the design as changed is what makes closing it ask first. The question's
            ' caption is "Lace8".
            doc.DocumentChanged = True
            ' Cancel keeps the design open; so does Yes when the name is not given.
            Dim captions = Answering(Sub() m.cmdCloseDesign.PerformClick(), Function(f) DialogResult.Cancel)
            Assert.Equal({"Lace8"}, captions)
            Assert.False(doc.IsDisposed)
            ' Yes on the question leads to the save dialog. Cancelling that dialog stops the
            ' close, so the one design stays open.
            captions = Answering(Sub() m.cmdCloseDesign.PerformClick(), Function(f) If(f.Text = "Lace8", DialogResult.Yes, DialogResult.Cancel))
            Assert.Equal({"Lace8", Res.Save_Design__}, captions)
            Assert.Single(m.MdiChildren)
            ' No closes it unsaved; with the last design gone the items run nothing.
            Answering(Sub() m.cmdCloseDesign.PerformClick(), Function(f) DialogResult.No)
            ' Pump lets the window messages queued by the close be handled before the checks. Once
            ' no design is left, the main window's items are bound to no Command at all.
            Pump()
            Assert.Empty(m.MdiChildren)
            Assert.Null(m.cmdCopy.Command)
            Assert.Null(m.comboCurrentLayer.Command)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ExitAsksForEachChangedDesign()
        Dim m = StartMain()
        Try
            ' Both designs are marked as changed, so Exit has two questions to ask.
            ActiveDoc(m).DocumentChanged = True
            m.cmdNew.PerformClick()
            ActiveDoc(m).DocumentChanged = True
            ' Cancel stops the exit: the window stays shown with both designs. Contains only needs
            ' the question to have appeared.
            Dim captions = Answering(Sub() m.cmdExit.PerformClick(), Function(f) DialogResult.Cancel)
            Assert.Contains("Lace8", captions)
            Assert.False(m.IsDisposed)
            Assert.True(m.Visible)
            Assert.Equal(2, m.MdiChildren.Length)
            ' With No as the answer, one question appears for each changed design, and then the
            ' window is hidden.
            captions = Answering(Sub() m.cmdExit.PerformClick(), Function(f) DialogResult.No)
            Assert.Equal({"Lace8", "Lace8"}, captions)
            Assert.False(m.Visible)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ItemsFollowTheActiveDesign()
        Dim m = StartMain()
        Try
            Dim d1 = ActiveDoc(m)
            AddItem(d1, LaceItemType.LACEITEM_DOT, New Point(360, 360), New Point(360, 360))
            m.cmdNew.PerformClick()
            Dim d2 = ActiveDoc(m)
            AddItem(d2, LaceItemType.LACEITEM_DOT, New Point(360, 360), New Point(360, 360))
            ' Each design owns its own Command objects, and the main window's Copy item points at
            ' the active design's. Activating d1 and pumping messages binds it to d1's command
            ' instead.
            Assert.Same(d2.CommandCopy, m.cmdCopy.Command)
            d1.Activate()
            Pump()
            Assert.Same(d1.CommandCopy, m.cmdCopy.Command)
            ' Select All acts only on the active design, d1, so d2's dot stays unselected.
            m.cmdSelectAll.PerformClick()
            Assert.True(d1.Items(0).Selected)
            Assert.False(d2.Items(0).Selected)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub EveryDocumentCommandIsOnAnItem()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim items As New List(Of ToolStripItem)
            ' walk is declared first and assigned afterwards, so that the lambda can call itself
            ' for each child control.
            Dim walk As Action(Of Control) = Nothing
            walk = Sub(c)
                ' Only ToolStrip controls add items, and only each strip's top-level Items are
                ' read, not drop-down items. ctxEdit is walked on its own so that the context
                ' menu's items count too.
                If TypeOf c Is ToolStrip Then items.AddRange(CType(c, ToolStrip).Items.Cast(Of ToolStripItem))
                For Each child As Control In c.Controls
                    walk(child)
                Next
            End Sub
            walk(m)
            walk(m.ctxEdit)
            ' The Command property is read through reflection because only some item types have
            ' it. The ?. gives Nothing for the others, and OfType drops those along with any item
            ' not bound to a DevComponents Command.
            Dim bound = items.Select(Function(i) i.GetType().GetProperty("Command")?.GetValue(i)).OfType(Of DevComponents.DotNetBar.Command).ToList()
            ' Every Command field of frmDocument, public or not, must be bound to some item, with
            ' CommandStatus the only exception. A new Command field on the design form fails this
            ' test until an item is bound to it. The failure lists the unbound commands by name.
            Dim unbound = GetType(frmDocument).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic) _
                .Where(Function(fi) fi.FieldType Is GetType(DevComponents.DotNetBar.Command)) _
                .Select(Function(fi) CType(fi.GetValue(doc), DevComponents.DotNetBar.Command)) _
                .Where(Function(c) c IsNot doc.CommandStatus AndAlso Not bound.Contains(c)) _
                .Select(Function(c) c.Name)
            Assert.Empty(unbound)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub StatusBarFollowsTheSelectionAndTheMouse()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(360, 360), New Point(360, 360))
            m.cmdSelectAll.PerformClick()
            ' One selected dot shows the dot_item__ text formatted with 1, 0, 0, 0. Two selected
            ' items show the count between two text pieces, and none shows the zero-items text.
            Assert.Equal(String.Format(Res.dot_item__, 1, 0, 0, 0), m.lblStatusSelected.Text)
            AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(432, 360), New Point(432, 360))
            m.cmdSelectAll.PerformClick()
            Assert.Equal(Res.Selection_of___ & "2" & Res._objects_selected__, m.lblStatusSelected.Text)
            m.cmdDeselectAll.PerformClick()
            Assert.Equal(Res._0_items_selected__, m.lblStatusSelected.Text)
            ' DocMouseMove is called directly with the pointer at (50, 60) on the canvas. Only the
            ' "X: " prefix is checked, not the converted coordinate.
            doc.DocMouseMove(doc.screen, New MouseEventArgs(MouseButtons.None, 0, 50, 60, 0))
            Assert.StartsWith("X: ", m.lblStatusX.Text)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub RightClickOpensTheEditMenuForTheDesign()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(360, 360), New Point(360, 360))
            m.cmdSelectAll.PerformClick()
            ' A right click on the canvas opens the main window's ctxEdit. Its Delete item then
            ' removes the selected dot from the active design.
            RightClickAt(doc, New Point(200, 200))
            Assert.True(m.ctxEdit.Visible)
            m.pmDelete.PerformClick()
            Assert.Empty(doc.Items)
            ' The menu is closed and messages are pumped, so the open menu does not outlive the
            ' test.
            m.ctxEdit.Close()
            Pump()
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub CopyInOneDesignPastesInAnother()
        Dim m = StartMain()
        Try
            Dim d1 = ActiveDoc(m)
            AddItem(d1, LaceItemType.LACEITEM_DOT, New Point(360, 360), New Point(360, 360))
            m.cmdSelectAll.PerformClick()
            m.cmdCopy.PerformClick()
            m.cmdNew.PerformClick()
            Dim d2 = ActiveDoc(m)
            Assert.NotSame(d1, d2)
            ' Copy and paste go through state the main window keeps, so the new design d2 can
            ' paste what d1 copied. pastepossible is set and Paste is enabled there.
            Assert.True(m.pastepossible)
            Assert.True(m.cmdPaste.Enabled)
            ' Paste only starts placing; the item lands where the next click on the canvas falls.
            ' d1 keeps its dot, since Copy removes nothing.
            m.cmdPaste.PerformClick()
            ClickAt(d2, New Point(150, 150))
            Dim pasted = Assert.Single(d2.Items)
            Assert.Equal(LaceItemType.LACEITEM_DOT, pasted.Type)
            Assert.Single(d1.Items)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub PreferencesOKSetsThemAndSaveAsDefaultWritesPrefsXml()
        Dim m = StartMain()
        Try
            Dim folder = TempFolder()
            ' Save as default shows a message before the dialog closes.
            Dim fill = Function(f As Form, button As String) As DialogResult
                Find(Of Control)(f, "txtDefDir").Text = folder
                Find(Of NumericUpDown)(f, "txtDupXOff").Value = 9
                ClickIn(f, button)
                Return f.DialogResult
            End Function
            Answering(Sub() m.cmdPreferences.PerformClick(), Function(f) fill(f, "cmdOK"))
            ' OK applies the values to the open window at once: the preferences, the open dialog's
            ' start folder and the DupX slider. It writes nothing, so the saved default still
            ' differs from 9.
            Assert.Equal(9, m.gPrefs.DupXOff)
            Assert.Equal(folder, m.openFileDialog1.InitialDirectory)
            Assert.Equal(9, m.SliderDupX.Value)
            Assert.NotEqual(9, clsGlobalPrefs.LoadDefault().DupXOff)
            ' Save as default writes the values, so a fresh LoadDefault reads 9.
            Answering(Sub() m.cmdPreferences.PerformClick(), Function(f) fill(f, "cmdSaveAsDefault"))
            Assert.Equal(9, clsGlobalPrefs.LoadDefault().DupXOff)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub LayersDialogRenamesAndHidesALayer()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Answering(Sub() m.cmdLayers.PerformClick(), Function(f)
                ' The dialog's controls are numbered from 1, while layers are indexed from 0. So
                ' name1 names layer 0, and swv2 switches layer 1 off.
                Find(Of Control)(f, "name1").Text = "Border"
                Find(Of DevComponents.DotNetBar.Controls.SwitchButton)(f, "swv2").Value = False
                Return Press(f, "cmdOK")
            End Function)
            Assert.Equal("Border", doc.Layers.LayerName(0))
            Assert.False(doc.Layers.Active(1))
            ' The layer list and the status bar show the new name.
            Assert.EndsWith(": Border", CStr(m.comboCurrentLayer.Items(0)))
            Assert.EndsWith(": Border", m.lblStatusLayer.Text)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub GridTypeDialogChangesTheGrid()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Filled shapes are enabled before the change, so the check after it shows the ribbon
            ' being set again.
            Assert.True(m.cmdFilledShape.Enabled)
            Answering(Sub() m.cmdGridType.PerformClick(), Function(f)
                Find(Of CheckBox)(f, "chkPolar").Checked = True
                Return Press(f, "cmdOK")
            End Function)
            Assert.Equal(GridType.Polar, doc.Grid.Type)
            ' The filled shapes need a square grid, so the ribbon is set again.
            Assert.False(m.cmdFilledShape.Enabled)
            ' A custom angle beyond the list's 85 degrees is kept, and the dialog opens with it again.
            For Each angle In {"88", ""}
                ' The first pass chooses a user angle of 88. The second pass changes nothing and
                ' just presses OK, so the final 88 shows the dialog reopened with that angle and
                ' handed it back.
                Answering(Sub() m.cmdGridType.PerformClick(), Function(f)
                    If angle <> "" Then Find(Of CheckBox)(f, "chkUserAngle").Checked = True : Find(Of Control)(f, "txtUserAngle").Text = angle
                    Return Press(f, "cmdOK")
                End Function)
            Next
            Assert.Equal(GridType.User, doc.Grid.Type)
            Assert.Equal(88, doc.Grid.Angle)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub GuidelinesDialogDeletesTheChosenGuideline()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Two guidelines are added and list row 0 is deleted. The survivor is the one at Y
            ' 720, so row 0 held the guideline at (360, 0).
            doc.Guidelines.Add(New Guideline(New Point(360, 0)))
            doc.Guidelines.Add(New Guideline(New Point(-1, 720)))
            Dim asked As List(Of String) = Nothing
            Answering(Sub() m.cmdGuidelines.PerformClick(), Function(f)
                Find(Of ListView)(f, "lvGuidelines").Items(0).Selected = True
                ' ClickIn answers Yes to the delete question and returns the captions it saw. The
                ' guidelines dialog itself is then given OK.
                asked = ClickIn(f, "cmdDelete", DialogResult.Yes)
                Return DialogResult.OK
            End Function)
            Assert.Contains(Res.Delete_Guideline__, asked)
            Dim left = Assert.Single(doc.Guidelines)
            Assert.Equal(720, left.xypos.Y)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ColoursAndWidthsDialogSetsTheDesignsColoursAndWidths()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Answering(Sub() m.cmdColoursAndWidths.PerformClick(), Function(f)
                Find(Of DevComponents.DotNetBar.ColorPickerButton)(f, "colDot").SelectedColor = Color.Red
                Find(Of NumericUpDown)(f, "gimpWidth").Value = 7
                Return Press(f, "cmdOK")
            End Function)
            ' Colours are compared by ARGB value, because Color equality also compares whether a
            ' colour is a named one. Color.Red is named, while a stored colour need not be.
            Assert.Equal(Color.Red.ToArgb(), doc.Colours.Dot.ToArgb())
            Assert.Equal(7, doc.Draw.GimpWidth)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub TemplateOpensIntoANewDesign()
        Dim m = StartMain()
        Try
            Answering(Sub() m.cmdNewFromTemplate.PerformClick(), Function(f)
                ' The template is found by its text, "Polar Grid", not by its position. OK opens
                ' it into a second design, which becomes active.
                Find(Of ListView)(f, "ListViewTemplates").Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Polar Grid").Selected = True
                Return Press(f, "cmdOK")
            End Function)
            Assert.Equal(2, m.MdiChildren.Length)
            Assert.Equal(GridType.Polar, ActiveDoc(m).Grid.Type)
            ' Cancel drops the design it was opened into.
            Answering(Sub() m.cmdNewFromTemplate.PerformClick(), Function(f) DialogResult.Cancel)
            ' Pump lets the dropped design's close be handled before the designs are counted.
            Pump()
            Assert.Equal(2, m.MdiChildren.Length)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ResetToDefaultGoesBackToTheSavedSettings()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            doc.Grid.BoldFreq = 7
            ' No answer function is given here. Saving the preferences shows one box, titled
            ' "Lace8".
            Dim captions = Answering(Sub() m.cmdSavePreferences.PerformClick())
            Assert.Equal({"Lace8"}, captions)
            doc.Grid.BoldFreq = 3
            doc.Layers.LayerName(0) = "Border"
            ' Reset to default reloads what was saved: BoldFreq 7 comes back from the save. The
            ' layer name given after the save returns to the default, Res.Layer__ followed by "1".
            m.cmdResetToDefault.PerformClick()
            Assert.Equal(7, doc.Grid.BoldFreq)
            Assert.Equal(Res.Layer__ & "1", doc.Layers.LayerName(0))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ShapePickerSetsTheShapeAndTheTool()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Drop-down items are looked up by name. A plain shape kind selects TOOL_SHAPE and a
            ' filled kind selects TOOL_FILL; each also sets CurrentShape.
            m.ddShapeKind.DropDownItems("mnuShapeStar").PerformClick()
            Assert.Equal(ShapeType.SHAPE_STAR, doc.CurrentShape)
            Assert.Equal(ToolType.TOOL_SHAPE, doc.CurrentTool)
            m.ddFilledShapeKind.DropDownItems("mnuFilledShapeHexagon").PerformClick()
            Assert.Equal(ShapeType.SHAPE_HEXAGON, doc.CurrentShape)
            Assert.Equal(ToolType.TOOL_FILL, doc.CurrentTool)
        Finally
            Close(m)
        End Try
    End Sub

End Class
