' Finishes mouse gestures on the document form: a right-button press cancels whatever interaction
' is under way, and a left-button release commits it. Both handlers read a set of mode flags held
' on the form, such as Pasting, AddingCurve, DrawingSelectBox, DrawingActive, DraggingActive and
' MovingActive. Each branch clears the flags it finishes, releases the cursor clip and refreshes
' the screen, so the next gesture starts from a clean state. On left release the order of checks
' matters: background drag, then curve-based selection or fill, then guideline and ruler-origin
' drops, then the select box, then item creation or handle drags, and finally moves of selected
' items. Early-returning branches skip the closing status bar and highlight update at the end of
' the left handler.
Option Explicit On
Option Strict On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
Imports System.Collections.Generic
Imports System.Drawing.Printing

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Works as a priority chain: only the first mode found active is cancelled, and the others are
    ''' left alone. For example, with both DraggingOrigin and Pasting set, this press clears only
    ''' the origin drag, and a second right press is needed to cancel the paste.
    ''' </summary>
    Public Sub DocRightMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim MainForm As frmMain = TryCast(Me.ParentForm, frmMain)
        ' The context menu and preferences come from the hosting frmMain, so nothing happens when
        ' the form is not parented by one.
        If MainForm Is Nothing Then Exit Sub
        Dim pt As Point
        If DraggingOrigin Or DraggingGuideline Then
            ' Setting Cursor.Clip to Nothing lets the pointer move over the whole screen again
            ' after a drag confined it.
            System.Windows.Forms.Cursor.Clip = Nothing
            DraggingOrigin = False
            DraggingGuideline = False
            screen.Refresh()
        Else
            ' The background-adjust tool is left by returning to the pointer tool. The toolbar
            ' check and the menu checks are updated together so they match CurrentTool.
            If CurrentTool = ToolType.TOOL_BGADJUST Then
                CurrentTool = ToolType.TOOL_POINTER
                CommandToolSingleSelect.Checked = True
                SetMenuChecks()
                System.Windows.Forms.Cursor.Clip = Nothing
                Me.Cursor = Cursors.Arrow
                screen.Refresh()
            Else
                ' Because Not binds tighter than Or, this exits when the current layer is inactive
                ' or when it is locked. Every cancellation below this point, and the context menu,
                ' is then suppressed.
                If Not Layers.CurrentLayerActive Or Layers.CurrentLayerLocked Then Exit Sub
                ' A nonzero DrawingTwists is reset to 0 without a screen refresh.
                If DrawingTwists <> 0 Then
                    System.Windows.Forms.Cursor.Clip = Nothing
                    Me.Cursor = Cursors.Arrow
                    DrawingTwists = 0
                Else
                    pt = New Point(e.X, e.Y)
                    DraggingGuideline = False
                    ' Each of the following mode branches only resets its own flag and cursor. The
                    ' Pasting branch also clears all drawing and moving flags, so no half-finished
                    ' drag survives a cancelled paste.
                    If turning Then
                        Me.Cursor = Cursors.Arrow
                        turning = False
                    Else
                        If Pasting Then
                            DraggingActive = False
                            DrawingActive = False
                            DrawingSelectBox = False
                            MovingActive = False
                            Me.Cursor = Cursors.Arrow
                            System.Windows.Forms.Cursor.Clip = Nothing
                            Pasting = False
                            screen.Refresh()
                        Else
                            If Motifing Then
                                System.Windows.Forms.Cursor.Clip = Nothing
                                Me.Cursor = Cursors.Arrow
                                Motifing = False
                                screen.Refresh()
                            Else
                                ' In review mode a right press only beeps and changes no state.
                                If Reviewing Then
                                    Beep()
                                Else
                                    ' A right press during a drag, draw, move or select box is
                                    ' ignored completely, so the left release can still finish
                                    ' that gesture.
                                    If MovingActive OrElse DrawingActive OrElse DrawingSelectBox OrElse DraggingActive Then Exit Sub
                                    ' For trail and freehand artist curves, the right button is
                                    ' what ends the curve. AddCurveIndex is advanced before
                                    ' DoTrailArtist runs, and the argument is False for trail and
                                    ' True for freehand.
                                    If CurrentTool = ToolType.TOOL_TRAILARTIST AndAlso AddingCurve Then
                                        System.Windows.Forms.Cursor.Clip = Nothing
                                        AddCurveIndex += 1
                                        AddingCurve = False
                                        DoTrailArtist(False)
                                    Else
                                        If CurrentTool = ToolType.TOOL_FREEHANDARTIST AndAlso AddingCurve Then
                                            System.Windows.Forms.Cursor.Clip = Nothing
                                            AddCurveIndex += 1
                                            AddingCurve = False
                                            DoTrailArtist(True)
                                        Else
                                            ' A super curve still being collected is completed
                                            ' here through DoAddCurve, after AddCurveIndex is
                                            ' advanced.
                                            If CurrentTool = ToolType.TOOL_SUPERCURVE AndAlso AddingCurve Then
                                                System.Windows.Forms.Cursor.Clip = Nothing
                                                If AddingCurve Then
                                                    AddCurveIndex += 1
                                                    AddingCurve = False
                                                    DoAddCurve()
                                                End If
                                            Else
                                                snap.SnapToGrid(Me, pt, False)
                                                ' The screen is refreshed only when a clip rectangle
                                                ' is reported, and the main form's edit context menu
                                                ' opens in every case that reaches this point.
                                                If System.Windows.Forms.Cursor.Clip <> Rectangle.Empty Then
                                                    System.Windows.Forms.Cursor.Clip = Nothing
                                                    screen.Refresh()
                                                End If
                                                MainForm.EditContextMenu()
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A left release during a paste does nothing. With the old curve-drawing preference, a super
    ''' curve in progress also ignores the release, so the curve stays open for more points.
    ''' </summary>
    Public Sub DocLeftMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Pasting Then Exit Sub
        Dim pt As New Point(e.X, e.Y)
        Dim MainForm As frmMain = TryCast(Me.ParentForm, frmMain)
        If MainForm Is Nothing Then Exit Sub
        Dim UseOldMethod As Boolean = MainForm.gPrefs.UseOldCurveDrawMethod
        If CurrentTool = ToolType.TOOL_SUPERCURVE Then
            If UseOldMethod AndAlso AddingCurve Then Exit Sub
        End If
        Dim g As Graphics = Me.CreateGraphics()

        ' Only the left button is handled. A release of any other button does no further work
        ' after the Graphics object is created.
        If e.Button = MouseButtons.Left Then
            ' A background drag ends here and returns at once, before any tool logic runs.
            If DraggingBG Then
                Me.Cursor = Cursors.Arrow
                DraggingBG = False
                screen.Refresh()
                Exit Sub
            End If

            ' Super curve, lasso and free fill all collect a curve, and DoAddCurve completes it. A
            ' super curve stops there. Lasso and free fill go on to turn the curve into a region.
            If (CurrentTool = ToolType.TOOL_SUPERCURVE Or CurrentTool = ToolType.TOOL_LASSOO Or CurrentTool = ToolType.TOOL_FREEFILL) And AddingCurve Then
                System.Windows.Forms.Cursor.Clip = Nothing
                AddingCurve = False
                DoAddCurve()
                If CurrentTool = ToolType.TOOL_SUPERCURVE Then Exit Sub
                Dim LassooRegion As Region = GetLassooRegion()
                ' When no region can be made from the curve, the method returns and the selection
                ' is left unchanged.
                If LassooRegion Is Nothing Then Exit Sub
                ' GDI+ under Mono ends the program when a point is tested against a large region;
                ' RegionTest tests it at a smaller scale.
                Dim InLassoo As Func(Of Point, Boolean) = screen.RegionTest(LassooRegion, LassooRegion.GetBounds(g))
                ' Free fill draws the grid clipped to the lasso region. FillActive is true only
                ' for the duration of that DrawGrid call, and no items are selected.
                If CurrentTool = ToolType.TOOL_FREEFILL Then
                    DocumentChanged = True
                    FillActive = True
                    screen.DrawGrid(g, LassooRegion)
                    FillActive = False
                    LassooRegion = Nothing
                    screen.Refresh()
                    Exit Sub
                End If
                For Each item As clsLaceItem In Items
                    ' Not binds tighter than And, so an item is tested only when the current layer
                    ' is active and unlocked and the item's own layer is active and unlocked.
                    If Layers.CurrentLayerActive And Not Layers.CurrentLayerLocked And Not Layers.Locked(item.Layer) And Layers.Active(item.Layer) Then
                        Dim Inside As Boolean = False
                        ' A super curve is inside only when every element point is in the region.
                        ' A super curve with no elements counts as inside, because the flag starts
                        ' True and nothing clears it.
                        If item.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                            Inside = True
                            For Each element As ilsPoint In item.Elements
                                If Not InLassoo(element.Point) Then Inside = False
                            Next
                        Else
                            ' Other items need their start point inside. Gimps, curved gimps,
                            ' leaves and any type numerically above ROSEGROUND also need their end
                            ' point inside, so a leaf that starts inside but ends outside is not
                            ' selected.
                            If InLassoo(item.StartPt) Then Inside = True
                            If Inside Then
                                If item.Type = LaceItemType.LACEITEM_GIMP OrElse item.Type = LaceItemType.LACEITEM_CURVEDGIMP OrElse item.Type = LaceItemType.LACEITEM_LEAF OrElse item.Type > LaceItemType.LACEITEM_ROSEGROUND Then
                                    If InLassoo(item.EndPt) Then
                                        Inside = True
                                    Else
                                        Inside = False
                                    End If
                                End If
                            End If
                        End If
                        If Inside Then
                            item.Selected = True
                            ' Selecting one grouped item selects every item with the same GroupID.
                            ' That inner loop does not check layers, so group members on locked or
                            ' inactive layers are selected too.
                            If item.GroupID <> "" Then
                                For Each other As clsLaceItem In Items
                                    If other.GroupID = item.GroupID Then other.Selected = True
                                Next
                            End If
                        End If
                    End If
                Next
                ' Unless Ctrl is held, a selection that found something switches back to the
                ' pointer tool. Holding Ctrl keeps the lasso active for further additions.
                If NumSelected() > 0 And Not ControlPressed Then
                    CurrentTool = ToolType.TOOL_POINTER
                    CommandToolSingleSelect.Checked = True
                End If
                ' With exactly one item selected, the loop leaves that item in EditItem.
                If NumSelected() = 1 Then
                    For Each item As clsLaceItem In Items
                        If item.Selected Then EditItem = item
                    Next
                End If
                screen.Refresh()
                UpdateStatusBar()
                LassooRegion = Nothing
                Exit Sub
            End If

            ' Super curve, lasso and free fill with AddingCurve set have already returned above,
            ' so in practice this only stops trail and freehand artist curves that are still open.
            ' Those are finished by the right button instead.
            If CurrentTool = ToolType.TOOL_LASSOO Or CurrentTool = ToolType.TOOL_FREEFILL Or CurrentTool = ToolType.TOOL_SUPERCURVE Or CurrentTool = ToolType.TOOL_TRAILARTIST Or CurrentTool = ToolType.TOOL_FREEHANDARTIST Then
                If AddingCurve Then Exit Sub
            End If

            ' A guideline is placed where the button is released. Any coordinate released left of
            ' or above the client area is set to -1 before the point is converted to global
            ' coordinates. This branch does not return, so the checks below still run with the
            ' guideline flag cleared.
            If DraggingGuideline Then
                Dim GuidePt As New Point(e.X, e.Y)
                If e.X < 0 Then GuidePt.X = -1
                If e.Y < 0 Then GuidePt.Y = -1
                screen.ToGlobal(GuidePt)
                Dim NewGuide As New Guideline(GuidePt)
                Guidelines.Add(NewGuide)
                DraggingGuideline = False
                screen.OriginDragPoint = New Point(-1, -1)
                Me.Cursor = Cursors.Default
                System.Windows.Forms.Cursor.Clip = Nothing
                Me.Refresh()
            End If

            If DraggingOrigin Then
                Dim OriginPt As New Point(e.X, e.Y)
                ' A release inside the client area moves the ruler origin to that point. If either
                ' coordinate is negative, both are reset to 0. The result is then converted to
                ' global coordinates and both rulers are repainted.
                If OriginPt.X >= 0 And OriginPt.Y >= 0 Then
                    RulerOrigin.X = OriginPt.X
                    RulerOrigin.Y = OriginPt.Y
                Else
                    RulerOrigin.X = 0
                    RulerOrigin.Y = 0
                End If
                screen.ToGlobal(RulerOrigin)
                DraggingOrigin = False
                Me.Cursor = Cursors.Default
                System.Windows.Forms.Cursor.Clip = Nothing
                screen.OriginDragPoint = New Point(-1, -1)
                hRuler.Refresh()
                vRuler.Refresh()
                Me.Refresh()
            End If

            snap.SnapToGrid(Me, pt, False)

            ' A select box is being finished. With the spider tool, DrawSpider is first called
            ' with False. It is called again with True, and the document marked changed, only when
            ' the box has positive width and height. Assigning DrawingActive from MovingActive
            ' just after MovingActive is set to False clears both.
            If DrawingSelectBox Then
                System.Windows.Forms.Cursor.Clip = Nothing
                If CurrentTool = ToolType.TOOL_SPIDER Then
                    screen.DrawSpider(g, False)
                    If SelectBox.right > SelectBox.left AndAlso SelectBox.bottom > SelectBox.top Then
                        DocumentChanged = True
                        screen.DrawSpider(g, True)
                    End If
                    DrawingSelectBox = False
                    MovingActive = False
                    DrawingActive = MovingActive
                    Me.Refresh()
                    Exit Sub
                End If
                ' The box corners are converted with ToScreen and rebuilt into a new TRect.
                ' Normalize runs before the emptiness test, so a box dragged in any direction is
                ' judged the same way.
                screen.DrawSelectBox(g)
                Dim TopLeft As Point = SelectBox.TopLeft
                Dim BottomRight As Point = SelectBox.BottomRight
                screen.ToScreen(Me, TopLeft, False)
                screen.ToScreen(Me, BottomRight, False)
                SelectBox = New TRect(TopLeft, BottomRight)
                DrawingSelectBox = False
                SelectBox.Normalize()
                If Not SelectBox.IsEmpty Then
                    If Not (CurrentTool = ToolType.TOOL_SPIDER) Then
                        ' Without Ctrl, the existing selection is cleared before the box selects
                        ' items. With Ctrl, the box adds to the current selection.
                        If NumSelected() > 0 And Not ControlPressed Then UnselectAll()
                        screen.SelectItems(SelectBox)
                        If NumSelected() > 0 And Not ControlPressed Then
                            CurrentTool = ToolType.TOOL_POINTER
                            CommandToolSingleSelect.Checked = True
                        End If
                        If NumSelected() = 1 Then
                            For Each item As clsLaceItem In Items
                                If item.Selected Then EditItem = item
                            Next
                        End If
                    Else
                        DocumentChanged = True
                        screen.DrawSpider(g, True)
                        Me.Invalidate()
                    End If
                End If
                MovingActive = False
                DrawingActive = MovingActive
                UpdateStatusBar()
                Me.Refresh()
                Exit Sub
            End If

            FillActive = False

            ' This branch either creates a new item from a drawing drag or applies a handle drag
            ' to EditItem. Both paths end with a NOT-XOR draw, then a copy-pen draw and a refresh.
            If DrawingActive Or DraggingActive Then
                System.Windows.Forms.Cursor.Clip = Nothing
                Dim HalfWidth As Integer = 0
                Dim ItemHeight As Integer = 0
                ' The width and height of the dragged item are captured before its points are
                ' overwritten. For example, StartPt.X 10 and EndPt.X 51 give 41/2 = 20.5, and CInt
                ' rounds that to even, giving HalfWidth 20.
                If DraggingActive AndAlso EditItem IsNot Nothing Then
                    HalfWidth = CInt((EditItem.EndPt.X - EditItem.StartPt.X) / 2)
                    ItemHeight = EditItem.EndPt.Y - EditItem.StartPt.Y
                End If
                Dim LaceItem As clsLaceItem
                If DrawingActive Then
                    ' Each new item takes the next value of the GUID counter, which is then
                    ' advanced so the next item gets a different one.
                    LaceItem = New clsLaceItem(GUID)
                    GUID += 1
                    LaceItem.Colour = Colours.Gimp
                    ' The item type is cast numerically from the tool. Curved gimp is mapped to
                    ' gimp and star to shape at this stage. For new items the type is cast from
                    ' the tool again after the preview draw below.
                    LaceItem.Type = CType(CurrentTool, LaceItemType)
                    If LaceItem.Type = LaceItemType.LACEITEM_CURVEDGIMP Then LaceItem.Type = LaceItemType.LACEITEM_GIMP
                    If LaceItem.Type = LaceItemType.LACEITEM_STAR Then LaceItem.Type = LaceItemType.LACEITEM_SHAPE
                    ' Width, colour and size come from the current Draw and Colours settings for
                    ' each tool. Tally, rose ground and text keep the defaults already set,
                    ' including the gimp colour.
                    Select Case CurrentTool
                        Case ToolType.TOOL_GIMP
                            LaceItem.Width = Draw.GimpWidth
                            LaceItem.Colour = Colours.Gimp
                        Case ToolType.TOOL_ARROW
                            LaceItem.Width = Draw.ArrowWidth
                            LaceItem.Colour = Colours.Arrow
                            LaceItem.Size = CByte(Draw.ArrowSize)
                            LaceItem.Type = LaceItemType.LACEITEM_GIMP
                        Case ToolType.TOOL_LEAF
                            LaceItem.Width = Draw.LeafWidth
                            LaceItem.Colour = Colours.Leaf
                        Case ToolType.TOOL_CURVEDGIMP
                            LaceItem.Width = Draw.CurvedGimpWidth
                            LaceItem.Colour = Colours.CurvedGimp
                            LaceItem.Selected = True
                        Case ToolType.TOOL_SHAPE, ToolType.TOOL_FILL
                            LaceItem.Shape = CurrentShape
                            If CurrentShape = ShapeType.SHAPE_CIRCLE Then
                                LaceItem.Width = Draw.CurvedGimpWidth
                                LaceItem.Colour = Colours.Gimp
                            Else
                                LaceItem.Width = Draw.GimpWidth
                                LaceItem.Colour = Colours.Gimp
                            End If
                            ' For stars, the depth is stored in Size and the number of points in
                            ' TextType. CByte raises OverflowException for any value outside 0 to
                            ' 255.
                            If CurrentShape = ShapeType.SHAPE_STAR Then
                                LaceItem.Size = CByte(MainForm.gPrefs.StarDepth)
                                LaceItem.TextType = CByte(MainForm.gPrefs.StarPoints)
                            End If
                        Case ToolType.TOOL_FAN
                            LaceItem.Width = Draw.CurvedGimpWidth
                            LaceItem.Colour = Colours.CurvedGimp
                        Case ToolType.TOOL_TALLY
                        Case ToolType.TOOL_ROSEGROUND
                        Case ToolType.TOOL_TEXT
                    End Select
                Else
                    EditItem.Moving = False
                    LaceItem = EditItem
                    LaceItem.Selected = True
                End If

                If DrawingActive Then
                    ' Tools other than shape and fill take the drag points directly. A curved gimp
                    ' gets control points at one third and two thirds of the way along. For
                    ' example, Start (0,0) and End (90,30) give CtrlPt1 (30,10) and CtrlPt2
                    ' (60,20).
                    If CurrentTool <> ToolType.TOOL_SHAPE AndAlso Not (CurrentTool = ToolType.TOOL_FILL) Then
                        LaceItem.StartPt = DragStart
                        LaceItem.EndPt = DragEnd
                        If CurrentTool = ToolType.TOOL_CURVEDGIMP Then
                            LaceItem.CtrlPt1.X = CInt(LaceItem.StartPt.X + (LaceItem.EndPt.X - LaceItem.StartPt.X) / 3)
                            LaceItem.CtrlPt1.Y = CInt(LaceItem.StartPt.Y + (LaceItem.EndPt.Y - LaceItem.StartPt.Y) / 3)
                            LaceItem.CtrlPt2.X = CInt(LaceItem.EndPt.X - (LaceItem.EndPt.X - LaceItem.StartPt.X) / 3)
                            LaceItem.CtrlPt2.Y = CInt(LaceItem.EndPt.Y - (LaceItem.EndPt.Y - LaceItem.StartPt.Y) / 3)
                        Else
                            If CurrentTool = ToolType.TOOL_FAN Then
                                ' Fan depth is scaled by ten into Size, so FanDepth 3 gives 30.
                                ' The fan's control points are then computed by
                                ' SetFanControlPoints with the argument 6 instead of being taken
                                ' from the drag.
                                LaceItem.Size = CByte(Draw.FanDepth * 10)
                                LaceItem.SetFanControlPoints(Me, LaceItem, 6)
                            Else
                                LaceItem.CtrlPt1 = DragCtrl1
                                LaceItem.CtrlPt2 = DragCtrl2
                            End If
                        End If
                    Else
                        ' With Ctrl, a shape or fill is forced square: its height is set equal to
                        ' its horizontal extent, and the control points are left unset. For
                        ' example, start (10,20) with end X 50 gives side 40 and end Y 60.
                        If Not ControlPressed Then
                            LaceItem.StartPt = DragStart
                            LaceItem.EndPt = DragEnd
                            LaceItem.CtrlPt1 = DragCtrl1
                            LaceItem.CtrlPt2 = DragCtrl2
                        Else
                            LaceItem.StartPt = DragStart
                            LaceItem.EndPt.X = DragEnd.X
                            Dim Side As Integer = DragEnd.X - DragStart.X
                            LaceItem.EndPt.Y = DragStart.Y + Side
                        End If
                    End If
                Else
                    ' AndAlso binds tighter than OrElse here. Non-shapes, and shapes dragged by
                    ' point 2, take the new drag geometry. Any other drag of a shape moves the
                    ' whole shape and keeps its size.
                    If EditItem.Type <> LaceItemType.LACEITEM_SHAPE OrElse EditItem.Type = LaceItemType.LACEITEM_SHAPE AndAlso SelectedPoint = 2 Then
                        If EditItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                            ' For a super curve, the selected element is replaced by a point at
                            ' CurveClick. A SelPoint of -1 leaves every element unchanged.
                            If Not (SelPoint = -1) Then LaceItem.Elements(SelPoint) = New ilsPoint(CurveClick)
                        Else
                            If LaceItem.Type = LaceItemType.LACEITEM_PICTURE Then
                                ' A picture drag that would give zero or negative width or height
                                ' is abandoned. The flags and modifier keys are cleared, and the
                                ' item keeps its old points.
                                If DragEnd.Y <= DragStart.Y Or DragEnd.X <= DragStart.X Then
                                    ShiftPressed = False
                                    ControlPressed = False
                                    DraggingActive = False
                                    DrawingActive = DraggingActive
                                    MovingActive = DrawingActive
                                    screen.Refresh()
                                    Exit Sub
                                End If
                            End If
                            LaceItem.StartPt = DragStart
                            LaceItem.EndPt = DragEnd
                            LaceItem.CtrlPt1 = DragCtrl1
                            LaceItem.CtrlPt2 = DragCtrl2
                            LaceItem.Size = CByte(DragSize)
                        End If
                    Else
                        ' A rotated square keeps DragStart as its start and its old extent. Other
                        ' shapes are centred horizontally on DragStart.X. For example, HalfWidth
                        ' 20, ItemHeight 30 and DragStart (100,50) give Start (80,50) and End
                        ' (120,80).
                        If LaceItem.Shape = ShapeType.SHAPE_ROTSQUARE Then
                            LaceItem.StartPt.X = DragStart.X
                            LaceItem.StartPt.Y = DragStart.Y
                            LaceItem.EndPt.X = DragStart.X + HalfWidth + HalfWidth
                            LaceItem.EndPt.Y = DragStart.Y + ItemHeight
                        Else
                            LaceItem.StartPt.X = DragStart.X - HalfWidth
                            LaceItem.StartPt.Y = DragStart.Y
                            LaceItem.EndPt.X = DragStart.X + HalfWidth
                            LaceItem.EndPt.Y = DragStart.Y + ItemHeight
                        End If
                    End If
                End If

                If Grid.Snap AndAlso DrawingActive AndAlso LaceItem.Type = LaceItemType.LACEITEM_LEAF Then screen.AdjustLeafEnds(LaceItem, False)
                ' The NOT-XOR pen inverts pixels, so drawing the same outline twice restores them.
                ' This pass toggles the item's outline before the final copy-pen draw, and fans
                ' skip both draws.
                If Not (CurrentTool = ToolType.TOOL_FAN) Then LaceItem.DrawItem(Me, g, LacePanel.RasterOps.R2_NOTXORPEN)

                If DraggingActive Then
                    LaceItem.Layer = EditItem.Layer
                    ' A dragged shape other than a rotated square has its bounding rectangle
                    ' passed through BestRect, and the result is written back into the start and
                    ' end points.
                    If LaceItem.Type = LaceItemType.LACEITEM_SHAPE AndAlso Not (LaceItem.Shape = ShapeType.SHAPE_ROTSQUARE) Then
                        Dim OldRect As New TRect()
                        Dim NewRect As New TRect()
                        OldRect.left = LaceItem.StartPt.X
                        OldRect.right = LaceItem.EndPt.X
                        OldRect.top = LaceItem.StartPt.Y
                        OldRect.bottom = LaceItem.EndPt.Y
                        BestRect(NewRect, OldRect, OldRect)
                        LaceItem.StartPt.X = NewRect.left
                        LaceItem.StartPt.Y = NewRect.top
                        LaceItem.EndPt.X = NewRect.right
                        LaceItem.EndPt.Y = NewRect.bottom
                    End If
                Else
                    LaceItem.Layer = Layers.CurrentLayer
                    LaceItem.Type = CType(CurrentTool, LaceItemType)
                    If LaceItem.Type = LaceItemType.LACEITEM_STAR Then LaceItem.Type = LaceItemType.LACEITEM_SHAPE
                    ' A shift-drawn circle treats the start point as its centre and the drag
                    ' offsets as radii. For example, start (100,100) and end (130,120) become
                    ' (70,80) to (130,120).
                    If CurrentShape = ShapeType.SHAPE_CIRCLE AndAlso ShiftPressed AndAlso LaceItem.Type = LaceItemType.LACEITEM_SHAPE Then
                        Dim RadiusX As Integer = Math.Abs(LaceItem.EndPt.X - LaceItem.StartPt.X)
                        Dim RadiusY As Integer = Math.Abs(LaceItem.EndPt.Y - LaceItem.StartPt.Y)
                        Dim CircleRect As New TRect(LaceItem.StartPt.X - RadiusX, LaceItem.StartPt.Y - RadiusY, LaceItem.StartPt.X + RadiusX, LaceItem.StartPt.Y + RadiusY)
                        LaceItem.StartPt.X = CircleRect.left
                        LaceItem.StartPt.Y = CircleRect.top
                        LaceItem.EndPt.X = CircleRect.right
                        LaceItem.EndPt.Y = CircleRect.bottom
                    End If
                    ' Items that NullItem rejects are not added. The fill tool never adds an item:
                    ' it fills the shape's region through DrawGrid and returns before the final
                    ' draw.
                    If Not screen.NullItem(LaceItem) Then
                        If CurrentTool = ToolType.TOOL_FILL Then
                            DocumentChanged = True
                            FillActive = True
                            Dim ShapeRegion As Region = MakeShapeRegion(LaceItem)
                            If ShapeRegion IsNot Nothing Then
                                screen.DrawGrid(g, ShapeRegion)
                                ShapeRegion = Nothing
                            End If
                            FillActive = False
                            MovingActive = False
                            DrawingActive = MovingActive
                            MainForm.SetStatusBarValues()
                            screen.Refresh()
                            Exit Sub
                        End If
                        ' ItemSameCheck runs before the item joins Items, and the addition is then
                        ' recorded for undo.
                        screen.ItemSameCheck(LaceItem)
                        Items.Add(LaceItem)
                        SaveUndo(LaceItem, UndoType.UNDO_ADD, True)
                        ' A new curved gimp switches to the pointer tool and becomes EditItem. It
                        ' was created already selected.
                        If LaceItem.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                            CommandToolSingleSelect.Checked = True
                            CurrentTool = ToolType.TOOL_POINTER
                            EditItem = LaceItem
                        End If
                    End If
                End If
                ' The modifier keys and all three drag flags are cleared. The chained assignments
                ' set each flag to False.
                ShiftPressed = False
                ControlPressed = False
                If Not (CurrentTool = ToolType.TOOL_FAN) Then LaceItem.DrawItem(Me, g, LacePanel.RasterOps.R2_COPYPEN)
                DocumentChanged = True
                DraggingActive = False
                DrawingActive = DraggingActive
                MovingActive = DrawingActive
                screen.Refresh()
            End If

            ' The move offset is DragStart minus CurveClick. For example, CurveClick (40,40) and
            ' DragStart (55,30) give an offset of (15,-10).
            If MovingActive Then
                System.Windows.Forms.Cursor.Clip = Nothing
                Dim OffsetX As Integer = DragStart.X - CurveClick.X
                Dim OffsetY As Integer = DragStart.Y - CurveClick.Y
                Dim TempItem As New clsLaceItem(0)
                For Each MovedItem As clsLaceItem In Items
                    ' Each moving text item is drawn at its moved position with the NOT-XOR pen,
                    ' using a reused temporary copy so the real item is not changed by this draw.
                    If MovedItem.Moving AndAlso MovedItem.Type = LaceItemType.LACEITEM_TEXT Then
                        TempItem.CopyItem(MovedItem)
                        TempItem.StartPt.Offset(OffsetX, OffsetY)
                        TempItem.EndPt.Offset(OffsetX, OffsetY)
                        TempItem.CtrlPt1.Offset(OffsetX, OffsetY)
                        TempItem.CtrlPt2.Offset(OffsetX, OffsetY)
                        TempItem.DrawItem(Me, g, LacePanel.RasterOps.R2_NOTXORPEN)
                    End If
                Next
                TempItem = Nothing
                MovingActive = False
                For Each MovedItem As clsLaceItem In Items
                    ' The offset is applied to each moving item, and each one is left selected.
                    ' Super curves shift every element point instead of the four fixed points.
                    ' Only valid items are redrawn with the copy pen.
                    If MovedItem.Moving Then
                        MovedItem.Moving = False
                        MovedItem.Selected = True
                        If Not (MovedItem.Type = LaceItemType.LACEITEM_SUPERCURVE) Then
                            MovedItem.StartPt.Offset(OffsetX, OffsetY)
                            MovedItem.EndPt.Offset(OffsetX, OffsetY)
                            MovedItem.CtrlPt1.Offset(OffsetX, OffsetY)
                            MovedItem.CtrlPt2.Offset(OffsetX, OffsetY)
                        Else
                            For Each ElementPt As ilsPoint In MovedItem.Elements
                                ElementPt.Offset(OffsetX, OffsetY)
                            Next
                        End If
                        If ItemValid(MovedItem) Then MovedItem.DrawItem(Me, g, LacePanel.RasterOps.R2_COPYPEN)
                    End If
                Next
                ' Every item in the document, not only the moved ones, has Moving cleared and is
                ' checked by ItemValid. Items that fail the check are flagged and then removed in
                ' one RemoveAll pass.
                For Each CheckItem As clsLaceItem In Items
                    CheckItem.Moving = False
                    If Not ItemValid(CheckItem) Then
                        CheckItem.DeleteIt = True
                    Else
                        CheckItem.DeleteIt = False
                    End If
                Next
                Items.RemoveAll(Function(p As clsLaceItem) p.DeleteIt)
                DocumentChanged = True
                screen.Refresh()
                UpdateStatusBar()
            End If

            ' Branches that reach this point update the status bar. The Graphics transform is then
            ' shifted by AutoScrollPosition so the highlights line up with the scrolled content.
            MainForm.SetStatusBarValues()
            Dim m As New Matrix(1, 0, 0, 1, Me.AutoScrollPosition.X, Me.AutoScrollPosition.Y)
            g.Transform = m
            HighlightItems(g)
        End If
    End Sub

End Class
