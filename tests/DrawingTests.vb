''' <summary>
''' The drawing and mouse jobs on the canvas: a tool chosen through the main window's items, then
''' clicks and drags on the canvas as it passes them on. At 100% zoom one canvas pixel is 6
''' document units and the square grid's step is 6 pixels (36 units).
''' </summary>
Public Class DrawingTests

    ''' <summary>
    ''' Sends a pointer move in canvas pixels straight to the document's handler, with zero clicks
    ''' and zero wheel delta. With the default of no button it is a plain hover, as the trail tests
    ''' do before each click; with MouseButtons.Left it is one step of a drag.
    ''' </summary>
    Private Shared Sub MoveTo(doc As frmDocument, p As Point, Optional button As MouseButtons = MouseButtons.None)
        doc.DocMouseMove(doc.screen, New MouseEventArgs(button, 0, p.X, p.Y, 0))
    End Sub

    ''' <summary>A press at the first point, a drag through the others, a release at the last.</summary>
    Private Shared Sub Stroke(doc As frmDocument, ParamArray pts As Point())
        ' The press carries a click count of 1, as the release does. pts must hold at least one
        ' point, or pts(0) throws.
        doc.DocLeftMouseDown(doc.screen, New MouseEventArgs(MouseButtons.Left, 1, pts(0).X, pts(0).Y, 0))
        ' Skip(1) drops the press point, so a stroke of one point presses and releases in place
        ' with no move between them.
        For Each p As Point In pts.Skip(1)
            MoveTo(doc, p, MouseButtons.Left)
        Next
        ' The release happens at the last point given, which for a closed lasso or fill path is
        ' the same as the first.
        Dim e As Point = pts(pts.Length - 1)
        doc.DocLeftMouseUp(doc.screen, New MouseEventArgs(MouseButtons.Left, 1, e.X, e.Y, 0))
        ' Pump is called once, after the release, and not between the drag steps.
        Pump()
    End Sub

    Private Shared Function OfType(doc As frmDocument, t As LaceItemType) As List(Of clsLaceItem)
        ' Returns a new list in the order of doc.Items, so a result already taken does not change
        ' when items are added or undone later.
        Return doc.Items.Where(Function(i) i.Type = t).ToList()
    End Function

    ''' <summary>Answers the program's open-file dialog with a small picture written for it.</summary>
    Private Shared Function OpenPicture(f As Form, w As Integer, h As Integer) As DialogResult
        ' Every call writes to the same name in the settings folder, so each picture overwrites
        ' the one before. Only the width and height matter to the tests that use it.
        Dim file As String = Path.Combine(Globals.AppSettingsFolder, "pic.png")
        Using b As New Bitmap(w, h)
            b.Save(file, Imaging.ImageFormat.Png)
        End Using
        ' The dialog form f is answered through PickFile with that path, and its result is handed
        ' back as the dialog's answer.
        Return PickFile(f, file)
    End Function

    Private Shared Sub Ruler(r As ucRuler, what As String, button As MouseButtons, p As Point)
        ' OnMouseDown, OnMouseMove and OnMouseUp are protected members of Control, so they are
        ' reached by reflection with the NonPublic and Instance flags. what must be "Down", "Move"
        ' or "Up"; any other value leaves m as Nothing and the Invoke throws.
        Dim m = GetType(Control).GetMethod("OnMouse" & what, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Moves carry a click count of 0, and presses and releases carry 1. p is in the ruler's
        ' own client pixels, not the canvas's.
        m.Invoke(r, {New MouseEventArgs(button, If(what = "Move", 0, 1), p.X, p.Y, 0)})
    End Sub

    <Fact>
    Public Sub ClickToolsAddASnappedItemAndShiftClickDeletesADot()
        Dim m = StartMain()
        ' The Finally closes the main window even when an assertion fails, so one failing test
        ' does not leave a window behind for the next.
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolDot.PerformClick()
            ' The click at (13, 11) pixels is (78, 66) units, which snaps to the nearest grid
            ' point, (72, 72).
            ClickAt(doc, New Point(13, 11))
            Dim dot = Assert.Single(doc.Items)
            Assert.Equal(LaceItemType.LACEITEM_DOT, dot.Type)
            Assert.Equal(New Point(72, 72), dot.StartPt)

            m.cmdToolTally.PerformClick()
            ' (30, 12) pixels is (180, 72) units, which is already a grid point, so it stays where
            ' it is.
            ClickAt(doc, New Point(30, 12))
            Dim tally = Assert.Single(OfType(doc, LaceItemType.LACEITEM_TALLY))
            Assert.Equal(New Point(180, 72), tally.StartPt)
            ' The new tally takes its size from the drawing settings' TallySize, compared as a
            ' whole number.
            Assert.Equal(doc.Draw.TallySize, CInt(tally.Size))

            ' Shift, as the form's KeyDown sets it, makes a dot click delete the dot hit.
            m.cmdToolDot.PerformClick()
            doc.ShiftPressed = True
            ' (12, 12) pixels is (72, 72) units, the dot's own place, so the dot is hit. The tally
            ' at (180, 72) remains as the only item.
            ClickAt(doc, New Point(12, 12))
            Assert.Empty(OfType(doc, LaceItemType.LACEITEM_DOT))
            Assert.Single(doc.Items)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub TwoPointToolsAddOneItemWithSnappedEnds()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolGimp.PerformClick()
            ' Mid-drag the canvas shows only the rubber band's last place, as a fresh paint does.
            doc.DocLeftMouseDown(doc.screen, New MouseEventArgs(MouseButtons.Left, 1, 13, 11, 0))
            ' The band first goes out to a far point, (80, 60), and then comes back, so the
            ' repaint check below only holds if the band drawn there has been cleared.
            MoveTo(doc, New Point(80, 60), MouseButtons.Left)
            MoveTo(doc, New Point(41, 23), MouseButtons.Left)
            Assert.True(SameAsRepaint(doc))
            ' The release at (41, 23) pixels is (246, 138) units. 246 lies nearer to 252 (7 × 36)
            ' than to 216, and 138 lies nearer to 144, which gives the EndPt of (252, 144).
            doc.DocLeftMouseUp(doc.screen, New MouseEventArgs(MouseButtons.Left, 1, 41, 23, 0))
            Dim gimp = Assert.Single(doc.Items)
            Assert.Equal(LaceItemType.LACEITEM_GIMP, gimp.Type)
            Assert.Equal(New Point(72, 72), gimp.StartPt)
            Assert.Equal(New Point(252, 144), gimp.EndPt)

            ' A drag that snaps back to its start adds nothing.
            DragFromTo(doc, New Point(12, 36), New Point(13, 37))
            ' (12, 36) pixels is (72, 216) units and (13, 37) pixels is (78, 222) units. Both snap
            ' to (72, 216), so the count stays at one.
            Assert.Single(doc.Items)

            m.cmdToolArrowLine.PerformClick()
            ' Both ends, (12, 48) and (48, 48) pixels, fall exactly on the grid points (72, 288)
            ' and (288, 288).
            DragFromTo(doc, New Point(12, 48), New Point(48, 48))
            Dim arrow = Assert.Single(OfType(doc, LaceItemType.LACEITEM_ARROW))
            Assert.Equal(New Point(72, 288), arrow.StartPt)
            Assert.Equal(New Point(288, 288), arrow.EndPt)

            ' A leaf's ends are pulled in off the pins it snapped to.
            m.cmdToolLeaf.PerformClick()
            DragFromTo(doc, New Point(12, 60), New Point(48, 60))
            Dim leaf = Assert.Single(OfType(doc, LaceItemType.LACEITEM_LEAF))
            ' The pins are at X = 72 and X = 288. Each end of the leaf is moved 12 units inward,
            ' to 84 and 276.
            Assert.Equal(New Point(84, 360), leaf.StartPt)
            Assert.Equal(New Point(276, 360), leaf.EndPt)
        Finally
            Close(m)
        End Try
    End Sub

    ''' <summary>
    ''' Whether the top left of the canvas (where the tests draw) shows on the screen what a fresh
    ''' paint of it shows. Only paints are let through, so no stray pointer move reaches the document.
    ''' </summary>
    Private Shared Function SameAsRepaint(doc As frmDocument) As Boolean
        Dim area = Rectangle.Intersect(New Rectangle(doc.screen.PointToScreen(Point.Empty), New Size(160, 100)), Screen.PrimaryScreen.Bounds)
        Dim sz = area.Size
        Assert.False(area.IsEmpty)
        Dim shot = Function()
                       doc.screen.Update()
                       Dim b As New Bitmap(sz.Width, sz.Height)
                       Using g = Graphics.FromImage(b)
                           g.CopyFromScreen(area.Location, Point.Empty, sz)
                       End Using
                       Return b
                   End Function
        Using before = shot()
            doc.screen.Refresh()
            Using after = shot()
                For x As Integer = 0 To sz.Width - 1
                    For y As Integer = 0 To sz.Height - 1
                        If before.GetPixel(x, y) <> after.GetPixel(x, y) Then Return False
                    Next
                Next
            End Using
        End Using
        Return True
    End Function

    <Fact>
    Public Sub CurvedGimpStartsStraightAndItsControlPointsDrag()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolCurvedGimp.PerformClick()
            DragFromTo(doc, New Point(12, 12), New Point(48, 12))
            Dim cg = Assert.Single(doc.Items)
            Assert.Equal(LaceItemType.LACEITEM_CURVEDGIMP, cg.Type)
            ' The straight line runs from X = 72 to X = 288, a span of 216 units. Its control
            ' points sit at one third and two thirds of that span, 72 units in from each end.
            Assert.Equal(New Point(144, 72), cg.CtrlPt1)
            Assert.Equal(New Point(216, 72), cg.CtrlPt2)
            ' It is left selected under the pointer, so a drag from its middle bends it.
            Assert.Equal(ToolType.TOOL_POINTER, doc.CurrentTool)
            ' The press at (30, 12) pixels is (180, 72) units, the middle of the span, and the
            ' drag ends 12 pixels (72 units) lower. The ends stay put, and both control points
            ' move below Y = 72.
            DragFromTo(doc, New Point(30, 12), New Point(30, 24))
            Assert.Equal(New Point(72, 72), cg.StartPt)
            Assert.Equal(New Point(288, 72), cg.EndPt)
            Assert.True(cg.CtrlPt1.Y > 72 AndAlso cg.CtrlPt2.Y > 72)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub RosegroundIsOneGroupOfCentreDotsAndLinesInOneUndoStep()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolRoseground.PerformClick()
            ' (24, 24) pixels is (144, 144) units, the centre of the roseground.
            ClickAt(doc, New Point(24, 24))
            ' Nine items: the roseground item itself, four dots and four gimps, as the checks
            ' below confirm.
            Assert.Equal(9, doc.Items.Count)
            Assert.Equal(144, Assert.Single(OfType(doc, LaceItemType.LACEITEM_ROSEGROUND)).StartPt.X)
            Dim dots = OfType(doc, LaceItemType.LACEITEM_DOT).Select(Function(i) i.StartPt).ToList()
            ' The dots sit 36 units above, below, left and right of the centre, in that order in
            ' doc.Items.
            Assert.Equal({New Point(144, 108), New Point(144, 180), New Point(108, 144), New Point(180, 144)}, dots)
            Assert.Equal(4, OfType(doc, LaceItemType.LACEITEM_GIMP).Count)
            Assert.Single(doc.Items.Select(Function(i) i.GroupID).Distinct())
            ' The shared group id is not empty, so the nine items really are grouped and do not
            ' just share a blank id.
            Assert.NotEqual("", doc.Items(0).GroupID)
            ' A single undo removes all nine items, which shows they were added as one undo step.
            m.cmdUndo.PerformClick()
            Assert.Empty(doc.Items)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub FanBowlHandleSetsItsDepth()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolFan.PerformClick()
            DragFromTo(doc, New Point(12, 12), New Point(48, 12))
            Dim fan = Assert.Single(doc.Items)
            Assert.Equal(LaceItemType.LACEITEM_FAN, fan.Type)
            ' A new fan's size is the drawing settings' FanDepth × 10, with both sides rounded by
            ' CInt.
            Assert.Equal(CInt(doc.Draw.FanDepth * 10), CInt(fan.Size))
            m.cmdToolSingleSelect.PerformClick()
            ' The click at (12, 12) pixels lands on the fan's start, (72, 72) units.
            ClickAt(doc, New Point(12, 12))
            Assert.True(fan.Selected)
            ' The bowl handle sits halfway along the curve.
            Dim mid As New Point(CInt(doc.BezierX(0.5, fan)), CInt(doc.BezierY(0.5, fan)))
            ' mid is used as canvas pixels from here on, since it is the drag's starting point.
            doc.screen.ToScreen(doc, mid, False)
            ' The drag moves 30 pixels down, which is 180 units.
            DragFromTo(doc, mid, New Point(mid.X, mid.Y + 30))
            ' Dropped on the pin 216 units off the fan's line: depth 216 / 0.75 * 10 / 36.
            Assert.Equal(80, CInt(fan.Size))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ShapeToolDrawsTheChosenKindAndShiftCentresACircle()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Picking the star from the drop-down is enough for the next drag to draw a shape of
            ' that kind.
            m.ddShapeKind.DropDownItems("mnuShapeStar").PerformClick()
            DragFromTo(doc, New Point(12, 12), New Point(48, 48))
            Dim star = Assert.Single(doc.Items)
            Assert.Equal(LaceItemType.LACEITEM_SHAPE, star.Type)
            Assert.Equal(ShapeType.SHAPE_STAR, star.Shape)
            ' The release at (48, 48) pixels gives the end point (288, 288) units.
            Assert.Equal(New Point(288, 288), star.EndPt)
            ' The star keeps its number of points in TextType and its depth in Size, both taken
            ' from the program's preferences.
            Assert.Equal(m.gPrefs.StarPoints, CInt(star.TextType))
            Assert.Equal(m.gPrefs.StarDepth, CInt(star.Size))
            ' Shift centres a circle on the press point.
            m.ddShapeKind.DropDownItems("mnuShapeCircle").PerformClick()
            doc.ShiftPressed = True
            DragFromTo(doc, New Point(90, 90), New Point(96, 102))
            ' The press at (90, 90) pixels is (540, 540) units, and the release at (96, 102)
            ' pixels is (576, 612) units, which becomes EndPt. StartPt (504, 468) is the press
            ' point less the same offset of (36, 72), so the press point is the circle's centre.
            Assert.Equal(New Point(504, 468), doc.Items.Last().StartPt)
            Assert.Equal(New Point(576, 612), doc.Items.Last().EndPt)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub FillsAddGroundDotsOnlyInsideTheRegion()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.ddFilledShapeKind.DropDownItems("mnuFilledShapeSquare").PerformClick()
            ' Choosing a filled shape kind also switches the document to the fill tool.
            Assert.Equal(ToolType.TOOL_FILL, doc.CurrentTool)
            ' The square runs from (72, 72) to (216, 216) units.
            DragFromTo(doc, New Point(12, 12), New Point(36, 36))
            ' The square's own right and bottom edges lie outside its region.
            Assert.Equal(16, doc.Items.Count)
            ' The grid points 72, 108, 144 and 180 in each direction give 4 × 4 = 16 dots.
            Assert.All(doc.Items, Sub(i)
                                      Assert.Equal(LaceItemType.LACEITEM_DOT, i.Type)
                                      Assert.InRange(i.StartPt.X, 72, 216)
                                      Assert.InRange(i.StartPt.Y, 72, 216)
                                  End Sub)
            ' One undo removes all 16 dots.
            m.cmdUndo.PerformClick()
            Assert.Empty(doc.Items)

            ' Freehand: a triangle with corners at (72,72), (360,72) and (72,360).
            m.cmdToolFreehandFill.PerformClick()
            ' The pixel points map to the corners (72, 72), (360, 72) and (72, 360) units, with
            ' midpoints between them. The path ends back at its start, which closes it.
            Stroke(doc, New Point(12, 12), New Point(36, 12), New Point(60, 12), New Point(36, 36), New Point(12, 60), New Point(12, 36), New Point(12, 12))
            ' On the 36-unit grid, 45 points meet the bound checked below. The count of 36 matches
            ' the points with x + y ≤ 396, one diagonal row fewer.
            Assert.Equal(36, doc.Items.Count)
            Assert.All(doc.Items, Sub(i)
                                      Assert.Equal(LaceItemType.LACEITEM_DOT, i.Type)
                                      Assert.True(i.StartPt.X >= 72 AndAlso i.StartPt.Y >= 72 AndAlso i.StartPt.X + i.StartPt.Y <= 432)
                                  End Sub)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SpiderBoxAddsOneGroupOfThreads()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolSpider.PerformClick()
            ' The box runs from (72, 72) to (360, 360) units.
            DragFromTo(doc, New Point(12, 12), New Point(60, 60))
            ' Eight threads are added, and all of them share one group id.
            Assert.Equal(8, doc.Items.Count)
            Assert.All(doc.Items, Sub(i) Assert.Equal(LaceItemType.LACEITEM_GIMP, i.Type))
            Assert.Single(doc.Items.Select(Function(i) i.GroupID).Distinct())
            ' Dragged up and to the left it draws nothing.
            DragFromTo(doc, New Point(60, 60), New Point(12, 12))
            Assert.Equal(8, doc.Items.Count)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SmoothCurveHasANodeAtEachSnappedPointOfTheDrag()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolSmoothCurve.PerformClick()
            ' The stroke passes X = 12, 24, 36, 48 and 60 pixels, which is 72 to 360 units in
            ' steps of 72, all on the line Y = 72.
            Stroke(doc, New Point(12, 12), New Point(24, 12), New Point(36, 12), New Point(48, 12), New Point(60, 12))
            Dim curve = Assert.Single(doc.Items)
            Assert.Equal(LaceItemType.LACEITEM_SUPERCURVE, curve.Type)
            ' A node at each snapped point the drag passed.
            Assert.Equal({New Point(72, 72), New Point(144, 72), New Point(216, 72), New Point(288, 72), New Point(360, 72)},
                         curve.Elements.Select(Function(e) e.Point))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub TrailAndFreehandArtistsJoinTheClickedPoints()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Clicks fix the points; a right click ends the trail at the pointer.
            m.cmdToolTrailArtist.PerformClick()
            ' The fixed points are (72, 72) and (288, 72) units, and each is hovered before it is
            ' clicked.
            For Each p In {New Point(12, 12), New Point(48, 12)}
                MoveTo(doc, p)
                ClickAt(doc, p)
            Next
            MoveTo(doc, New Point(48, 48))
            ' The right click at (288, 288) units becomes the trail's last point.
            RightClickAt(doc, New Point(48, 48))
            ' Each thread stops short of its points by the trail spacing (20 units).
            Assert.Equal(2, doc.Items.Count)
            ' The first thread, from 72 to 288 along Y = 72, becomes 92 to 268. The second, down X
            ' = 288, also becomes 92 to 268.
            Assert.Equal({New Point(92, 72), New Point(268, 72), New Point(288, 92), New Point(288, 268)},
                         doc.Items.SelectMany(Function(g) {g.StartPt, g.EndPt}))

            m.cmdToolFreehandArtist.PerformClick()
            ' The freehand artist's two points are (72, 432) and (288, 432) units.
            MoveTo(doc, New Point(12, 72))
            ClickAt(doc, New Point(12, 72))
            MoveTo(doc, New Point(48, 72))
            RightClickAt(doc, New Point(48, 72))
            ' The freehand artist adds a dot at each point as well.
            Assert.Equal({New Point(72, 432), New Point(288, 432)}, OfType(doc, LaceItemType.LACEITEM_DOT).Select(Function(d) d.StartPt))
            ' Last() picks the gimp added most recently, the freehand thread, and not the two
            ' trail threads added before it.
            Dim thread = OfType(doc, LaceItemType.LACEITEM_GIMP).Last()
            Assert.Equal(New Point(92, 432), thread.StartPt)
            Assert.Equal(New Point(268, 432), thread.EndPt)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub RepaintsBetweenClicksLeaveTheEnteredPointsWithASmoothCurveInTheDesign()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolSmoothCurve.PerformClick()
            ' A smooth curve is placed at Y = 360 units first, so it is part of the design that
            ' every repaint draws.
            Stroke(doc, New Point(12, 60), New Point(24, 60), New Point(36, 60), New Point(48, 60))
            ' Drawing that curve uses the buffer that holds the points being entered.
            m.cmdToolTrailArtist.PerformClick()
            For Each p In {New Point(12, 12), New Point(48, 12)}
                MoveTo(doc, p)
                ClickAt(doc, p)
                ' Each Refresh repaints while a trail is still being entered, so that curve is
                ' drawn between the clicks.
                doc.screen.Refresh()
            Next
            MoveTo(doc, New Point(48, 48))
            RightClickAt(doc, New Point(48, 48))
            ' These are the same four ends as in the trail test without repaints, so drawing the
            ' curve did not change the points already entered.
            Assert.Equal({New Point(92, 72), New Point(268, 72), New Point(288, 92), New Point(288, 268)},
                         OfType(doc, LaceItemType.LACEITEM_GIMP).SelectMany(Function(g) {g.StartPt, g.EndPt}))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub TextAndPictureClicksAskThenPlaceTheirItem()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolText.PerformClick()
            ' The click opens the text dialog. The function fills in the text and presses OK, and
            ' the item is placed at the click, (72, 72) units.
            Answering(Sub() ClickAt(doc, New Point(12, 12)),
                      Function(f)
                          Dim t = CType(f, FrmAddText)
                          t.txtText1.Text = "Torchon"
                          t.cmdOK.PerformClick()
                          Return DialogResult.OK
                      End Function)
            Dim text = Assert.Single(doc.Items)
            Assert.Equal(LaceItemType.LACEITEM_TEXT, text.Type)
            Assert.Equal("Torchon", text.Text)
            Assert.Equal(New Point(72, 72), text.StartPt)

            m.cmdToolPicture.PerformClick()
            ' The picture is 10 × 5 pixels, and it is placed by a click at (144, 144) units.
            Answering(Sub() ClickAt(doc, New Point(24, 24)), Function(f) OpenPicture(f, 10, 5))
            Dim pic = Assert.Single(OfType(doc, LaceItemType.LACEITEM_PICTURE))
            Assert.Equal(New Point(144, 144), pic.StartPt)
            ' The end lies 40 × 20 units past the start, four units for each pixel of the picture.
            Assert.Equal(New Point(184, 164), pic.EndPt)
            ' After a picture is placed, the document is back on the pointer tool.
            Assert.Equal(ToolType.TOOL_POINTER, doc.CurrentTool)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ClickSelectsOneCtrlClickAddsAndEmptySpaceClears()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' AddItem puts the dots directly in units. (12, 12) pixels hits a at (72, 72), and
            ' (36, 12) pixels hits b at (216, 72).
            Dim a = AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(72, 72), New Point(72, 72))
            Dim b = AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(216, 72), New Point(216, 72))
            m.cmdToolSingleSelect.PerformClick()
            ClickAt(doc, New Point(12, 12))
            Assert.True(a.Selected)
            Assert.Same(a, doc.EditItem)
            Assert.Equal(1, doc.NumSelected())
            ' ControlPressed is set directly, in the same way ShiftPressed is set in the dot test,
            ' and it makes the click add b rather than replace a.
            doc.ControlPressed = True
            ClickAt(doc, New Point(36, 12))
            Assert.True(a.Selected AndAlso b.Selected)
            doc.ControlPressed = False
            ' (90, 90) pixels is (540, 540) units, far from both dots, so the click clears the
            ' selection and the edit item.
            ClickAt(doc, New Point(90, 90))
            Assert.Equal(0, doc.NumSelected())
            Assert.Null(doc.EditItem)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub BoxAndLassoSelectTakeOnlyItemsInsideAndTheirGroups()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim inside = AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(72, 72), New Point(72, 72))
            ' across runs from X = 108 to X = 720, so it leaves the box used below.
            Dim across = AddItem(doc, LaceItemType.LACEITEM_GIMP, New Point(108, 108), New Point(720, 108))
            Dim mate = AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(144, 144), New Point(144, 144))
            Dim farMate = AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(720, 720), New Point(720, 720))
            ' mate and farMate share the group "g".
            mate.GroupID = "g" : farMate.GroupID = "g"
            m.cmdToolGroupSelect.PerformClick()
            ' The box runs from (36, 36) to (180, 180) units. inside and mate lie within it,
            ' across crosses its edge, and farMate is far outside it.
            DragFromTo(doc, New Point(6, 6), New Point(30, 30))
            Assert.True(inside.Selected)
            Assert.False(across.Selected)
            Assert.True(mate.Selected)
            ' farMate is selected only because it shares mate's group.
            Assert.True(farMate.Selected)
            Assert.Equal(ToolType.TOOL_POINTER, doc.CurrentTool)

            doc.UnselectAll()
            m.cmdToolFreehandSelect.PerformClick()
            ' The lasso spans 36 to 120 units. It holds inside at (72, 72) but not mate at (144,
            ' 144).
            Stroke(doc, New Point(6, 6), New Point(20, 6), New Point(20, 20), New Point(6, 20), New Point(6, 6))
            Assert.True(inside.Selected)
            Assert.False(across.Selected)
            Assert.False(mate.Selected)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub BackgroundAdjustMovesAndResizesUntilARightClick()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' The 100 × 50 picture loaded here becomes the 600 × 300 unit body described below.
            Answering(Sub() m.cmdLoadBackground.PerformClick(), Function(f) OpenPicture(f, 100, 50))
            Assert.NotNull(doc.background.image)
            m.cmdToolBackgroundAdjustMode.PerformClick()
            ' The body (600 x 300 units at (1000, 1000)) moves with the pointer.
            MoveTo(doc, New Point(217, 192))
            DragFromTo(doc, New Point(217, 192), New Point(227, 202))
            ' The 10-pixel drag is 60 units on each axis, so the body moves from (1000, 1000) to
            ' (1060, 1060).
            Assert.Equal(New Point(1060, 1060), doc.background.position)
            ' The right edge handle resizes.
            MoveTo(doc, New Point(277, 202))
            DragFromTo(doc, New Point(277, 202), New Point(297, 202))
            Assert.Equal(New Point(1060, 1060), doc.background.position)
            ' The release at 297 pixels is 1782 units, and 1782 − 1060 = 722. The width follows
            ' the pointer's place, not just the 120-unit drag (600 + 120 = 720).
            Assert.Equal(722, doc.background.bgsize.Width)
            ' A right click ends the adjust mode and brings back the pointer tool.
            RightClickAt(doc, New Point(297, 202))
            Assert.Equal(ToolType.TOOL_POINTER, doc.CurrentTool)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub RulerDragsPlaceAGuidelineAndTheOrigin()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' toRuler maps a canvas point through screen coordinates into the ruler's client
            ' pixels, so a drop can be written in canvas pixels.
            Dim toRuler = Function(r As ucRuler, p As Point) r.PointToClient(doc.screen.PointToScreen(p))
            ' From the top ruler onto the canvas: a guideline at the drop (X not negative: a line
            ' down the canvas at that X).
            Ruler(doc.hRuler, "Down", MouseButtons.Left, New Point(100, 5))
            Assert.True(doc.DraggingGuideline)
            ' The drop at (30, 20) canvas pixels is (180, 120) units.
            Ruler(doc.hRuler, "Move", MouseButtons.Left, toRuler(doc.hRuler, New Point(30, 20)))
            Ruler(doc.hRuler, "Up", MouseButtons.Left, toRuler(doc.hRuler, New Point(30, 20)))
            Dim gl = Assert.Single(doc.Guidelines)
            Assert.Equal(New Point(180, 120), gl.xypos)
            ' A right click during the drag cancels it.
            Ruler(doc.vRuler, "Down", MouseButtons.Left, New Point(5, 100))
            ' The second Down, with both buttons held, is the right click made during the drag.
            Ruler(doc.vRuler, "Down", MouseButtons.Left Or MouseButtons.Right, New Point(5, 100))
            Assert.False(doc.DraggingGuideline)
            Assert.Single(doc.Guidelines)

            ' From the corner where the rulers meet: the ruler origin.
            Dim corner = toRuler(doc.hRuler, New Point(-2, -2))
            Ruler(doc.hRuler, "Down", MouseButtons.Left, corner)
            Assert.True(doc.DraggingOrigin)
            Ruler(doc.hRuler, "Move", MouseButtons.Left, toRuler(doc.hRuler, New Point(40, 50)))
            Ruler(doc.hRuler, "Up", MouseButtons.Left, toRuler(doc.hRuler, New Point(40, 50)))
            ' The drop at (40, 50) canvas pixels makes the origin (240, 300) units.
            Assert.Equal(New Point(240, 300), doc.RulerOrigin)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub WheelZoomsAboutThePointerAndScrolledClicksLandScrolled()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim p As New Point(200, 150)
            ' before is the document point under the pointer at (200, 150); ToGlobal changes the
            ' variable it is given.
            Dim before = p : doc.screen.ToGlobal(before)
            ' A delta of 120 is one notch forward, which zooms in.
            doc.frmDocument_MouseWheel(doc.screen, New MouseEventArgs(MouseButtons.None, 0, p.X, p.Y, 120))
            Assert.True(doc.ScaleFactor > 1)
            Dim after = p : doc.screen.ToGlobal(after)
            ' The point under the pointer may shift by at most 6 units, one canvas pixel at 100%.
            Assert.InRange(after.X, before.X - 6, before.X + 6)
            Assert.InRange(after.Y, before.Y - 6, before.Y + 6)
            doc.frmDocument_MouseWheel(doc.screen, New MouseEventArgs(MouseButtons.None, 0, p.X, p.Y, -120))
            ' One notch back returns the zoom to 1.0, to three decimal places.
            Assert.Equal(1.0, doc.ScaleFactor, 3)

            doc.screen.AutoScrollPosition = New Point(120, 60)
            Pump()
            m.cmdToolDot.PerformClick()
            ClickAt(doc, New Point(12, 12))
            ' With the canvas scrolled by (120, 60) pixels, the click at (12, 12) lands at canvas
            ' pixel (132, 72), which is (792, 432) units and already a grid point.
            Assert.Equal(New Point(792, 432), doc.Items(0).StartPt)
        Finally
            Close(m)
        End Try
    End Sub

End Class
