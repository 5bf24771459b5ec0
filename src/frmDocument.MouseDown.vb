' Handles a left mouse press on the lace document and decides, from the current tool, the active
' mode and the modifier keys, what the press starts. The possibilities are editing twists,
' dragging the background, rotating, pasting, placing motifs, loading a picture, opening a
' selection box, hit-testing items to select, drag or move them, or creating new items. The
' outcome is left in form fields rather than returned: mode flags such as DraggingActive,
' MovingActive, DrawingActive, DrawingSelectBox, AddingCurve and DraggingBG, plus DragStart,
' DragEnd, CurveClick, SelectBox, SelectedPoint, SelPoint and EditItem. Clicks are snapped to the
' grid and converted with screen.ToGlobal before being compared with item points, while some hit
' tests move item copies with screen.ToScreen instead. Edits record entries through SaveUndo
' around changes to Items, and the Graphics object made at the start is disposed in Finally on
' every exit path.
#Region "Imports"

Imports DevComponents.DotNetBar
Imports Lace.Classes

#End Region

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Form Mouse Events"

    ''' <summary>
    ''' Expects e in client coordinates of this form. Nothing is returned; the result is the set of
    ''' mode flags and drag fields left on the form, plus any items added to or removed from Items.
    ''' </summary>
    Public Sub DocLeftMouseDown(sender As Object, e As MouseEventArgs)
        ' Created before the Try and disposed in Finally, so every Exit Sub below still releases
        ' it. It is passed to the paste, item drawing, text measuring and rose ground line calls.
        Dim gr As Graphics = screen.CreateGraphics
        Try

            ' The background-adjust tool works whatever the layer state; every other tool stops at
            ' once if the current layer is inactive or locked.
            If CurrentTool <> ToolType.TOOL_BGADJUST Then
                If Not Layers.CurrentLayerActive Or Layers.CurrentLayerLocked = True Then Exit Sub
            End If
            ' Per-click defaults: drag size 1, and SelPoint -1 meaning no super curve node found
            ' yet (the pointer loop only calls CheckCurve while it is still -1). SelectedPoint is
            ' 2 unless a hit test below picks another handle.
            DragSize = 1
            SelPoint = -1
            SelectedPoint = 2

            ' The click is ignored unless the form sits inside a frmMain, whose sliders and
            ' checkbox are loaded when an item gets selected.
            Dim parent = TryCast(Me.ParentForm, frmMain)
            If parent Is Nothing Then
                Exit Sub
            End If
            ' The document becomes the parent's active control before any edit is made.
            parent.ActiveControl = Me

            ' A nonzero DrawingTwists puts clicks into twist editing: -1 removes a twist, and any
            ' other value is the value passed to the new Twist. If no item is being edited, twist
            ' mode is switched off instead.
            If DrawingTwists <> 0 And CurrentTool <> ToolType.TOOL_BGADJUST Then
                If EditItem Is Nothing Then
                    DrawingTwists = 0
                    Me.Cursor = Cursors.Arrow
                Else
                    If DrawingTwists <> 0 Then
                        ' The click is converted with screen.ToGlobal before
                        ' GetPositionOfClickPoint, which returns -1 when the click is off the
                        ' item; such clicks change nothing.
                        Dim clickPoint As New Point(e.X, e.Y)
                        screen.ToGlobal(clickPoint)
                        Dim clickPosition As Single = -1
                        clickPosition = EditItem.GetPositionOfClickPoint(Me, clickPoint)
                        If clickPosition <> -1 Then
                            If DrawingTwists = -1 Then
                                'remove the twist nearest to the click
                                Dim nearest As Integer = 100
                                ' Only twists less than 3 units from the click qualify, and the
                                ' closest wins. Example: twists at 10 and 12 with a click at 11.6
                                ' give 1.6 then 0.4; nearest becomes 2 then 0, so the twist at 12
                                ' is removed. With none in range nothing changes.
                                Dim nearestTwist As Twist = Nothing
                                For Each tw As Twist In EditItem.Twists
                                    If Math.Abs(tw.position - clickPosition) < 3 Then
                                        If Math.Abs(tw.position - clickPosition) < nearest Then
                                            nearest = CInt(Math.Abs(tw.position - clickPosition))
                                            nearestTwist = tw
                                        End If
                                    End If
                                Next
                                If nearestTwist IsNot Nothing Then
                                    SaveUndo(EditItem, UndoType.UNDO_CHANGE, True)
                                    EditItem.Twists.Remove(nearestTwist)
                                    Me.Refresh()
                                    DocumentChanged = True
                                End If
                            Else
                                'replace any twist at this position with the new one
                                Dim firstUndo As Boolean = True
                                ' A twist at exactly the same position is removed first, so the
                                ' click does not add a second twist there. Exit For leaves right
                                ' after Remove, so the collection is not enumerated again once it
                                ' has changed.
                                For Each tw As Twist In EditItem.Twists
                                    If tw.position = clickPosition Then
                                        SaveUndo(EditItem, UndoType.UNDO_CHANGE, firstUndo)
                                        firstUndo = False
                                        EditItem.Twists.Remove(tw)
                                        Exit For
                                    End If
                                Next
                                ' firstUndo is still True only when nothing was replaced, so the
                                ' first SaveUndo of the click gets True and any second one gets
                                ' False.
                                SaveUndo(EditItem, UndoType.UNDO_CHANGE, firstUndo)
                                EditItem.Twists.Add(New Twist(DrawingTwists, clickPosition))
                                Me.Refresh()
                                DocumentChanged = True
                            End If
                        End If
                    End If
                End If
            Else
                ' Review mode and an unfinished selection box both swallow the press.
                If Reviewing Then Exit Sub
                If DrawingSelectBox Then Exit Sub
                If CurrentTool <> ToolType.TOOL_BGADJUST Then
                    ' Picking a drawing tool while items are selected clears the selection and
                    ' their Moving flags. Rotation, and the lasso, select and pointer tools, keep
                    ' the existing selection because they work on it.
                    If Not turning AndAlso CurrentTool <> ToolType.TOOL_LASSOO AndAlso CurrentTool <> ToolType.TOOL_SELECT AndAlso CurrentTool <> ToolType.TOOL_POINTER AndAlso NumSelected() > 0 Then
                        UnselectAll()
                        For Each item As clsLaceItem In Items
                            item.Moving = False
                        Next
                        screen.Refresh()
                    End If
                End If

                'this is the distance variable to check how far from a line is a mouse click
                Dim dist As Single = 6 / ScaleFactor
                ' dist is 6 divided by ScaleFactor (for example 6 / 2 = 3). pscreen is snapped to
                ' the grid while pscreenglobal keeps the raw click, and both are converted to
                ' global coordinates further down.
                Dim pscreen As New Point(e.X, e.Y)

                Dim pscreenglobal As New Point(e.X, e.Y)
                snap.SnapToGrid(Me, pscreen, False)
                ' In debug mode each stage reports itself in a message box, which blocks the
                ' handler until it is dismissed.
                If DebugMode = True Then
                    MsgBox("Snapped Point=" & pscreen.ToString, MsgBoxStyle.OkOnly)
                End If
                ' A click whose snapped point has a negative coordinate starts nothing.
                If pscreen.X < 0 Or pscreen.Y < 0 Then Exit Sub

                ' All mode flags are cleared before the branches below, so only the branch taken
                ' for this click can leave one set.
                DraggingBG = False
                DrawingSelectBox = False
                FillActive = False
                MovingActive = False
                DraggingActive = False
                DrawingActive = False

                If CurrentTool = ToolType.TOOL_BGADJUST Then
                    ' With no background image loaded there is nothing to drag.
                    If background.image Is Nothing Then Exit Sub
                    Dim bgPoint As New Point(e.X, e.Y)


                    screen.ToGlobal(bgPoint)
                    ' A drag starts only when BGClickHandle is set. The background's position and
                    ' size at that moment are kept in copybackground, and Cursor.Clip confines the
                    ' pointer to the form's client area on screen.
                    If BGClickHandle Then
                        DraggingBG = True
                        BGDragPoint = bgPoint
                        copybackground.position = background.position
                        copybackground.bgsize = background.bgsize
                        Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
                    End If

                Else

                    ' From here on, item hit tests compare in global coordinates; CurveClick gets
                    ' the unsnapped click.
                    screen.ToGlobal(pscreen)
                    screen.ToGlobal(pscreenglobal)
                    CurveClick = pscreenglobal

                    If DebugMode = True Then
                        MsgBox("Global Snapped Point=" & pscreen.ToString, MsgBoxStyle.OkOnly)
                    End If
                    ' Rotation, paste and motif modes take precedence over the current tool, in
                    ' that order.
                    If turning Then
                        If DebugMode = True Then
                            MsgBox("Turning", MsgBoxStyle.OkOnly)
                        End If
                        ' Rotation uses the snapped global point.
                        DoRotateRoundPoint(pscreen)

                        DocumentChanged = True
                    ElseIf Pasting Then
                        If DebugMode = True Then
                            MsgBox("Pasting", MsgBoxStyle.OkOnly)
                        End If
                        'paste selected object base point here (positioned under cursor)
                        If Layers.CurrentLayerActive = True Then
                            If Layers.CurrentLayerLocked = False Then
                                ' Paste items are drawn with the NOTXOR raster op and the True
                                ' argument, and only on an active, unlocked current layer.
                                DrawPasteItems(gr, True, LacePanel.RasterOps.R2_NOTXORPEN)
                                DocumentChanged = True
                            End If
                        End If

                    ElseIf Motifing Then
                        ' Motif mode draws the motif items with the True argument and marks the
                        ' document changed, with no layer test of its own here.
                        DrawMotifItems(gr, True)
                        DocumentChanged = True

                    Else
                        'new item here
                        If CurrentTool = ToolType.TOOL_PICTURE Then
                            ' Cancelling the file dialog leaves the tool unchanged.
                            If OpenBitmapDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                                Exit Sub
                            End If
                            Dim origbmp As Bitmap = Nothing
                            Dim temp_grfx As Graphics = Nothing
                            Try
                                ' The item takes the next GUID, which is advanced at once, so the
                                ' value is used up even if loading the bitmap then fails.
                                Dim gg As New clsLaceItem(Me, GUID, LaceItemType.LACEITEM_PICTURE, pscreen, pscreen)
                                GUID += 1
                                origbmp = New Bitmap(OpenBitmapDialog.FileName)
                                ' The picture spans four units per pixel from the click. Example:
                                ' a 100 by 50 image clicked at (10, 20) ends at (410, 220).
                                gg.EndPt = New Point(pscreen.X + (origbmp.Width * 4), pscreen.Y + (origbmp.Height * 4))
                                ' Pixels are copied into a new bitmap of the same size and the
                                ' file-backed bitmap is disposed. GDI+ keeps an image file locked
                                ' while a Bitmap made from it is alive.
                                gg.Picture = New System.Drawing.Bitmap(origbmp.Width, origbmp.Height)
                                temp_grfx = Graphics.FromImage(gg.Picture)
                                Dim re As New Rectangle(0, 0, origbmp.Width, origbmp.Height)
                                temp_grfx.DrawImage(origbmp, re)
                                origbmp.Dispose()
                                Items.Add(gg)

                                ' After one picture is placed, the tool returns to the pointer and
                                ' the single-select command is checked.
                                CurrentTool = ToolType.TOOL_POINTER
                                CommandToolSingleSelect.Checked = True
                                DocumentChanged = True
                                temp_grfx.Dispose()
                                screen.Refresh()
                            Catch ex As Exception
                                ' Any exception from loading or copying the picture is shown to
                                ' the user with its message instead of leaving the handler.
                                MessageBoxEx.Show(My.Resources.Resources.There_was_an_error_loading_the_picture___ & vbCrLf & vbCrLf & My.Resources.Resources.The_error_was____ & ex.Message, My.Resources.Resources.Error_Loading_Picture__, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Finally
                                ' Finally releases the graphics and the source bitmap on the error
                                ' path as well.
                                If temp_grfx IsNot Nothing Then temp_grfx.Dispose()
                                If origbmp IsNot Nothing Then origbmp.Dispose()
                            End Try
                        ElseIf CurrentTool = ToolType.TOOL_SELECT Then
                            If DebugMode = True Then
                                MsgBox("Selection Tool", MsgBoxStyle.OkOnly)
                            End If
                            MovingActive = False
                            ' Without Ctrl, a new selection box replaces the current selection;
                            ' with Ctrl, the existing selection is kept.
                            If ControlPressed = False And NumSelected() > 0 Then
                                UnselectAll()
                                For Each f As clsLaceItem In Items
                                    f.Moving = False
                                Next
                                screen.Refresh()
                            End If

                            ' The box starts as a zero-size rectangle at the snapped global point,
                            ' and the pointer is clipped to the form while it is drawn.
                            DrawingSelectBox = True
                            SelectBox.left = pscreen.X
                            SelectBox.right = pscreen.X
                            SelectBox.top = pscreen.Y
                            SelectBox.bottom = pscreen.Y
                            Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
                        Else
                            Dim ClickedItem As clsLaceItem = Nothing
                            Dim selectedcount As Long = 0
                            ' The pointer tool, and the dots tool with Shift held, hit-test
                            ' existing items; Shift with dots is how a dot gets deleted further
                            ' down.
                            If CurrentTool = ToolType.TOOL_POINTER Or (CurrentTool = ToolType.TOOL_DOTS AndAlso ShiftPressed = True) Then
                                If DebugMode = True Then
                                    MsgBox("Pointer", MsgBoxStyle.OkOnly)
                                End If
                                'first see if near object start point
                                If NumSelected() > 0 Then
                                    If ControlPressed = False Then
                                        screen.Refresh()
                                    End If
                                End If
                                ' dist2 holds the smallest handle distance found so far. lx is
                                ' dist scaled by screen.GetXF and then squared before it is
                                ' compared with screen.dist3 results. Example: with ScaleFactor 2
                                ' and GetXF 4, lx is 12 and the limit is 144.
                                Dim lastdist = 0.0
                                Dim dist2 As Double = 10000
                                selectedcount = NumSelected()
                                Dim lx = screen.GetXF(Me) * dist
                                lx *= lx
                                ' Items are scanned in list order and later hits can replace
                                ' earlier ones, so the outcome depends on order as well as
                                ' distance. Only items on active, unlocked layers are tested, and
                                ' only while the current layer is active and unlocked.
                                For Each i In Items

                                    If Layers.CurrentLayerActive = True _
                                        And Layers.CurrentLayerLocked = False _
                                        And Layers.Locked(CInt(i.Layer)) = False _
                                        And Layers.Active(CInt(i.Layer)) = True _
                                        Then
                                        'see if clicked in bowl of fan- twist
                                        If i.Type = LaceItemType.LACEITEM_FAN AndAlso i.Selected = True AndAlso selectedcount = 1 AndAlso CurrentTool = ToolType.TOOL_POINTER Then
                                            ' The fan bowl handle is only offered for a single
                                            ' selected fan under the pointer tool. A copy's points
                                            ' are moved into screen coordinates, so the test
                                            ' compares against the raw e.X, e.Y rather than the
                                            ' global click.
                                            Dim j As New clsLaceItem(0)
                                            j.CopyItem(i)

                                            screen.ToScreen(Me, j.StartPt, False)
                                            screen.ToScreen(Me, j.EndPt, False)

                                            ' When control points can be set, half the Bezier
                                            ' length goes to BezPoint and its result to Bezier for
                                            ' X and Y, giving the point midway along the curve. A
                                            ' box GetXF*ScaleFactor wide and GetYF*ScaleFactor
                                            ' high, centred there, is the hit area for
                                            ' SelectedPoint 4.
                                            If j.SetFanControlPoints(Me, j, ScaleFactor) Then
                                                Dim mid_distance = BezLength(j)
                                                mid_distance = mid_distance / 2
                                                Dim middle = BezPoint(mid_distance, j)
                                                Dim midx = Bezier(middle, j.StartPt.X, j.CtrlPt1.X, j.CtrlPt2.X, j.EndPt.X)
                                                Dim midy = Bezier(middle, j.StartPt.Y, j.CtrlPt1.Y, j.CtrlPt2.Y, j.EndPt.Y)
                                                Dim sf2 As Single = CSng(screen.GetXF(Me) * ScaleFactor / 2)
                                                Dim sf2x As Single = CSng(screen.GetYF(Me) * ScaleFactor / 2)
                                                Dim rectSquare = New TRect(CInt(Fix(midx - sf2)), CInt(Fix(midy - sf2x)), CInt(Fix(midx + sf2)), CInt(Fix(midy + sf2x)))
                                                If rectSquare.ToRectangle.Contains(New Point(e.X, e.Y)) Then
                                                    SelectedPoint = 4
                                                    ClickedItem = i
                                                    CurveClick = New Point(pscreenglobal)
                                                    DragSize = i.Size
                                                End If

                                            End If

                                            j = Nothing

                                        End If

                                        ' For a single selected curved gimp, PointOnBez with 300
                                        ' sets CPer, where -1 means the click missed the curve. A
                                        ' hit selects handle 3 and leaves its value in the CPer
                                        ' field.
                                        If i.Type = LaceItemType.LACEITEM_CURVEDGIMP AndAlso i.Selected = True AndAlso selectedcount = 1 AndAlso CurrentTool = ToolType.TOOL_POINTER Then

                                            CPer = screen.PointOnBez(Me, pscreenglobal, i, 300)
                                            If CPer <> -1 Then
                                                SelectedPoint = 3
                                                ClickedItem = i
                                                CurveClick = New Point(pscreenglobal)
                                            End If
                                        End If
                                        ' CheckCurve reports a hit node through the shared
                                        ' SelPoint field. Once one super curve has a hit, later
                                        ' super curves are skipped, and CurveClick takes that
                                        ' node's point rather than the click.
                                        If i.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                                            If CurrentTool = ToolType.TOOL_POINTER Then

                                                If SelPoint = -1 Then 'not already selected a point so look now

                                                    screen.CheckCurve(Me, i, pscreenglobal, False)

                                                    If SelPoint <> -1 Then
                                                        SelectedPoint = 3
                                                        ClickedItem = i
                                                        CurveClick = New Point(i.Elements(SelPoint).Point)
                                                    End If
                                                End If
                                            End If
                                        End If
                                        ' Start-point handle (SelectedPoint 1) for every type
                                        ' except shapes, text and super curves. It wins only if
                                        ' within lx and closer than any handle seen so far, so it
                                        ' can replace an earlier fan bowl or curve hit, since
                                        ' those do not lower dist2.
                                        If i.Type <> LaceItemType.LACEITEM_SHAPE AndAlso i.Type <> LaceItemType.LACEITEM_TEXT AndAlso Not i.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                                            lastdist = screen.dist3(i.StartPt.X, pscreenglobal.X, i.StartPt.Y, pscreenglobal.Y, 0, 0)
                                            If lastdist <= lx Then
                                                If lastdist < dist2 Then
                                                    dist2 = lastdist
                                                    SelectedPoint = 1
                                                    ClickedItem = i
                                                    DragSize = i.Size
                                                End If
                                            End If
                                        End If
                                        ' Text is hit anywhere inside its measured rectangle,
                                        ' computed on a screen-space copy. Setting dist2 to 0
                                        ' stops later distance-based handles from replacing this
                                        ' hit, because they need a strictly smaller distance.
                                        If i.Type = LaceItemType.LACEITEM_TEXT Then
                                            'check if clicked on text
                                            If CurrentTool = ToolType.TOOL_POINTER Then
                                                Dim j As New clsLaceItem(0)
                                                j.CopyItem(i)
                                                screen.ToScreen(Me, j.StartPt, False)
                                                screen.ToScreen(Me, j.EndPt, False)
                                                Dim r As TRect = clsLaceItem.GetTextRect(Me, gr, j, "")
                                                Dim textscreenpoint = New Point(pscreenglobal)
                                                screen.ToScreen(Me, textscreenpoint, False)
                                                If r.ToRectangle.Contains(textscreenpoint) Then
                                                    dist2 = 0
                                                    SelectedPoint = 1
                                                    ClickedItem = i
                                                End If
                                                j = Nothing
                                            End If
                                        End If

                                        ' Pictures have four corner boxes and the body: 1 is the
                                        ' start corner, 2 is end X with start Y, 3 is start X with
                                        ' end Y, 4 is the end corner, and 5 is anywhere inside the
                                        ' rectangle. Corners are tested first, so a click where a
                                        ' box overlaps the body counts as that corner.
                                        If i.Type = LaceItemType.LACEITEM_PICTURE Then
                                            'check if clicked on picture

                                            If CurrentTool = ToolType.TOOL_POINTER Then
                                                Dim j As New clsLaceItem(0)
                                                j.CopyItem(i)
                                                screen.ToScreen(Me, j.StartPt, False)
                                                screen.ToScreen(Me, j.EndPt, False)
                                                Dim r As TRect = New TRect(j.StartPt, j.EndPt)
                                                Dim pointscreenpoint = New Point(pscreenglobal)
                                                screen.ToScreen(Me, pointscreenpoint, False)
                                                Dim corner As Integer = 0
                                                ' The box side is ScaleFactor*2*6+1, with 2 used
                                                ' when ScaleFactor is 0. Example: ScaleFactor 1
                                                ' gives ssf 2 and a 13 pixel box centred on the
                                                ' corner.
                                                Dim ssf As Single = CSng(ScaleFactor * 2)
                                                If ssf = 0 Then ssf = 2
                                                Dim boxlen As Double = ssf * 6 + 1
                                                Dim hb As Rectangle

                                                hb = New Rectangle(CInt(j.StartPt.X - boxlen / 2), CInt(j.StartPt.Y - boxlen / 2), CInt(boxlen), CInt(boxlen))

                                                If corner = 0 And hb.Contains(pointscreenpoint) Then corner = 1
                                                hb = New Rectangle(CInt(j.EndPt.X - boxlen / 2), CInt(j.StartPt.Y - boxlen / 2), CInt(boxlen), CInt(boxlen))
                                                If corner = 0 And hb.Contains(pointscreenpoint) Then corner = 2
                                                hb = New Rectangle(CInt(j.StartPt.X - boxlen / 2), CInt(j.EndPt.Y - boxlen / 2), CInt(boxlen), CInt(boxlen))
                                                If corner = 0 And hb.Contains(pointscreenpoint) Then corner = 3
                                                hb = New Rectangle(CInt(j.EndPt.X - boxlen / 2), CInt(j.EndPt.Y - boxlen / 2), CInt(boxlen), CInt(boxlen))
                                                If corner = 0 And hb.Contains(pointscreenpoint) Then corner = 4
                                                If corner = 0 And r.ToRectangle.Contains(pointscreenpoint) Then corner = 5
                                                ' A picture hit sets dist2 to 0 like text, and
                                                ' SelectedPoint carries the corner number.
                                                If corner > 0 Then
                                                    ClickedItem = i
                                                    dist2 = 0
                                                    SelectedPoint = corner
                                                End If


                                                j = Nothing
                                            End If
                                        End If

                                        ' End-point handle (SelectedPoint 2) for the two-point
                                        ' types listed. It is tested after the start point, so on
                                        ' equal distances the start point stays, because the test
                                        ' needs a strictly smaller distance.
                                        If CurrentTool = ToolType.TOOL_POINTER Then

                                            If i.Type = LaceItemType.LACEITEM_GIMP _
                                                OrElse i.Type = LaceItemType.LACEITEM_ARROW _
                                                OrElse i.Type = LaceItemType.LACEITEM_CURVEDGIMP _
                                                OrElse i.Type = LaceItemType.LACEITEM_LEAF _
                                                OrElse i.Type = LaceItemType.LACEITEM_FAN _
                                                OrElse i.Type = LaceItemType.LACEITEM_SHAPE _
                                            Then
                                                lastdist = screen.dist3(i.EndPt.X, pscreenglobal.X, i.EndPt.Y, pscreenglobal.Y, 0, 0)
                                                If lastdist <= lx Then
                                                    If lastdist < dist2 Then
                                                        dist2 = lastdist
                                                        SelectedPoint = 2
                                                        ClickedItem = i
                                                        DragSize = i.Size
                                                    End If
                                                End If
                                            End If
                                        End If
                                        ' Shape move handle (SelectedPoint 1): the start point for
                                        ' rotated squares, otherwise the top-edge midpoint.
                                        ' Example: a shape from (100, 50) to (200, 150) has its
                                        ' handle at (150, 50), the same point used for DragStart
                                        ' below.
                                        If CurrentTool = ToolType.TOOL_POINTER Then
                                            If i.Type = LaceItemType.LACEITEM_SHAPE Then
                                                If i.Shape = ShapeType.SHAPE_ROTSQUARE Then
                                                    lastdist = screen.dist3(i.StartPt.X, pscreenglobal.X, i.StartPt.Y, pscreenglobal.Y, 0, 0)
                                                Else


                                                    lastdist = screen.dist3(CInt((i.StartPt.X + i.EndPt.X) / 2), pscreenglobal.X, i.StartPt.Y, pscreenglobal.Y, 0, 0)
                                                End If
                                                If lastdist <= lx Then

                                                    If lastdist < dist2 Then
                                                        dist2 = lastdist
                                                        SelectedPoint = 1
                                                        ClickedItem = i
                                                        DragSize = i.Size
                                                    End If

                                                End If

                                            End If
                                        End If
                                    End If

                                Next

                                ' The hit becomes EditItem. A click on an item that is already
                                ' selected starts a drag or a move; a click on an unselected item
                                ' only selects it.
                                If ClickedItem IsNot Nothing Then
                                    EditItem = ClickedItem
                                    If EditItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                                        EditItem.CalculateCurve100Points(Me)
                                    End If
                                    If EditItem.Selected = True AndAlso CurrentTool = ToolType.TOOL_POINTER Then
                                        ' With a single selected picture, a corner (1 to 4)
                                        ' without M starts a resize drag, while the body or M held
                                        ' moves every selected item. UnselectAll follows either
                                        ' way, so the Moving flags, not Selected, record which
                                        ' items move.
                                        If selectedcount = 1 AndAlso EditItem.Type = LaceItemType.LACEITEM_PICTURE Then
                                            If MPressed = False And SelectedPoint <> 5 Then
                                                DraggingActive = True
                                                SaveUndo(ClickedItem, UndoType.UNDO_CHANGE, True)
                                                EditItem.Moving = True
                                            Else
                                                MovingActive = True
                                                ' This picture move path converts DragStart and
                                                ' CurveClick without snapping, unlike the path for
                                                ' other items below.
                                                DragStart = New Point(e.X, e.Y)
                                                CurveClick = New Point(e.X, e.Y)
                                                screen.ToGlobal(DragStart)
                                                screen.ToGlobal(CurveClick)
                                                Dim bstart = True
                                                ' Each selected item is marked Moving and recorded
                                                ' for undo, the first record with True and the rest
                                                ' with False; unselected items are explicitly marked
                                                ' as not moving.
                                                For Each i In Items
                                                    If i.Selected Then
                                                        i.Moving = True
                                                        SaveUndo(i, UndoType.UNDO_CHANGE, bstart)
                                                        bstart = False
                                                    Else
                                                        i.Moving = False
                                                    End If
                                                Next
                                            End If
                                            UnselectAll()
                                        Else
                                            ' A single selected item other than text or a picture,
                                            ' without M, starts dragging the clicked handle. Text,
                                            ' pictures, several selected items or M held instead
                                            ' move the whole selection from snapped start points.
                                            If selectedcount = 1 AndAlso MPressed = False AndAlso EditItem.Type <> LaceItemType.LACEITEM_TEXT AndAlso EditItem.Type <> LaceItemType.LACEITEM_PICTURE Then
                                                DraggingActive = True
                                                SaveUndo(ClickedItem, UndoType.UNDO_CHANGE, True)
                                                UnselectAll()
                                            Else
                                                MovingActive = True
                                                DragStart = New Point(e.X, e.Y)
                                                snap.SnapToGrid(Me, DragStart, False)
                                                CurveClick = New Point(e.X, e.Y)
                                                snap.SnapToGrid(Me, CurveClick, False)
                                                screen.ToGlobal(DragStart)
                                                screen.ToGlobal(CurveClick)
                                                Dim bstart = True
                                                For Each i In Items
                                                    If i.Selected Then
                                                        i.Moving = True
                                                        SaveUndo(i, UndoType.UNDO_CHANGE, bstart)
                                                        bstart = False
                                                    Else
                                                        i.Moving = False
                                                    End If
                                                Next
                                                UnselectAll()
                                            End If
                                        End If
                                    Else
                                        ' Without Ctrl the click replaces the selection; with Ctrl
                                        ' it adds to it. A grouped item pulls in every item with
                                        ' the same GroupID unless Shift is held.
                                        If ControlPressed = False Then
                                            UnselectAll()
                                            selectedcount = 0
                                        End If
                                        EditItem.Selected = True
                                        If EditItem.GroupID <> "" And ShiftPressed = False Then
                                            For Each i In Items
                                                If i.GroupID = EditItem.GroupID Then
                                                    i.Selected = True
                                                End If
                                            Next
                                        End If
                                        ' The size slider's Command is detached while the slider
                                        ' is loaded from the item and reattached afterwards. Rose
                                        ' grounds and tallies show Size and others show Width; a
                                        ' value of zero or less leaves the slider as it was.
                                        parent.sliderPopupChangeSize.Command = Nothing
                                        If EditItem.Type = LaceItemType.LACEITEM_ROSEGROUND Or EditItem.Type = LaceItemType.LACEITEM_TALLY Then
                                            If EditItem.Size > 0 Then
                                                parent.sliderPopupChangeSize.Value = EditItem.Size
                                                parent.sliderPopupChangeSize.Text = My.Resources.Resources.Size_Equals__ & EditItem.Size
                                            End If
                                        Else
                                            If EditItem.Width > 0 Then
                                                parent.sliderPopupChangeSize.Value = EditItem.Width
                                                parent.sliderPopupChangeSize.Text = My.Resources.Resources.Size_Equals__ & EditItem.Width
                                            End If
                                        End If
                                        parent.sliderPopupChangeSize.Command = CommandChangeSize
                                        ' Star shapes keep their point count in TextType and their
                                        ' depth in Size. These are loaded into the star sliders
                                        ' with the commands detached in the same way.
                                        If EditItem.Type = LaceItemType.LACEITEM_SHAPE AndAlso EditItem.Shape = ShapeType.SHAPE_STAR AndAlso CurrentTool = ToolType.TOOL_POINTER Then
                                            parent.SliderStarDepth.Command = Nothing
                                            parent.SliderStarPoints.Command = Nothing

                                            parent.SliderStarPoints.Value = EditItem.TextType
                                            parent.SliderStarDepth.Value = EditItem.Size
                                            parent.SliderStarDepth.Command = CommandStarDepth
                                            parent.SliderStarPoints.Command = CommandStarPoints
                                        End If

                                        ' The node-visibility checkbox is set from the super
                                        ' curve's ShowNodes while its command is detached.
                                        If EditItem.Type = LaceItemType.LACEITEM_SUPERCURVE AndAlso CurrentTool = ToolType.TOOL_POINTER Then
                                            parent.chkShowCurveNodes.Command = Nothing
                                            CommandCurveNodesVisible.Checked = EditItem.ShowNodes
                                            parent.chkShowCurveNodes.Command = CommandCurveNodesVisible
                                        End If
                                        selectedcount += 1
                                    End If
                                    screen.Refresh()

                                End If

                                ' A miss clears EditItem, any move, and the whole selection.
                                If ClickedItem Is Nothing Then

                                    If DebugMode = True Then
                                        MsgBox("Selected Nothing", MsgBoxStyle.OkOnly)
                                    End If

                                    EditItem = Nothing
                                    MovingActive = False
                                    UnselectAll()
                                    screen.Refresh()
                                    selectedcount = 0
                                End If

                                ' Shift with the dots tool deletes a dot: the code above selects
                                ' it, and if it is then the only selected item, each selected item
                                ' is recorded for undo as a delete and removed. Example:
                                ' Shift-clicking an unselected dot with nothing else selected
                                ' removes that dot.
                                If NumSelected() = 1 AndAlso EditItem.Type = LaceItemType.LACEITEM_DOT AndAlso _
                                    CurrentTool = ToolType.TOOL_DOTS AndAlso ShiftPressed = True Then
                                    Dim firstto As Boolean = True
                                    For Each i In Items.Where(Function(i1) i1.Selected)
                                        SaveUndo(i, UndoType.UNDO_DELETE, firstto)
                                        firstto = False
                                    Next
                                    Items.RemoveAll(Function(p) p.Selected)
                                    UnselectAll()
                                    screen.Refresh()
                                End If

                                UpdateStatusBar()

                                ' DragStart is the handle being dragged. That is the start point,
                                ' except a shape's non-end handle, which is its start for rotated
                                ' squares and the top-edge midpoint otherwise, matching the hit
                                ' test above. The end and control points are kept alongside it.
                                If DraggingActive Then
                                    If EditItem.Type <> LaceItemType.LACEITEM_SHAPE OrElse (EditItem.Type = LaceItemType.LACEITEM_SHAPE AndAlso SelectedPoint = 2) Then
                                        DragStart = EditItem.StartPt
                                    Else
                                        If EditItem.Shape = ShapeType.SHAPE_ROTSQUARE Then
                                            DragStart = EditItem.StartPt
                                        Else
                                            DragStart.X = EditItem.StartPt.X + (EditItem.EndPt.X - EditItem.StartPt.X) / 2
                                            DragStart.Y = EditItem.StartPt.Y
                                        End If
                                    End If
                                    DragEnd = EditItem.EndPt
                                    DragCtrl1 = EditItem.CtrlPt1
                                    DragCtrl2 = EditItem.CtrlPt2
                                End If

                                ' The pointer stays clipped to the form for the length of a drag
                                ' or move.
                                If DraggingActive Or MovingActive Then
                                    Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
                                End If

                            End If
                            ' The spider tool clears the selection and starts a selection box like
                            ' the select tool, but refuses with a beep on a locked layer.
                            If CurrentTool = ToolType.TOOL_SPIDER Then
                                'select multiple points
                                If DebugMode = True Then
                                    MsgBox("Spider", MsgBoxStyle.OkOnly)
                                End If
                                If Layers.CurrentLayerLocked = True Then
                                    Beep()
                                    Exit Sub
                                End If
                                UnselectAll()
                                DrawingSelectBox = True
                                SelectBox.left = pscreen.X
                                SelectBox.right = pscreen.X
                                SelectBox.top = pscreen.Y
                                SelectBox.bottom = pscreen.Y
                                Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
                            End If
                            'start new object here
                            If CurrentTool = ToolType.TOOL_LASSOO OrElse
                                CurrentTool = ToolType.TOOL_FREEFILL OrElse
                                CurrentTool = ToolType.TOOL_SUPERCURVE OrElse
                                CurrentTool = ToolType.TOOL_TRAILARTIST OrElse
                                CurrentTool = ToolType.TOOL_FREEHANDARTIST Then

                                ' Curve tools only start or extend a curve when the click did not
                                ' begin a drag or move of an existing item.
                                If DraggingActive = False And MovingActive = False Then
                                    If DebugMode = True Then
                                        MsgBox("Start Curve Drawing", MsgBoxStyle.OkOnly)
                                    End If
                                    If Layers.CurrentLayerLocked = True Then
                                        Beep()
                                        Exit Sub
                                    End If
                                    ' While a curve is being added, each click fixes the current
                                    ' point and opens the next slot as a copy of it. The index
                                    ' stops at 999, which ends the curve, so AddCurve is never
                                    ' written past index 999.
                                    If AddingCurve Then
                                        AddCurveIndex += 1
                                        If AddCurveIndex = 999 Then
                                            AddingCurve = False
                                        Else
                                            AddCurve(AddCurveIndex + 1) = New Point(AddCurve(AddCurveIndex))
                                        End If
                                    Else

                                        ' A new lasso or fill outline clears LassooList and,
                                        ' without Ctrl, the old selection.
                                        If CurrentTool = ToolType.TOOL_LASSOO Or CurrentTool = ToolType.TOOL_FREEFILL Then
                                            LassooList.Clear()
                                            If ControlPressed = False And NumSelected() > 0 Then
                                                UnselectAll()
                                                screen.Refresh()
                                            End If
                                        End If
                                        ' A new curve starts with slots 0 and 1 both at the
                                        ' snapped click.
                                        AddCurveIndex = 0
                                        AddCurve(AddCurveIndex) = New Point(pscreen)
                                        AddCurve(AddCurveIndex + 1) = New Point(pscreen)
                                        AddingCurve = True
                                        Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
                                    End If

                                End If
                            Else

                                'single click or tap type items
                                If ((CurrentTool = ToolType.TOOL_DOTS AndAlso ShiftPressed = False) Or
                                    CurrentTool = ToolType.TOOL_TALLY) OrElse
                                    CurrentTool = ToolType.TOOL_ROSEGROUND Then
                                    If DebugMode = True Then
                                        MsgBox("Single Click Element", MsgBoxStyle.OkOnly)
                                    End If
                                    If Layers.CurrentLayerLocked = True Then
                                        Beep()
                                        Exit Sub
                                    End If
                                    ' Dots, tallies and rose grounds are placed with one click.
                                    ' The tool value is stored as the item type, so these ToolType
                                    ' values must equal the matching LaceItemType values.
                                    Dim i As New clsLaceItem(GUID)
                                    GUID += 1
                                    i.Type = CurrentTool
                                    i.StartPt = pscreen
                                    i.EndPt = pscreen
                                    i.Size = 1


                                    ' Start and end are the same point. Colour comes from Colours
                                    ' per tool; tallies and rose grounds take their sizes from
                                    ' Draw, while dots keep size 1.
                                    Select Case CurrentTool
                                        Case ToolType.TOOL_DOTS
                                            i.Colour = Colours.Dot
                                        Case ToolType.TOOL_TALLY
                                            i.Colour = Colours.Tally
                                            i.Size = Draw.TallySize
                                        Case ToolType.TOOL_ROSEGROUND
                                            i.Colour = Colours.Rose
                                            i.Size = Draw.RosegroundSize
                                    End Select
                                    i.Layer = Layers.CurrentLayer
                                    i.Selected = False
                                    screen.ItemSameCheck(i)
                                    ' On any grid but Polar, a rose ground gets a fresh GUID
                                    ' string as its GroupID. This ID is shared with the four dots
                                    ' and lines added below, so clicking any of them later selects
                                    ' the whole group.
                                    If CurrentTool = ToolType.TOOL_ROSEGROUND And Grid.Type <> GridType.Polar Then
                                        i.GroupID = System.Guid.NewGuid.ToString
                                    End If
                                    Items.Add(i)
                                    DocumentChanged = True
                                    ' The new item is the first undo record of the click and is
                                    ' drawn at once with the copy raster op instead of waiting for
                                    ' a refresh.
                                    SaveUndo(i, UndoType.UNDO_ADD, True)
                                    i.DrawItem(Me, gr, LacePanel.RasterOps.R2_COPYPEN)

                                    If CurrentTool = ToolType.TOOL_ROSEGROUND And Grid.Type <> GridType.Polar Then
                                        'it's a Rosegound group - add four holes around it
                                        Dim dot1 As New clsLaceItem(GUID)
                                        ' Four dots sit 6 times screen.GetYF above and below, and
                                        ' 6 times GetXF left and right, of the click. Example: a
                                        ' click at (100, 100) with both factors 2 gives (100, 88),
                                        ' (100, 112), (88, 100) and (112, 100).
                                        GUID += 1
                                        dot1.Layer = Layers.CurrentLayer
                                        dot1.Type = LaceItemType.LACEITEM_DOT
                                        dot1.Size = 1
                                        dot1.Colour = Colours.Dot
                                        dot1.StartPt = pscreen
                                        dot1.StartPt.Y -= screen.GetYF(Me) * 6
                                        dot1.EndPt = dot1.StartPt
                                        screen.ItemSameCheck(dot1)
                                        dot1.GroupID = i.GroupID
                                        Items.Add(dot1)
                                        SaveUndo(dot1, UndoType.UNDO_ADD, False)
                                        dot1.DrawItem(Me, gr, LacePanel.RasterOps.R2_COPYPEN)

                                        ' dot2 to dot4 are built from dot1, then given their own
                                        ' IDs, points and GroupID; every undo record after the
                                        ' rose ground itself passes False.
                                        Dim dot2 As New clsLaceItem(dot1)
                                        dot2.ID = GUID
                                        GUID += 1
                                        dot2.StartPt = pscreen
                                        dot2.StartPt.Y += screen.GetYF(Me) * 6
                                        dot2.EndPt = dot2.StartPt
                                        screen.ItemSameCheck(dot2)
                                        dot2.GroupID = i.GroupID
                                        Items.Add(dot2)
                                        SaveUndo(dot2, UndoType.UNDO_ADD, False)
                                        dot2.DrawItem(Me, gr, LacePanel.RasterOps.R2_COPYPEN)

                                        Dim dot3 As New clsLaceItem(dot1)
                                        dot3.ID = GUID
                                        GUID += 1
                                        dot3.StartPt = pscreen
                                        dot3.StartPt.X -= screen.GetXF(Me) * 6
                                        dot3.EndPt = dot3.StartPt
                                        dot3.GroupID = i.GroupID
                                        screen.ItemSameCheck(dot3)
                                        Items.Add(dot3)
                                        SaveUndo(dot3, UndoType.UNDO_ADD, False)
                                        dot3.DrawItem(Me, gr, LacePanel.RasterOps.R2_COPYPEN)

                                        Dim dot4 As New clsLaceItem(dot1)
                                        dot4.ID = GUID
                                        GUID += 1
                                        dot4.StartPt = pscreen
                                        dot4.StartPt.X += screen.GetXF(Me) * 6
                                        dot4.EndPt = dot4.StartPt
                                        dot4.GroupID = i.GroupID
                                        screen.ItemSameCheck(dot4)
                                        Items.Add(dot4)
                                        SaveUndo(dot4, UndoType.UNDO_ADD, False)
                                        dot4.DrawItem(Me, gr, LacePanel.RasterOps.R2_COPYPEN)

                                        ' Four lines join top to left, top to right, left to
                                        ' bottom and right to bottom, closing a diamond around the
                                        ' centre.
                                        screen.AddRoseGroundLine(gr, dot1.StartPt, dot3.StartPt, i.GroupID)
                                        screen.AddRoseGroundLine(gr, dot1.StartPt, dot4.StartPt, i.GroupID)
                                        screen.AddRoseGroundLine(gr, dot3.StartPt, dot2.StartPt, i.GroupID)
                                        screen.AddRoseGroundLine(gr, dot4.StartPt, dot2.StartPt, i.GroupID)


                                    End If

                                End If

                                'start drawing two point items here
                                If CurrentTool = ToolType.TOOL_FILL OrElse
                                    CurrentTool = ToolType.TOOL_GIMP OrElse
                                    CurrentTool = ToolType.TOOL_ARROW OrElse
                                    CurrentTool = ToolType.TOOL_CURVEDGIMP OrElse
                                    CurrentTool = ToolType.TOOL_FAN OrElse
                                    CurrentTool = ToolType.TOOL_LEAF OrElse
                                    CurrentTool = ToolType.TOOL_SHAPE Then
                                    If DebugMode = True Then
                                        MsgBox("Start 2 point element ", MsgBoxStyle.OkOnly)
                                    End If
                                    If Layers.CurrentLayerLocked = True Then
                                        Beep()
                                        Exit Sub
                                    End If
                                    ' Two-point items are not created here; the press only sets
                                    ' both drag points to the snapped click and sets
                                    ' DrawingActive.
                                    DragStart = pscreen
                                    DragEnd = pscreen
                                    DrawingActive = True
                                    Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
                                End If


                                'single click or tap type items
                                If CurrentTool = ToolType.TOOL_TEXT Then
                                    If DebugMode = True Then
                                        MsgBox("Text", MsgBoxStyle.OkOnly)
                                    End If
                                    If Layers.CurrentLayerLocked = True Then
                                        Beep()
                                        Exit Sub
                                    End If
                                    ' Text comes from a dialog given this document and the main
                                    ' form. Cancel or empty text adds nothing, and the dialog is
                                    ' disposed on both paths.
                                    Dim f As New Forms.FrmAddText
                                    f.Doc = Me
                                    f.Fmain = parent
                                    f.Seltext = ""
                                    If f.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                                        f.Dispose()
                                        Exit Sub
                                    End If
                                    If f.Seltext <> "" Then
                                        DocumentChanged = True

                                        Dim i As New clsLaceItem(GUID)
                                        GUID += 1
                                        i.Type = LaceItemType.LACEITEM_TEXT
                                        i.StartPt = pscreen
                                        i.EndPt = pscreen
                                        ' TextType 1 marks watermark text and 0 marks plain text.
                                        If f.Selwatermark = True Then
                                            i.TextType = 1
                                        Else
                                            i.TextType = 0
                                        End If
                                        i.Colour = f.Selcolour
                                        i.Size = f.Selfontsize
                                        i.Layer = Layers.CurrentLayer
                                        i.Selected = False
                                        i.TextAlign = f.Selalign
                                        i.Text = f.Seltext
                                        i.TextFontFace = f.Selfontname
                                        ' The style starts from its default value, and Bold and
                                        ' Italic flags are ORed in from the dialog.
                                        i.TextFontStyle = Nothing
                                        If f.Selfontbold = True Then
                                            i.TextFontStyle = i.TextFontStyle Or FontStyle.Bold
                                        End If
                                        If f.Selfontitalic = True Then
                                            i.TextFontStyle = i.TextFontStyle Or FontStyle.Italic
                                        End If
                                        Items.Add(i)
                                        SaveUndo(i, UndoType.UNDO_ADD, True)
                                        screen.Refresh()
                                    End If
                                    f.Dispose()
                                End If

                            End If
                        End If
                    End If
                End If
            End If
        Finally
            ' Runs on every exit, including each Exit Sub above.
            gr.Dispose()
        End Try

    End Sub

#End Region

End Class
