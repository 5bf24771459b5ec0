''' <summary>
''' The selection and editing jobs, transforms, conversions and the duplicate search, each run
''' through its main-window item, its keyboard shortcut or the canvas, with dialogs answered.
''' Coordinates are global units: one grid step is 36, one canvas pixel 6 (zoom 100 %).
''' </summary>
Public Class EditingTests
    ''' <summary>
    ''' Takes the two points as separate coordinates. The tests give a dot or tally the same point
    ''' twice, and a line its start then its end, so a pair such as 504 then 360 yields a line drawn
    ''' the other way.
    ''' </summary>
    Private Shared Function Add(doc As frmDocument, type As LaceItemType, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer) As clsLaceItem
        Return AddItem(doc, type, New Point(x1, y1), New Point(x2, y2))
    End Function

    ''' <summary>
    ''' Integer division turns global units into canvas pixels at 100 % zoom: 504 gives 84 and 360
    ''' gives 60. It truncates, so 362 lands on pixel 60 just like 360.
    ''' </summary>
    Private Shared Function Px(x As Integer, y As Integer) As Point
        Return New Point(x \ 6, y \ 6)
    End Function

    ' A key pressed and released on the document, as the canvas passes keys on (KeyPreview).
    Private Shared Sub Key(doc As frmDocument, k As Keys)
        ' The key handlers are protected members of Control, so they are looked up by reflection
        ' on that base type. Invoking the base MethodInfo still runs the most derived override, so
        ' the document's own key handling is reached. Up follows down so no key is left held
        ' between calls.
        Dim t = GetType(Control)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        t.GetMethod("OnKeyDown", flags).Invoke(doc, {New KeyEventArgs(k)})
        t.GetMethod("OnKeyUp", flags).Invoke(doc, {New KeyEventArgs(k)})
        Pump()
    End Sub

    ' Answers a dialog: fill sets its controls, then its OK button is pressed.
    Private Shared Function OK(fill As Action(Of Form)) As Func(Of Form, DialogResult)
        ' The returned handler runs fill before pressing cmdOK, so values set there are in place
        ' when the dialog's OK code reads them. With fill Nothing it presses OK on the dialog's
        ' defaults. It reports OK whatever the click did.
        Return Function(f)
                   If fill IsNot Nothing Then fill(f)
                   Find(Of Button)(f, "cmdOK").PerformClick()
                   Return DialogResult.OK
               End Function
    End Function

    Private Shared Function Selected(doc As frmDocument) As List(Of clsLaceItem)
        ' Keeps the order of doc.Items, which the Assert.Equal checks against arrays rely on.
        Return doc.Items.Where(Function(i) i.Selected).ToList()
    End Function

    <Fact>
    Public Sub SelectAllTakesOnlyItemsOnActiveUnlockedLayersAndDeselectAllClears()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim a = Add(doc, LaceItemType.LACEITEM_DOT, 360, 360, 360, 360)
            Dim locked = Add(doc, LaceItemType.LACEITEM_DOT, 432, 360, 432, 360)
            locked.Layer = 1
            doc.Layers.Locked(1) = True
            Dim hidden = Add(doc, LaceItemType.LACEITEM_DOT, 504, 360, 504, 360)
            hidden.Layer = 2
            doc.Layers.Active(2) = False
            ' Only a is on a layer that is both active and unlocked: layer 1 is locked and layer 2
            ' inactive. Select All must therefore pass over both other dots and make a the edit
            ' item.
            m.cmdSelectAll.PerformClick()
            Assert.Equal({a}, Selected(doc))
            Assert.Same(a, doc.EditItem)
            m.cmdDeselectAll.PerformClick()
            Assert.Empty(Selected(doc))
            Assert.Null(doc.EditItem)
            ' Ctrl+A sent to the document must reach the same command as the menu item.
            Key(doc, Keys.Control Or Keys.A)
            Assert.Equal({a}, Selected(doc))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SelectAllOnTheLayerAndOfTheToolsKind()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim dot0 = Add(doc, LaceItemType.LACEITEM_DOT, 360, 360, 360, 360)
            Add(doc, LaceItemType.LACEITEM_GIMP, 360, 432, 504, 432)
            Dim dot1 = Add(doc, LaceItemType.LACEITEM_DOT, 432, 360, 432, 360)
            dot1.Layer = 1
            doc.Layers.CurrentLayer = 1
            ' With layer 1 current, only dot1 sits on it, so dot0 and the gimp on layer 0 are left
            ' out.
            m.cmdSelectAllLayer.PerformClick()
            Assert.Equal({dot1}, Selected(doc))
            m.cmdToolDot.PerformClick()
            ' After the dot tool is chosen, the kind command picks every dot across layers 0 and 1
            ' but not the gimp.
            m.cmdSelectAllType.PerformClick()
            Assert.Equal({dot0, dot1}, Selected(doc))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub DeleteIsUndoneAndRedoneAsOneStep()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim a = Add(doc, LaceItemType.LACEITEM_DOT, 360, 360, 360, 360)
            Dim b = Add(doc, LaceItemType.LACEITEM_GIMP, 360, 432, 504, 432)
            Dim c = Add(doc, LaceItemType.LACEITEM_DOT, 432, 360, 432, 360)
            a.Selected = True
            b.Selected = True
            ' a and b go in one delete, so one undo must restore both and one redo must remove
            ' both.
            m.cmdDelete.PerformClick()
            Assert.Equal({c}, doc.Items)
            m.cmdUndo.PerformClick()
            ' Restored items are matched by ID, not by reference, and sorted. The check therefore
            ' holds whatever order or objects undo puts back. The gimp's end point shows its
            ' geometry came back too.
            Assert.Equal({a.ID, b.ID, c.ID}, doc.Items.Select(Function(i) i.ID).OrderBy(Function(i) i))
            Assert.Equal(New Point(504, 432), doc.Items.Single(Function(i) i.ID = b.ID).EndPt)
            m.cmdRedo.PerformClick()
            Assert.Equal({c}, doc.Items)
            ' With the single step redone, nothing is left to redo.
            Assert.False(m.cmdRedo.Enabled)
            ' The Del key deletes the selection, and Ctrl+Z brings it back.
            c.Selected = True
            Key(doc, Keys.Delete)
            Assert.Empty(doc.Items)
            Key(doc, Keys.Control Or Keys.Z)
            Assert.Equal({c.ID}, doc.Items.Select(Function(i) i.ID))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub CutThenPasteWhereTheCanvasIsClickedUntilARightClick()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim a = Add(doc, LaceItemType.LACEITEM_DOT, 360, 360, 360, 360)
            Dim b = Add(doc, LaceItemType.LACEITEM_GIMP, 432, 432, 576, 432)
            Dim c = Add(doc, LaceItemType.LACEITEM_DOT, 720, 720, 720, 720)
            a.Selected = True
            b.Selected = True
            ' Cut removes a and b and fills the paste buffer, which enables Paste.
            m.cmdCut.PerformClick()
            Assert.Equal({c}, doc.Items)
            Assert.True(m.cmdPaste.Enabled)
            m.cmdPaste.PerformClick()
            Assert.True(doc.Pasting)
            ' The copies keep their places relative to each other, and the pointer sits at the
            ' grid point just above and left of them.
            doc.DocMouseMove(doc.screen, New MouseEventArgs(MouseButtons.None, 0, 180, 120, 0))
            ' Canvas pixel (180, 120) is global (1080, 720), where the pointer was just moved. The
            ' click drops the buffered items there.
            ClickAt(doc, Px(1080, 720))
            Dim pasted = doc.Items.Where(Function(i) i IsNot c).ToList()
            Assert.Equal(2, pasted.Count)
            Dim dot = pasted.Single(Function(i) i.Type = LaceItemType.LACEITEM_DOT)
            Dim gimp = pasted.Single(Function(i) i.Type = LaceItemType.LACEITEM_GIMP)
            ' The originals were the dot at (360, 360) and the gimp from (432, 432) to (576, 432).
            ' The pasted gimp must therefore start 72, 72 and end 216, 72 from the pasted dot.
            Assert.Equal(New Point(dot.StartPt.X + 72, dot.StartPt.Y + 72), gimp.StartPt)
            Assert.Equal(New Point(dot.StartPt.X + 216, dot.StartPt.Y + 72), gimp.EndPt)
            ' The dot may land anywhere from the clicked x to one grid step (36) right of it.
            Assert.InRange(dot.StartPt.X, 1080, 1116)
            ClickAt(doc, Px(1080, 720))
            ' Paste mode persists, so a second click adds another pair: c plus two pairs makes
            ' five, each with its own ID.
            Assert.Equal(5, doc.Items.Count)
            Assert.Equal(5, doc.Items.Select(Function(i) i.ID).Distinct().Count())
            RightClickAt(doc, Px(1080, 720))
            Assert.False(doc.Pasting)
            ' Copy leaves the originals where they are.
            c.Selected = True
            ' With only c selected the buffer ends up holding c alone, so Copy replaces what Cut
            ' left rather than adding to it.
            m.cmdCopy.PerformClick()
            Assert.Equal(5, doc.Items.Count)
            Assert.Single(m.PasteItems)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub DuplicateOffsetsTheCopiesByTheDuplicateGridSteps()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim a = Add(doc, LaceItemType.LACEITEM_GIMP, 360, 360, 504, 360)
            a.Selected = True
            ' Offsets are in grid steps: 2 and 1 become 72 and 36 units. That takes (360, 360) to
            ' (504, 360) over to (432, 396) to (576, 396).
            m.gPrefs.DupXOff = 2
            m.gPrefs.DupYOff = 1
            m.cmdDuplicate.PerformClick()
            Assert.Equal(2, doc.Items.Count)
            Dim copy = doc.Items(1)
            Assert.Equal(New Point(432, 396), copy.StartPt)
            Assert.Equal(New Point(576, 396), copy.EndPt)
            ' Only the copy stays selected, which is what lets the next duplicate start from it.
            Assert.Equal({copy}, Selected(doc))
            ' Ctrl+D steps on from the newest copy.
            Key(doc, Keys.Control Or Keys.D)
            ' From the copy at (432, 396) the same 72, 36 step gives (504, 432).
            Assert.Equal(New Point(504, 432), doc.Items(2).StartPt)
            m.cmdUndo.PerformClick()
            ' Each duplicate is its own undo step, so two undos leave only a.
            m.cmdUndo.PerformClick()
            Assert.Equal({a}, doc.Items)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SizeSliderSetsTallySizeAndLineWidthAndColourPickerRecolours()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim tally = Add(doc, LaceItemType.LACEITEM_TALLY, 360, 360, 360, 360)
            Dim gimp = Add(doc, LaceItemType.LACEITEM_GIMP, 360, 432, 504, 432)
            Dim other = Add(doc, LaceItemType.LACEITEM_GIMP, 360, 504, 504, 504)
            m.cmdSelectAll.PerformClick()
            ' The tally and the first gimp stay selected; other must not change.
            other.Selected = False
            Dim oldSize = tally.Size
            Dim oldWidth = other.Width
            ' Setting the slider value applies at once: a tally takes it as its Size, a line as
            ' its Width.
            m.sliderPopupChangeSize.Value = 7
            Assert.Equal(7, CInt(tally.Size))
            Assert.Equal(7, gimp.Width)
            Assert.Equal(oldWidth, other.Width)
            m.cmdUndo.PerformClick()
            Assert.Equal(oldSize, doc.Items.Single(Function(i) i.ID = tally.ID).Size)
            ' Redone after a later change to the gimp alone, each change is still undone on its own.
            m.cmdRedo.PerformClick()
            ' Now only the gimp is selected, so the change to 9 makes a second record.
            doc.Items.ForEach(Sub(i) i.Selected = i.ID = gimp.ID)
            m.sliderPopupChangeSize.Value = 9
            ' Two undos go back before both changes and two redos forward to 9. One more undo then
            ' lands on the state where both were 7.
            m.cmdUndo.PerformClick() : m.cmdUndo.PerformClick()
            m.cmdRedo.PerformClick() : m.cmdRedo.PerformClick()
            m.cmdUndo.PerformClick()
            Assert.Equal(7, doc.Items.Single(Function(i) i.ID = gimp.ID).Width)
            Assert.Equal(7, CInt(doc.Items.Single(Function(i) i.ID = tally.ID).Size))

            doc.Items.ForEach(Sub(i) i.Selected = i.ID = gimp.ID)
            ' The colour is set on the picker before its click, and Answering takes any dialog the
            ' click opens.
            m.cmdPopupChangeColour.SelectedColor = Color.Red
            Answering(Sub() m.cmdPopupChangeColour.PerformClick())
            Dim g = doc.Items.Single(Function(i) i.ID = gimp.ID)
            Assert.Equal(Color.Red.ToArgb(), g.Colour.ToArgb())
            Assert.Equal(Color.Black.ToArgb(), other.Colour.ToArgb())
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SetAngleTurnsTheSelectedTalliesAndCancelLeavesThem()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim a = Add(doc, LaceItemType.LACEITEM_TALLY, 360, 360, 360, 360)
            Dim b = Add(doc, LaceItemType.LACEITEM_TALLY, 432, 360, 432, 360)
            m.cmdSelectAll.PerformClick()
            ' dblAngle is set to 60 before OK, and the angle goes to every selected tally.
            Answering(Sub() m.cmdSetAngle.PerformClick(), OK(Sub(f) Find(Of DevComponents.Editors.DoubleInput)(f, "dblAngle").Value = 60))
            Assert.Equal(60, a.Angle)
            Assert.Equal(60, b.Angle)
            ' Cancel is returned without touching the dialog, and the angles must stay at 60.
            Answering(Sub() m.cmdSetAngle.PerformClick(), Function(f) DialogResult.Cancel)
            Assert.Equal(60, a.Angle)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub AGroupIsPickedWholeByAClickUntilUngrouped()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim a = Add(doc, LaceItemType.LACEITEM_DOT, 360, 360, 360, 360)
            Dim b = Add(doc, LaceItemType.LACEITEM_DOT, 504, 360, 504, 360)
            Dim c = Add(doc, LaceItemType.LACEITEM_DOT, 648, 360, 648, 360)
            a.Selected = True
            b.Selected = True
            ' Grouping gives both selected dots one non-empty GroupID and leaves c's empty.
            m.cmdGroup.PerformClick()
            Assert.NotEqual("", a.GroupID)
            Assert.Equal(a.GroupID, b.GroupID)
            Assert.Equal("", c.GroupID)
            m.cmdDeselectAll.PerformClick()
            ' A click on b selects a as well while they share a GroupID.
            ClickAt(doc, Px(504, 360))
            Assert.Equal({a, b}, Selected(doc))
            m.cmdUngroup.PerformClick()
            Assert.Equal("", a.GroupID)
            m.cmdDeselectAll.PerformClick()
            ' With the GroupID cleared, the same click takes only b.
            ClickAt(doc, Px(504, 360))
            Assert.Equal({b}, Selected(doc))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub TwistsArePlacedAndRemovedByClicksOnTheThread()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim gimp = Add(doc, LaceItemType.LACEITEM_GIMP, 360, 360, 1080, 360)
            m.cmdSelectAll.PerformClick()
            m.cmd2Twists.PerformClick()
            ' The gimp runs 720 units from x 360 to 1080, so x 720 is half way along and is
            ' recorded as position 50.
            ClickAt(doc, Px(720, 360))
            Assert.Equal(1, gimp.Twists.Count)
            Assert.Equal(50, CInt(gimp.Twists(0).position))
            m.cmd3Twists.PerformClick()
            ' (900, 366) is one canvas pixel below the line and still hits it, adding a second
            ' twist.
            ClickAt(doc, Px(900, 366))
            Assert.Equal(2, gimp.Twists.Count)
            m.cmdDelTwists.PerformClick()
            ' In delete mode, a click at the first twist's position removes it.
            ClickAt(doc, Px(720, 360))
            Assert.Equal(1, gimp.Twists.Count)
            ' A right click ends twist mode, leaving DrawingTwists at 0.
            RightClickAt(doc, Px(720, 360))
            Assert.Equal(0, doc.DrawingTwists)
            m.cmdDeleteAllTwists.PerformClick()
            Assert.Empty(gimp.Twists)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub DraggingTheSelectionMovesItAndDraggingAnEndReshapes()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim dot = Add(doc, LaceItemType.LACEITEM_DOT, 360, 360, 360, 360)
            Dim gimp = Add(doc, LaceItemType.LACEITEM_GIMP, 432, 432, 576, 432)
            m.cmdSelectAll.PerformClick()
            ' Dragging from the dot moves the whole selection by (72, 36). The gimp's ends go from
            ' (432, 432) and (576, 432) to (504, 468) and (648, 468).
            DragFromTo(doc, Px(360, 360), Px(432, 396))
            Assert.Equal(New Point(432, 396), dot.StartPt)
            Assert.Equal(New Point(504, 468), gimp.StartPt)
            Assert.Equal(New Point(648, 468), gimp.EndPt)
            m.cmdUndo.PerformClick()
            Assert.Equal(New Point(360, 360), doc.Items.Single(Function(i) i.ID = dot.ID).StartPt)
            ' One item picked and dragged by its end point: only that end moves.
            m.cmdDeselectAll.PerformClick()
            ' Fetched again by ID because undo may have put back another object.
            gimp = doc.Items.Single(Function(i) i.ID = gimp.ID)
            ' A click on the gimp's end point selects it alone, so the drag that starts there
            ' moves only that end.
            ClickAt(doc, Px(576, 432))
            DragFromTo(doc, Px(576, 432), Px(576, 576))
            Assert.Equal(New Point(432, 432), gimp.StartPt)
            Assert.Equal(New Point(576, 576), gimp.EndPt)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub FlipMirrorsBesideTheSelectionOrInItsPlace()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim gimp = Add(doc, LaceItemType.LACEITEM_GIMP, 360, 360, 504, 432)
            m.cmdSelectAll.PerformClick()
            ' Upside down, below the original, which is kept.
            Answering(Sub() m.cmdFlip.PerformClick(), OK(Sub(f)
                                                             ' y is reflected about the selection's bottom at
                                                             ' 432, so 360 becomes 504 and 432 stays, while x is
                                                             ' unchanged.
                                                             Find(Of CheckBox)(f, "chkLeaveOriginal").Checked = True
                                                             Find(Of CheckBox)(f, "rbBelowRight").Checked = True
                                                         End Sub))
            Assert.Equal(2, doc.Items.Count)
            Assert.Equal(New Point(504, 432), gimp.EndPt)
            ' Only the copy is selected afterwards, and the next flip acts on it.
            Dim copy = Selected(doc).Single()
            Assert.Equal(New Point(360, 504), copy.StartPt)
            Assert.Equal(New Point(504, 432), copy.EndPt)
            ' Left to right in its place, replacing it; one undo brings it back.
            Answering(Sub() m.cmdFlip.PerformClick(), OK(Sub(f) Find(Of DevComponents.DotNetBar.Controls.SwitchButton)(f, "swDirection").Value = True))
            ' The copy is turned about its centre x 432, so 360 and 504 swap. The count stays 2
            ' because the copy is replaced.
            Assert.Equal(2, doc.Items.Count)
            Dim flipped = Selected(doc).Single()
            Assert.Equal(New Point(504, 504), flipped.StartPt)
            Assert.Equal(New Point(360, 432), flipped.EndPt)
            m.cmdUndo.PerformClick()
            ' One undo puts the copy back at (360, 504), found by ID.
            Assert.Equal(New Point(360, 504), doc.Items.Single(Function(i) i.ID = copy.ID).StartPt)
            Assert.Equal(2, doc.Items.Count)
            ' Mirrored above, a line this near the top would leave the grid: it stays as it was.
            Dim high = Add(doc, LaceItemType.LACEITEM_GIMP, 0, 36, 144, 108)
            ' Only the new line is selected. Reflected about its top at y 36, its end at 108 would
            ' go to -36.
            doc.Items.ForEach(Sub(i) i.Selected = i Is high)
            Answering(Sub() m.cmdFlip.PerformClick(), OK(Sub(f) Find(Of CheckBox)(f, "rbAboveLeft").Checked = True))
            ' Three items, the new line among them: the refused flip neither adds nor removes
            ' anything.
            Assert.Equal(3, doc.Items.Count)
            Assert.Contains(high, doc.Items)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub RotateTurnsAboutTheSelectionCentreUnlessACopyWouldLeaveTheGrid()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Add(doc, LaceItemType.LACEITEM_GIMP, 360, 360, 504, 360)
            m.cmdSelectAll.PerformClick()
            ' The dialog's defaults turn the line a quarter turn about its centre (432, 360), in
            ' place. The start offset (-72, 0) becomes (0, -72), giving (432, 288).
            Answering(Sub() m.cmdRotate.PerformClick(), OK(Nothing))
            Dim turned = doc.Items.Single()
            Assert.Equal(New Point(432, 288), turned.StartPt)
            Assert.Equal(New Point(432, 432), turned.EndPt)
            ' Turned through 90 degrees a line this near the top would end above it: nothing changes.
            turned.StartPt = New Point(0, 36)
            ' The centre is (180, 36). Turned, the ends would lie 180 above and below it, at y
            ' -144 and 216.
            turned.EndPt = New Point(360, 36)
            turned.Selected = True
            ' frmRotate gets OK, and any other form, such as the message, gets OK too; seen
            ' collects what was shown.
            Dim seen = Answering(Sub() m.cmdRotate.PerformClick(), Function(f) If(TypeOf f Is frmRotate, OK(Nothing)(f), DialogResult.OK))
            Assert.Contains(Res.Rotate__, seen)
            Assert.Equal({turned}, doc.Items)
            Assert.Equal(New Point(0, 36), turned.StartPt)
            ' Nor is anything left marked or recorded: an undo takes back the first rotation.
            Assert.False(turned.DeleteIt)
            ' The refused turn made no record, so this undo reverts the first rotation.
            m.cmdUndo.PerformClick()
            Assert.Equal(New Point(360, 360), doc.Items.Single().StartPt)
            ' A quarter turn puts each end on its point, not a unit short of it.
            Dim wide = Add(doc, LaceItemType.LACEITEM_GIMP, 288, 288, 576, 432)
            doc.Items.ForEach(Sub(i) i.Selected = i Is wide)
            ' With centre (432, 360), start offset (-144, -72) turns to (72, -144), giving (504,
            ' 216). End offset (144, 72) turns to (-72, 144), giving (360, 504).
            Answering(Sub() m.cmdRotate.PerformClick(), OK(Nothing))
            Assert.Equal(New Point(504, 216), Selected(doc).Single().StartPt)
            Assert.Equal(New Point(360, 504), Selected(doc).Single().EndPt)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub RotateRoundPointTurnsCopiesAboutEachClickUntilARightClick()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim dot = Add(doc, LaceItemType.LACEITEM_DOT, 432, 360, 432, 360)
            m.cmdSelectAll.PerformClick()
            Answering(Sub() m.cmdRotateRoundPoint.PerformClick(), OK(Sub(f) Find(Of CheckBox)(f, "chkLeaveOriginal").Checked = True))
            ' With pivot (360, 360), the dot's offset (72, 0) turns to (0, 72), so the copy lands
            ' at (360, 432) and the dot stays.
            ClickAt(doc, Px(360, 360))
            Assert.Equal(2, doc.Items.Count)
            Assert.Equal(New Point(432, 360), dot.StartPt)
            Assert.Equal(New Point(360, 432), doc.Items(1).StartPt)
            RightClickAt(doc, Px(360, 360))
            Assert.False(doc.turning)
            ' The copy, turned off the grid about (72, 72), stays unmarked, with no undo record.
            Answering(Sub() m.cmdRotateRoundPoint.PerformClick(), OK(Sub(f) Find(Of CheckBox)(f, "chkLeaveOriginal").Checked = False))
            ' The undo count is read first so the refused turn can be shown to add no record.
            Dim undos = doc.UndoItems.Count
            ' About (72, 72), the copy at (360, 432) has offset (288, 360), which turns to (-360,
            ' 288). That gives x -288, off the grid, so the message is shown instead.
            Assert.Contains(Res.Rotate__, Answering(Sub() ClickAt(doc, Px(72, 72))))
            Assert.False(doc.Items(1).DeleteIt)
            Assert.Equal(undos, doc.UndoItems.Count)
        Finally
            Close(m)
        End Try
    End Sub

    Private Shared Function Dots(doc As frmDocument) As List(Of Point)
        ' Start points of the dots only, in the order of doc.Items.
        Return doc.Items.Where(Function(i) i.Type = LaceItemType.LACEITEM_DOT).Select(Function(i) i.StartPt).ToList()
    End Function

    <Fact>
    Public Sub ToDotsSpreadsTheChosenNumberAlongTheLineAndToDotDashAddsDashes()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim gimp = Add(doc, LaceItemType.LACEITEM_GIMP, 360, 360, 684, 360)
            m.cmdSelectAll.PerformClick()
            ' The line is 324 long. Four dots split it into three gaps of 108, at x 360, 468, 576
            ' and 684, and the line itself is removed.
            Answering(Sub() m.cmdToDots.PerformClick(), OK(Sub(f) Find(Of Control)(f, "txtNumDots").Text = "4"))
            Assert.Equal({New Point(360, 360), New Point(468, 360), New Point(576, 360), New Point(684, 360)}, Dots(doc))
            Assert.DoesNotContain(gimp, doc.Items)
            m.cmdUndo.PerformClick()
            Assert.Equal({gimp.ID}, doc.Items.Select(Function(i) i.ID))
            gimp = doc.Items(0)
            Answering(Sub() m.cmdToDotDash.PerformClick(), OK(Sub(f)
                                                                  Find(Of Control)(f, "txtNumDots").Text = "4"
                                                                  Find(Of CheckBox)(f, "chkLeaveOriginal").Checked = True
                                                              End Sub))
            Assert.Contains(gimp, doc.Items)
            Assert.Equal(4, Dots(doc).Count)
            Dim dashes = doc.Items.Where(Function(i) i.Type = LaceItemType.LACEITEM_GIMP AndAlso i IsNot gimp).ToList()
            ' Four dots leave three gaps, one dash each, and the line is kept because
            ' leave-original was ticked.
            Assert.Equal(3, dashes.Count)
            ' The middle 60 % of the gap from 360 to 468, rounded.
            Assert.Equal(New Point(382, 360), dashes(0).StartPt)
            Assert.Equal(New Point(446, 360), dashes(0).EndPt)
            ' A circle gets the chosen number of dots, none on top of another.
            m.cmdSelectAll.PerformClick()
            ' Everything is cleared first so Dots sees only what the shape produces.
            m.cmdDelete.PerformClick()
            Add(doc, LaceItemType.LACEITEM_SHAPE, 360, 432, 504, 576)
            m.cmdSelectAll.PerformClick()
            Answering(Sub() m.cmdToDots.PerformClick(), OK(Sub(f) Find(Of Control)(f, "txtNumDots").Text = "4"))
            ' The box (360, 432) to (504, 576) has centre (432, 504) and radius 72. The dots fall
            ' at top, left, bottom and right, with no fifth repeating the first.
            Assert.Equal({New Point(432, 432), New Point(360, 504), New Point(432, 576), New Point(504, 504)}, Dots(doc))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ToTrailKeepsTheLineAndToFootsideReplacesIt()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim gimp = Add(doc, LaceItemType.LACEITEM_GIMP, 360, 360, 684, 360)
            m.cmdSelectAll.PerformClick()
            ' Four dots, alternately one step of 6 units above and below the line.
            Answering(Sub() m.cmdToTrail.PerformClick(), OK(Sub(f)
                                                                ' Dots alternate between y 354 and 366 at the same
                                                                ' 108 spacing.
                                                                Find(Of Control)(f, "txtNumDots").Text = "4"
                                                                Find(Of Control)(f, "txtDistanceFromLine").Text = "1"
                                                            End Sub))
            Assert.Contains(gimp, doc.Items)
            Assert.Equal({New Point(360, 354), New Point(468, 366), New Point(576, 354), New Point(684, 366)}, Dots(doc))
            m.cmdUndo.PerformClick()
            ' The footside: a dot each grid step, a grid step either side, and no line.
            m.cmdToFootside.PerformClick()
            Assert.DoesNotContain(gimp, doc.Items)
            Dim feet = Dots(doc)
            ' 324 units is nine grid steps, so ten dots at x 360, 396 and so on. The first is 36
            ' above the line and the next 36 below.
            Assert.Equal(10, feet.Count)
            Assert.Equal(New Point(360, 324), feet(0))
            Assert.Equal(New Point(396, 396), feet(1))
            ' On a diagonal one grid step long the feet stand a step either side of its two ends.
            m.cmdUndo.PerformClick()
            gimp = doc.Items.Single()
            gimp.EndPt = New Point(396, 396)
            m.cmdSelectAll.PerformClick()
            m.cmdToFootside.PerformClick()
            ' A step of 36 at right angles to the diagonal is about 25.46 on each axis. The ends
            ' plus and minus that give (385.46, 334.54) and (370.54, 421.46), with the fractions
            ' dropped.
            Assert.Equal({New Point(385, 334), New Point(370, 421)}, Dots(doc))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SelectDuplicatesPicksAllButTheFirstOfEachMatchWithinTheTolerance()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Of three identical dots the first is left unselected; b and c are picked.
            Add(doc, LaceItemType.LACEITEM_DOT, 360, 360, 360, 360)
            Dim b = Add(doc, LaceItemType.LACEITEM_DOT, 360, 360, 360, 360)
            Dim c = Add(doc, LaceItemType.LACEITEM_DOT, 360, 360, 360, 360)
            ' Two units off: outside the default tolerance but within a distance of 2.
            Dim near = Add(doc, LaceItemType.LACEITEM_DOT, 362, 360, 362, 360)
            ' A tally at the same point is not matched with the dots.
            Add(doc, LaceItemType.LACEITEM_TALLY, 360, 360, 360, 360)
            Add(doc, LaceItemType.LACEITEM_GIMP, 360, 432, 504, 432)
            ' The same line drawn the other way round counts as a duplicate of the first gimp.
            Dim g2 = Add(doc, LaceItemType.LACEITEM_GIMP, 504, 432, 360, 432)
            Dim seen = Answering(Sub() m.cmdSelectDuplicates.PerformClick())
            Assert.Equal({b, c, g2}, Selected(doc))
            Assert.Equal(2, seen.Count)
            ' frmShowDuplicates gets txtDistance 2 before OK, and every other form a plain OK.
            Answering(Sub() m.cmdSelectDuplicates.PerformClick(), Function(f) If(TypeOf f Is frmShowDuplicates, OK(Sub(d) Find(Of Control)(d, "txtDistance").Text = "2")(f), DialogResult.OK))
            Assert.Equal({b, c, near, g2}, Selected(doc))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ADoubleClickedCurveNodeGoesButFourAreKept()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim curve = Add(doc, LaceItemType.LACEITEM_SUPERCURVE, 360, 360, 360, 360)
            ' Five nodes 72 apart from x 360 to 648, with y alternating between 360 and 396.
            For i = 0 To 4
                curve.Elements.Add(New ilsPoint(New Point(360 + 72 * i, 360 + 36 * (i Mod 2))))
            Next
            ClickAt(doc, Px(504, 360))
            m.chkShowCurveNodes.PerformClick()
            Assert.True(curve.ShowNodes)
            ' The canvas sends a second press, the double click and the release.
            Dim p = Px(504, 360)
            ' The lambda captures the variable p, not its value, so reassigning p below aims the
            ' next double click elsewhere.
            Dim twice = Function() Answering(Sub()
                                                 doc.DocLeftMouseDown(doc.screen, New MouseEventArgs(MouseButtons.Left, 2, p.X, p.Y, 0))
                                                 doc.DocLeftMouseDoubleClick(doc.screen, New MouseEventArgs(MouseButtons.Left, 2, p.X, p.Y, 0))
                                                 doc.DocLeftMouseUp(doc.screen, New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
                                             End Sub)
            ' With five nodes, the one at 504 goes without any message, leaving x 360, 432, 576
            ' and 648.
            Assert.Empty(twice())
            Assert.Equal({360, 432, 576, 648}, curve.Elements.Select(Function(e) e.Point.X))
            p = Px(576, 396)
            ' With only four nodes left, the double click at (576, 396) brings up the message and
            ' all four stay.
            Assert.Equal({Res.Delete_curve_node__}, twice())
            Assert.Equal(4, curve.Elements.Count)
        Finally
            Close(m)
        End Try
    End Sub
End Class
