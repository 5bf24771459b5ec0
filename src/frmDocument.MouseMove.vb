' Handles mouse movement over a lace document by dispatching on whichever interactive mode is
' active. Each branch gives rubber-band feedback with XOR drawing (R2_NOTXORPEN): the previous
' ghost is drawn again to erase it, and then the new one is drawn. It also keeps the status-bar
' coordinates and the global mouse position up to date. The modes are dragging the origin or a
' guideline, hovering over or dragging the background image, pasting, placing a motif, drawing a
' select box, adding free curves, drawing or editing one item, and moving the selected items. The
' other document handlers set the mode flags and drag fields that this method reads and updates.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D
Imports System.Object
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Receives client coordinates in e. Each mode branch returns early, so at most one feedback
    ''' branch after the guideline block runs per event.
    ''' </summary>
    Public Sub DocMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)

        ' Assumes the parent form is frmMain, because f is dereferenced straight away. Making the
        ' document the active control keeps keyboard focus here while the mouse moves.
        Dim f As frmMain = TryCast(ParentForm, frmMain)
        f.ActiveControl = Me
        Dim cp, mp, lp, cpg As Point
        Dim halfWidth, itemHeight As Integer
        Dim side As Integer

        ' The mode cursors are set first, so later branches can still override the cursor, for
        ' example to Hand or to a sizing cursor.
        If Me.DrawingTwists Then
            SetTwistCursor()
        End If
        If Me.Pasting Then SetPasteCursor()
        If Me.turning Then SetRotateCursor()
        If Me.Motifing Then SetMotifCursor()

        cp = New Point(e.X, e.Y)

        ' The canvas is created once per event and disposed when the Using block ends, including
        ' on every early Exit Sub inside it.
        Using objCanvas As Graphics = screen.CreateGraphics
            Dim area As Rectangle = New Rectangle
            area = screen.ClientRectangle
            ' Origin and guideline drags draw dotted XOR lines across the whole client area. An
            ' OriginDragPoint.X of -1 means no line has been drawn yet, so the erase step is
            ' skipped.
            If Me.DraggingOrigin = True Or Me.DraggingGuideline = True Then
                Dim startpt, endpt As Point
                ' Keeps the cursor inside the document while the origin or a guideline is being
                ' dragged.
                System.Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
                Me.Cursor = Cursors.Hand
                lp = New Point(cp.X, cp.Y)
                screen.ToGlobal(lp)
                ' The origin drag uses a red crosshair. The old horizontal and vertical lines at
                ' OriginDragPoint are XOR-drawn to erase them, then new ones are drawn at the
                ' cursor.
                If Me.DraggingOrigin = True Then
                    If Not screen.OriginDragPoint.X = -1 Then
                        startpt = New Point(area.Left, screen.OriginDragPoint.Y)
                        endpt = New Point(area.Right, screen.OriginDragPoint.Y)
                        screen.GDI_DrawLine(objCanvas, Pens.Red, startpt, endpt, LacePanel.RasterOps.R2_NOTXORPEN, LacePanel.PenStyles.PS_DOT)
                        startpt = New Point(screen.OriginDragPoint.X, area.Top)
                        endpt = New Point(screen.OriginDragPoint.X, area.Bottom)
                        screen.GDI_DrawLine(objCanvas, Pens.Red, startpt, endpt, LacePanel.RasterOps.R2_NOTXORPEN, LacePanel.PenStyles.PS_DOT)
                    End If
                    startpt = New Point(area.Left, e.Y)
                    endpt = New Point(area.Right, e.Y)
                    screen.GDI_DrawLine(objCanvas, Pens.Red, startpt, endpt, LacePanel.RasterOps.R2_NOTXORPEN, LacePanel.PenStyles.PS_DOT)
                    startpt = New Point(e.X, area.Top)
                    endpt = New Point(e.X, area.Bottom)
                    screen.GDI_DrawLine(objCanvas, Pens.Red, startpt, endpt, LacePanel.RasterOps.R2_NOTXORPEN, LacePanel.PenStyles.PS_DOT)
                    ' Stores the current mouse position so the next event can erase exactly the
                    ' crosshair drawn here.
                    screen.OriginDragPoint = New Point(e.X, e.Y)
                    DocumentChanged = True
                Else
                    ' A negative X picks a horizontal guideline (xy = 0) at the cursor's Y and
                    ' flips the sign of cp.X. Otherwise a vertical guideline at the cursor's X is
                    ' drawn and the sign of cp.Y is flipped.
                    Dim xy As Integer
                    If e.X < 0 Then
                        xy = 0
                        cp.X = cp.X * -1
                    Else
                        xy = 1
                        cp.Y = cp.Y * -1
                    End If
                    ' Erases the previous guideline, only along the axis that matches the current
                    ' orientation.
                    If Not screen.OriginDragPoint.X = -1 Then
                        If xy = 0 Then
                            startpt = New Point(area.Left, screen.OriginDragPoint.Y)
                            endpt = New Point(area.Right, screen.OriginDragPoint.Y)
                        Else
                            startpt = New Point(screen.OriginDragPoint.X, area.Top)
                            endpt = New Point(screen.OriginDragPoint.X, area.Bottom)
                        End If
                        screen.GDI_DrawLine(objCanvas, Pens.Black, startpt, endpt, LacePanel.RasterOps.R2_NOTXORPEN, LacePanel.PenStyles.PS_DOT)
                    End If
                    If xy = 0 Then
                        startpt = New Point(area.Left, cp.Y)
                        endpt = New Point(area.Right, cp.Y)
                    Else
                        startpt = New Point(cp.X, area.Top)
                        endpt = New Point(cp.X, area.Bottom)
                    End If
                    screen.GDI_DrawLine(objCanvas, Pens.Black, startpt, endpt, LacePanel.RasterOps.R2_NOTXORPEN, LacePanel.PenStyles.PS_DOT)
                    ' The stored point includes the sign flip, so the erase on the next event hits
                    ' the same line.
                    screen.OriginDragPoint = New Point(cp.X, cp.Y)
                    DocumentChanged = True
                End If
            End If


            ' mp is the unsnapped mouse position in global (document) coordinates. It drives
            ' background handle hit-testing and is kept in LastMousePos for other handlers.
            mp = New Point(cp.X, cp.Y)
            screen.ToGlobal(mp)
            screen.LastMousePos = New Point(mp)
            cpg = New Point(mp)

            ' SnapIsGlobal must be set around this call only, so that cpg is snapped in global
            ' terms. The later SnapToGrid call on cp then snaps in the untransformed mode.
            Me.SnapIsGlobal = True
            SnapToGrid(Me, cpg, False)
            Me.SnapIsGlobal = False
            ' The status bar shows the snapped global position, not the raw mouse position.
            f.lblStatusX.Text = "X: " & CStr(cpg.X)
            f.lblStatusY.Text = "Y:" & CStr(cpg.Y)

            ' cp is snapped before it is converted to global coordinates further down. The select
            ' box, the curve and the item branches therefore use this snapped point.
            SnapToGrid(Me, cp, False)

            Dim XYret As Boolean
            Dim i As Integer

            ' Hover hit-testing for the background tool runs only while the background is not
            ' being dragged and an image is loaded. BGClickHandle records which part a later press
            ' will grab.
            If CurrentTool = ToolType.TOOL_BGADJUST And Me.DraggingBG = False And background.image IsNot Nothing Then
                Dim selrect, arect As Rectangle
                selrect = background.GetBGBoundingBox
                BGClickHandle = 0
                ' Handles 1 to 8 are tested in order. If handle rectangles overlap, the highest
                ' matching number wins.
                For i = 1 To 8
                    arect = background.GetHandleRect(Me, selrect, i, 108)
                    If arect.Contains(mp) Then
                        BGClickHandle = i
                    End If
                Next
                XYret = False
                ' Under Option Strict Off a nonzero handle number counts as True. Corner handles 1
                ' and 3 share a diagonal cursor, 2 and 4 the other diagonal, 5 and 7 are vertical
                ' edges, and 6 and 8 are horizontal edges.
                If BGClickHandle Then
                    Select Case BGClickHandle
                        Case 1, 3
                            Me.Cursor = Cursors.SizeNWSE
                            XYret = True
                        Case 2, 4
                            Me.Cursor = Cursors.SizeNESW
                            XYret = True
                        Case 5, 7
                            Me.Cursor = Cursors.SizeNS
                            XYret = True
                        Case 6, 8
                            Me.Cursor = Cursors.SizeWE
                            XYret = True
                    End Select
                End If
                'If it's in the rectangle, set to move mode
                If BGClickHandle = 0 Then
                    If selrect.Contains(mp) Then
                        Me.Cursor = Cursors.SizeAll
                        ' Handle 9 means the press will move the whole image rather than resize
                        ' it.
                        BGClickHandle = 9
                        XYret = True
                    End If
                End If
                ' Falls back to the arrow cursor when the mouse is over neither a handle nor the
                ' image.
                If Not XYret Then
                    Me.Cursor = Cursors.Arrow
                End If
            End If


            Dim dragX As Single
            Dim dx, dy As Integer
            Dim origwidth, origheight As Integer
            Dim aspectRatio As Double
            Dim yx As Single
            Dim cc, cd As Integer

            Dim rawSize As Single
            Dim squareSide As Integer

            'image adjust
            If Me.DraggingBG Then
                ' A move drag offsets the position saved in copybackground by the mouse travel
                ' since BGDragPoint. Each event is therefore computed from the drag start, so
                ' rounding does not accumulate.
                If Me.BGClickHandle = 9 Then
                    dragX = mp.X - Me.BGDragPoint.X
                    dy = mp.Y - Me.BGDragPoint.Y
                    background.position.X = Me.copybackground.position.X + dragX
                    background.position.Y = Me.copybackground.position.Y + dy
                    Me.DocumentChanged = True
                    Me.screen.Refresh()
                Else
                    ' Height over width, used by the corner handles to keep proportions. Edge
                    ' handles 5 to 8 change a single dimension.
                    aspectRatio = background.bgsize.Height / background.bgsize.Width
                    Select Case Me.BGClickHandle

                        ' Top edge: the bottom edge stays fixed and the top follows the mouse.
                        ' Every resize case ignores a new size of 10 or less, so the image cannot
                        ' collapse or flip.
                        Case 5
                            origheight = background.position.Y + background.bgsize.Height
                            cc = mp.Y
                            dy = origheight - cc
                            If dy > 10 Then
                                background.bgsize.Height = dy
                                background.position.Y = cc
                            End If
                        ' Bottom edge: the height is the mouse Y minus the top, rounded half up
                        ' for positive values.
                        Case 7
                            yx = mp.Y - background.position.Y
                            dy = CInt(Fix(yx + 0.5))
                            If dy > 10 Then background.bgsize.Height = dy
                        ' Left edge: the right edge stays fixed at position.X + width and the left
                        ' follows the mouse X.
                        Case 8
                            origwidth = background.position.X + background.bgsize.Width
                            cd = mp.X
                            dx = origwidth - cd
                            If dx > 10 Then
                                background.bgsize.Width = dx
                                background.position.X = cd
                            End If
                        ' Right edge: only the width changes, and the left stays put.
                        Case 6
                            yx = mp.X - background.position.X
                            dx = CInt(Fix(yx + 0.5))
                            If dx > 10 Then
                                background.bgsize.Width = dx
                            End If
                        ' Top-left corner: the bottom-right stays fixed. For example, at position
                        ' (100,50), size 200x100 (ratio 0.5) and mouse X 60: origwidth 300, dx
                        ' 240, dy 120, so the new position is (60,30) and the size 240x120.
                        Case 1
                            origwidth = background.position.X + background.bgsize.Width
                            origheight = background.position.Y + background.bgsize.Height
                            cd = mp.X
                            dx = origwidth - cd
                            If (dx > 10) Then
                                background.bgsize.Width = dx
                                yx = dx * aspectRatio
                                dy = CInt(Fix(yx + 0.5))
                                background.position.X = cd
                                background.bgsize.Height = dy
                                background.position.Y = origheight - dy
                            End If
                        ' Bottom-right corner: the position stays and the width follows the mouse.
                        ' The height is derived from the width by the ratio.
                        Case 3
                            yx = mp.X - background.position.X
                            dx = CInt(Fix(yx + 0.5))
                            If dx > 10 Then
                                background.bgsize.Width = dx
                                yx = dx * aspectRatio
                                dy = CInt(Fix(yx + 0.5))
                                background.bgsize.Height = dy
                            End If
                        ' Bottom-left corner: the right edge and the top stay fixed, and the
                        ' height follows from the new width.
                        Case 4
                            origwidth = background.position.X + background.bgsize.Width
                            dx = origwidth - mp.X
                            If dx > 10 Then
                                background.bgsize.Width = dx
                                yx = dx * aspectRatio
                                dy = CInt(Fix(yx + 0.5))
                                background.position.X = mp.X
                                background.bgsize.Height = dy
                            End If
                        ' Top-right corner: driven by the vertical distance instead. The width is
                        ' the height divided by the ratio, and the bottom edge stays fixed.
                        Case 2
                            origheight = background.position.Y + background.bgsize.Height
                            dy = origheight - mp.Y
                            If dy > 10 Then
                                background.bgsize.Height = dy
                                yx = dy / aspectRatio
                                dx = CInt(Fix(yx + 0.5))
                                background.position.Y = mp.Y
                                background.bgsize.Width = dx
                            End If
                    End Select

                    Me.DocumentChanged = True
                    Me.screen.Refresh()

                End If

                Exit Sub
            End If


            ' While pasting, the ghost of the pasted items follows the snapped global cursor. The
            ' old ghost is XOR-erased unless PastePoint.X is -1, meaning nothing has been drawn
            ' yet.
            If Me.Pasting Then
                If Not (Me.PastePoint.X = -1) Then
                    Me.DrawPasteItems(objCanvas, False, LacePanel.RasterOps.R2_NOTXORPEN)
                End If
                Me.PastePoint = New Point(cpg)
                Me.DrawPasteItems(objCanvas, False, LacePanel.RasterOps.R2_NOTXORPEN)
                Exit Sub
            End If
            ' Motif placement works the same way as pasting, using MotifPoint and DrawMotifItems.
            If Me.Motifing Then
                If Not (Me.MotifPoint.X = -1) Then
                    Me.DrawMotifItems(objCanvas, False)
                End If
                Me.MotifPoint = New Point(cpg)
                Me.DrawMotifItems(objCanvas, False)
                Exit Sub
            End If

            ' With no drawing, dragging, selecting, curve-adding or moving in progress, nothing
            ' more needs drawing.
            If (Me.AddingCurve = False) And (Me.DrawingSelectBox = False) And (Me.DraggingActive = False) And (Me.DrawingActive = False) And (Me.MovingActive = False) Then
                Exit Sub
            End If

            ' From here on cp is in global coordinates, matching the stored item points and drag
            ' fields.
            screen.ToGlobal(cp)

            ' The select box is redrawn only when its moving corner actually changes. Redrawing an
            ' unchanged box would erase it, because XOR drawing toggles.
            If Me.DrawingSelectBox Then
                If Not (cp.X = Me.SelectBox.right) Or Not (cp.Y = Me.SelectBox.bottom) Then
                    ' The spider tool shows its own figure in place of a rectangle. It is erased
                    ' and redrawn the same way.
                    If CurrentTool = ToolType.TOOL_SPIDER Then
                        Me.screen.DrawSpider(objCanvas, False)
                    Else
                        Me.screen.DrawSelectBox(objCanvas)
                    End If
                    Me.SelectBox.right = cp.X
                    Me.SelectBox.bottom = cp.Y
                    If CurrentTool = ToolType.TOOL_SPIDER Then
                        Me.screen.DrawSpider(objCanvas, False)
                    Else
                        screen.DrawSelectBox(objCanvas)
                    End If
                End If
                Exit Sub
            End If

            Dim et As New clsLaceItem(0)

            ' The free-curve tools rubber-band a straight segment from the last fixed point
            ' AddCurve(AddCurveIndex) to the floating point at AddCurveIndex + 1.
            If (CurrentTool = ToolType.TOOL_LASSOO) Or (CurrentTool = ToolType.TOOL_FREEFILL) Or (CurrentTool = ToolType.TOOL_SUPERCURVE) Or (CurrentTool = ToolType.TOOL_TRAILARTIST) Or (CurrentTool = ToolType.TOOL_FREEHANDARTIST) Then
                If Me.AddingCurve Then
                    ' Does nothing unless the cursor has left the floating point.
                    If cp.X <> Me.AddCurve(Me.AddCurveIndex + 1).X Or cp.Y <> Me.AddCurve(Me.AddCurveIndex + 1).Y Then
                        ' Lasso and free-fill segments are thin black guide lines. The other tools
                        ' preview with their own width and colour.
                        et.Type = LaceItemType.LACEITEM_GIMP
                        If CurrentTool = ToolType.TOOL_LASSOO OrElse CurrentTool = ToolType.TOOL_FREEFILL Then
                            et.Type = LaceItemType.LACEITEM_LASSOO
                            et.Width = 1
                            et.Colour = Color.Black
                        Else
                            If CurrentTool = ToolType.TOOL_SUPERCURVE Then
                                et.Width = Draw.SmoothWidth
                                et.Colour = Colours.SmoothCurve
                            Else
                                et.Width = Draw.GimpWidth
                                et.Colour = Colours.Gimp
                            End If
                        End If

                        ' Erases the old segment, moves the floating point to the cursor, and
                        ' draws the new segment.
                        et.StartPt = Me.AddCurve(Me.AddCurveIndex)
                        et.EndPt = Me.AddCurve(Me.AddCurveIndex + 1)
                        et.DrawItem(Me, objCanvas, LacePanel.RasterOps.R2_NOTXORPEN)
                        Me.AddCurve(Me.AddCurveIndex + 1) = cp
                        et.EndPt = Me.AddCurve(Me.AddCurveIndex + 1)
                        et.DrawItem(Me, objCanvas, LacePanel.RasterOps.R2_NOTXORPEN)
                        Dim oldstyle As Boolean
                        ' With the old draw method, supercurve points are not committed here. The
                        ' same applies to the trail and freehand artist tools.
                        oldstyle = f.gPrefs.UseOldCurveDrawMethod
                        'if using other curve draw mode for supercurve then don't do this
                        If (((CurrentTool = ToolType.TOOL_SUPERCURVE) And (oldstyle = False)) OrElse CurrentTool = ToolType.TOOL_LASSOO) OrElse CurrentTool = ToolType.TOOL_FREEFILL Then

                            Dim curdist As Double
                            ' dist3 takes the coordinates in x1, x2, y1, y2 order, with both z
                            ' values zero. Only a value over 500 fixes the floating point as a new
                            ' vertex.
                            curdist = screen.dist3(Me.AddCurve(Me.AddCurveIndex).X, cp.X, Me.AddCurve(Me.AddCurveIndex).Y, cp.Y, 0, 0)
                            If curdist > 500 Then
                                Me.AddCurveIndex += 1
                                ' Index 999 ends the curve: the cursor clip is released, adding
                                ' stops, and DoAddCurve builds the result. Otherwise the next
                                ' floating point starts on top of the new vertex.
                                If Me.AddCurveIndex = 999 Then
                                    System.Windows.Forms.Cursor.Clip = New Rectangle
                                    Me.AddingCurve = False
                                    DoAddCurve()
                                Else
                                    Me.AddCurve(Me.AddCurveIndex + 1) = Me.AddCurve(Me.AddCurveIndex)
                                End If
                            End If
                        End If
                    End If
                End If
                Exit Sub
            End If

            ' When the dragged start or end point has not moved, the redraw is skipped so the XOR
            ' preview does not toggle for nothing.
            If Me.SelectedPoint = 1 Then
                If cp.X = Me.DragStart.X And cp.Y = Me.DragStart.Y Then
                    Exit Sub
                End If
            End If

            If Me.SelectedPoint = 2 Then
                If cp.X = Me.DragEnd.X And cp.Y = Me.DragEnd.Y Then
                    Exit Sub
                End If
            End If

            Dim l As Integer
            Dim k As Integer
            l = 0
            k = 0

            ' The preview is drawn twice. et is first built from the drag fields as they were
            ' after the previous event and drawn to erase the old ghost. The drag fields are then
            ' updated from cp, and et is rebuilt and drawn again.
            If Me.DrawingActive Or Me.DraggingActive Then
                halfWidth = 0
                itemHeight = 0
                ' halfWidth and itemHeight keep the edited item's size. They are used below when a
                ' shape is moved by its start point rather than resized. Supercurves leave both at
                ' zero.
                If Not (Me.EditItem Is Nothing) Then
                    If Me.EditItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then

                    Else
                        halfWidth = CInt((Me.EditItem.EndPt.X - Me.EditItem.StartPt.X) / 2)
                        itemHeight = Me.EditItem.EndPt.Y - Me.EditItem.StartPt.Y
                        et.Colour = Me.Colours.Gimp
                    End If
                End If

                If Me.DrawingActive Then
                    ' The tool value is cast straight to an item type, so this only works for
                    ' tools whose enum values match item types. Curved gimps preview as gimps and
                    ' stars as shapes.
                    et.Type = CType(Me.CurrentTool, LaceItemType)
                    If et.Type = LaceItemType.LACEITEM_CURVEDGIMP Then et.Type = LaceItemType.LACEITEM_GIMP
                    If et.Type = LaceItemType.LACEITEM_STAR Then et.Type = LaceItemType.LACEITEM_SHAPE
                    Select Case Me.CurrentTool
                        Case ToolType.TOOL_GIMP
                            et.Width = Me.Draw.GimpWidth
                            et.Colour = Me.Colours.Gimp

                        Case ToolType.TOOL_ARROW
                            et.Width = Me.Draw.ArrowWidth
                            et.Colour = Me.Colours.Arrow

                            et.Size = Me.Draw.ArrowSize
                        Case ToolType.TOOL_LEAF
                            et.Width = Me.Draw.LeafWidth
                            et.Colour = Me.Colours.Leaf

                        Case ToolType.TOOL_CURVEDGIMP
                            et.Width = Me.Draw.CurvedGimpWidth
                            et.Colour = Me.Colours.CurvedGimp

                        ' Shapes and fills carry the current shape. Stars also take the depth and
                        ' the number of points from the preferences, in Size and TextType.
                        Case ToolType.TOOL_SHAPE, ToolType.TOOL_FILL
                            et.Shape = Me.CurrentShape
                            et.Width = Me.Draw.GimpWidth
                            et.Colour = Me.Colours.Gimp

                            If Me.CurrentShape = ShapeType.SHAPE_STAR Then
                                et.Size = f.gPrefs.StarDepth
                                et.TextType = f.gPrefs.StarPoints
                            End If

                        Case ToolType.TOOL_FAN
                            et.Width = Me.Draw.CurvedGimpWidth
                            et.Colour = Me.Colours.CurvedGimp

                            ' Fan depth is stored in Size multiplied by 10.
                            et.Size = Me.Draw.FanDepth * 10

                        Case ToolType.TOOL_TALLY

                        Case ToolType.TOOL_ROSEGROUND

                        Case ToolType.TOOL_TEXT

                    End Select
                Else
                    ' When dragging an existing item, the preview starts as a copy of the item
                    ' being edited.
                    et.CopyItem(EditItem)
                End If

                If Me.DrawingActive Then
                    If (Me.CurrentTool = ToolType.TOOL_SHAPE) Or (Me.CurrentTool = ToolType.TOOL_FILL) Then
                        ' Control constrains shapes to a square. For example, a start at (10,20)
                        ' and an end X of 50 give side 40 and an end at (50,60).
                        If Me.ControlPressed = False Then
                            et.StartPt = Me.DragStart
                            et.EndPt = Me.DragEnd
                            et.CtrlPt1 = Me.DragCtrl1
                            et.CtrlPt2 = Me.DragCtrl2
                        Else
                            et.StartPt = Me.DragStart
                            et.EndPt.X = Me.DragEnd.X
                            side = Me.DragEnd.X - Me.DragStart.X
                            et.EndPt.Y = Me.DragStart.Y + side
                        End If
                    Else
                        et.StartPt = Me.DragStart
                        et.EndPt = Me.DragEnd
                        et.CtrlPt1 = Me.DragCtrl1
                        et.CtrlPt2 = Me.DragCtrl2
                    End If
                Else
                    ' A picture is defined only by its two corners.
                    If EditItem.Type = LaceItemType.LACEITEM_PICTURE Then
                        et.StartPt = Me.DragStart
                        et.EndPt = Me.DragEnd
                    Else
                        ' Non-shapes, and shapes dragged by their end point, take the drag fields
                        ' directly. A supercurve instead replaces its selected element with
                        ' CurveClick, the position saved by the previous event, after the index is
                        ' range-checked.
                        If (Me.EditItem.Type <> LaceItemType.LACEITEM_SHAPE) OrElse ((Me.EditItem.Type = LaceItemType.LACEITEM_SHAPE) AndAlso Me.SelectedPoint = 2) Then
                            If EditItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                                If et.Elements.Count > 0 Then
                                    If SelPoint >= 0 Then
                                        If SelPoint < et.Elements.Count Then
                                            et.Elements(SelPoint) = New ilsPoint(Me.CurveClick)
                                        End If
                                    End If
                                End If

                            Else
                                et.StartPt = Me.DragStart
                                et.EndPt = Me.DragEnd
                                et.CtrlPt1 = Me.DragCtrl1
                                et.CtrlPt2 = Me.DragCtrl2
                                et.Size = Me.DragSize
                            End If
                        Else
                            ' A shape dragged by any other point keeps its size. A rotated square
                            ' is anchored at DragStart by its left edge, while other shapes are
                            ' centred horizontally on DragStart.X.
                            If Me.EditItem.Shape = ShapeType.SHAPE_ROTSQUARE Then
                                et.StartPt.X = Me.DragStart.X
                                et.StartPt.Y = Me.DragStart.Y
                                et.EndPt.X = Me.DragStart.X + halfWidth + halfWidth
                                et.EndPt.Y = Me.DragStart.Y + itemHeight
                            Else
                                et.StartPt.X = Me.DragStart.X - halfWidth
                                et.StartPt.Y = Me.DragStart.Y
                                et.EndPt.X = Me.DragStart.X + halfWidth
                                et.EndPt.Y = Me.DragStart.Y + itemHeight
                            End If
                        End If
                    End If
                End If

                ' When snap is on, leaf end points are adjusted while drawing, both for the erase
                ' pass and the draw pass, so the two match.
                If Me.Grid.Snap = True And Me.DrawingActive Then
                    If et.Type = LaceItemType.LACEITEM_LEAF Then screen.AdjustLeafEnds(et, False)
                End If


                ' This first draw erases the ghost left by the previous event.
                et.DrawItem(Me, objCanvas, LacePanel.RasterOps.R2_NOTXORPEN)

                ' Picture corner handles 1 to 4 update the drag fields from cp.
                If (et.Type = LaceItemType.LACEITEM_PICTURE And Me.DraggingActive) And Me.SelectedPoint < 5 Then
                    ' With Control held, the Y coordinate is derived from the X offset using the
                    ' picture's height-to-width ratio. For example, with a 200x100 picture whose
                    ' start is (0,0) and handle 1 at X 40, DragStart becomes (40,20).
                    If Me.ControlPressed Then
                        Select Case Me.SelectedPoint
                            Case 1
                                Me.DragStart.X = cp.X
                                Me.DragStart.Y = Me.EditItem.StartPt.Y + ((cp.X - Me.EditItem.StartPt.X) * (Me.EditItem.Picture.Height / Me.EditItem.Picture.Width))
                            Case 2
                                Me.DragEnd.X = cp.X
                                Me.DragStart.Y = Me.EditItem.EndPt.Y - ((cp.X - Me.EditItem.StartPt.X) * (Me.EditItem.Picture.Height / Me.EditItem.Picture.Width))
                            Case 3
                                Me.DragStart.X = cp.X
                                Me.DragEnd.Y = Me.EditItem.EndPt.Y - ((cp.X - Me.EditItem.StartPt.X) * (Me.EditItem.Picture.Height / Me.EditItem.Picture.Width))
                            Case 4
                                Me.DragEnd.X = cp.X
                                Me.DragEnd.Y = Me.EditItem.StartPt.Y + ((cp.X - Me.EditItem.StartPt.X) * (Me.EditItem.Picture.Height / Me.EditItem.Picture.Width))
                        End Select
                    Else
                        ' Without Control, handle 1 moves the start corner and handle 4 the end
                        ' corner. Handles 2 and 3 combine one coordinate of each.
                        Select Case Me.SelectedPoint
                            Case 1
                                Me.DragStart = cp
                            Case 2
                                Me.DragStart.Y = cp.Y
                                Me.DragEnd.X = cp.X
                            Case 3
                                Me.DragStart.X = cp.X
                                Me.DragEnd.Y = cp.Y
                            Case 4
                                Me.DragEnd = cp
                        End Select
                    End If
                    et.StartPt = Me.DragStart
                    et.EndPt = Me.DragEnd
                ElseIf (Me.SelectedPoint = 3 And Me.DraggingActive) = True Then
                    If et.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                        If et.Elements.Count > 0 Then
                            If SelPoint >= 0 Then
                                If SelPoint < et.Elements.Count Then
                                    et.Elements(SelPoint) = New ilsPoint(cp)
                                    CurveClick = cp
                                End If
                            End If
                        End If
                    Else
                        ' l and k are the grab point minus the cursor, so subtracting them times a
                        ' weight moves the control points along with the mouse. Each control point
                        ' is computed from the item's original control points, not from the last
                        ' event.
                        l = Me.CurveClick.X - cp.X
                        k = Me.CurveClick.Y - cp.Y
                        Dim df, ba, acw As Double
                        df = 3.68
                        ba = 0.82
                        ' The weight is 3.68t² + 0.82t, with t = CPer/100 for CtrlPt2 and 1 - t
                        ' for CtrlPt1. At CPer 50 both weights are 1.33, so a 10-unit mouse move
                        ' shifts each control point by 13 after CInt.
                        acw = Me.CPer / 100
                        acw = (df * (acw * acw)) + (ba * acw)
                        Me.DragCtrl2.X = CInt(Me.EditItem.CtrlPt2.X - (l * acw))
                        Me.DragCtrl2.Y = CInt(Me.EditItem.CtrlPt2.Y - (k * acw))
                        acw = 1 - (Me.CPer / 100)
                        acw = (df * (acw * acw)) + (ba * acw)
                        Me.DragCtrl1.X = CInt(Me.EditItem.CtrlPt1.X - (l * acw))
                        Me.DragCtrl1.Y = CInt(Me.EditItem.CtrlPt1.Y - (k * acw))
                        et.CtrlPt1 = Me.DragCtrl1
                        et.CtrlPt2 = Me.DragCtrl2
                    End If
                Else
                    ' Point 4 sets the item's size from the cursor's perpendicular distance to the
                    ' line through the item's start and end. Nothing is computed when the two
                    ' points coincide.
                    If Me.SelectedPoint = 4 And Me.DraggingActive = True Then
                        If Me.EditItem.StartPt <> Me.EditItem.EndPt Then
                            Dim ptc1 As Single
                            ' Slope and intercept of the line. A vertical line, which has no
                            ' finite slope, is given slope 100.
                            If (Me.EditItem.StartPt.X - Me.EditItem.EndPt.X) <> 0 Then
                                ptc1 = ((Me.EditItem.StartPt.Y - Me.EditItem.EndPt.Y) / (Me.EditItem.StartPt.X - Me.EditItem.EndPt.X))
                            Else
                                ptc1 = 100
                            End If
                            Dim ptb3 As Single
                            ptb3 = Me.EditItem.StartPt.Y - (ptc1 * Me.EditItem.StartPt.X)
                            Dim dist As Single
                            ' The distance is |y - m·x - b| / sqrt(m² + 1).
                            dist = cp.Y - (ptc1 * cp.X)
                            dist = dist - ptb3
                            If dist < 0 Then dist *= -1
                            ptc1 = CSng(Sqrt(ptc1 * ptc1 + 1))
                            Dim dist2 As Single
                            If ptc1 > 0 Then
                                dist2 = dist / ptc1
                            Else
                                dist2 = 0
                            End If
                            ' The distance is divided by 0.75, then scaled by 10 / (6 × GetXF).
                            ' For example, a horizontal line through the origin and the cursor at
                            ' (50,30) give a distance of 30, then 40. If GetXF returned 2, that
                            ' gives 33.3, which is truncated to 33.
                            If dist2 > 0 Then
                                dist2 = CSng(dist2 / 0.75)
                                Dim gridStep As Single
                                gridStep = CSng(Me.screen.GetXF(Me))
                                gridStep = gridStep * 6
                                rawSize = (dist2 * 10) / gridStep
                                Dim newSize As Integer
                                newSize = CInt(Fix(rawSize))
                                ' The size is clamped to the range 1 to 250. A zero distance
                                ' leaves DragSize as it was.
                                If newSize < 1 Then newSize = 1
                                If newSize > 250 Then newSize = 250
                                Me.DragSize = newSize
                            End If
                        End If
                        et.Size = Me.DragSize
                    Else
                        ' Any other handle moves the start (point 1) or the end.
                        If Me.SelectedPoint = 1 Then
                            Me.DragStart = cp
                        Else
                            Me.DragEnd = cp
                        End If
                        ' The end points are applied directly except when an existing shape is
                        ' dragged by a point other than 2. In that case it is moved whole, keeping
                        ' halfWidth and itemHeight.
                        If Not ((Me.DrawingActive = False) AndAlso (Me.EditItem.Type = LaceItemType.LACEITEM_SHAPE)) OrElse ((Me.EditItem.Type = LaceItemType.LACEITEM_SHAPE) AndAlso (Me.SelectedPoint = 2)) Then

                            If Me.DrawingActive = True Then
                                ' Same Control square constraint as above, so the erase and draw
                                ' passes agree.
                                If Me.ControlPressed Then
                                    If Me.CurrentTool = ToolType.TOOL_SHAPE OrElse CurrentTool = ToolType.TOOL_FILL Then
                                        et.StartPt = Me.DragStart
                                        et.EndPt.X = Me.DragEnd.X
                                        squareSide = Me.DragEnd.X - Me.DragStart.X
                                        et.EndPt.Y = Me.DragStart.Y + squareSide
                                    Else
                                        et.EndPt = Me.DragEnd
                                        et.StartPt = Me.DragStart
                                    End If
                                Else
                                    et.EndPt = Me.DragEnd
                                    et.StartPt = Me.DragStart
                                End If
                            Else
                                et.EndPt = Me.DragEnd
                                et.StartPt = Me.DragStart
                            End If
                        Else
                            If et.Shape = ShapeType.SHAPE_ROTSQUARE Then
                                et.StartPt.X = Me.DragStart.X
                                et.StartPt.Y = Me.DragStart.Y
                                et.EndPt.X = Me.DragStart.X + halfWidth + halfWidth
                                et.EndPt.Y = Me.DragStart.Y + itemHeight
                            Else
                                et.StartPt.X = Me.DragStart.X - halfWidth
                                et.StartPt.Y = Me.DragStart.Y
                                et.EndPt.X = Me.DragStart.X + halfWidth
                                et.EndPt.Y = Me.DragStart.Y + itemHeight
                            End If
                        End If
                    End If
                End If

                If Me.Grid.Snap = True And Me.DrawingActive Then
                    If et.Type = LaceItemType.LACEITEM_LEAF Then screen.AdjustLeafEnds(et, False)
                End If

                ' This second draw shows the ghost at the new position. The next event erases it
                ' with its first draw.
                et.DrawItem(Me, objCanvas, LacePanel.RasterOps.R2_NOTXORPEN)
                et = Nothing
            End If

            ' Moving the selection draws each moving item offset by DragStart minus CurveClick.
            ' Here k is the X offset and l the Y offset. The stored items in Items are not changed
            ' here.
            If Me.MovingActive Then

                ' A redraw happens only when the snapped cursor differs from the last position,
                ' keeping the erase and redraw passes paired.
                If cp.X <> Me.DragStart.X Or cp.Y <> Me.DragStart.Y Then

                    Dim t As clsLaceItem

                    k = Me.DragStart.X - CurveClick.X
                    l = Me.DragStart.Y - CurveClick.Y
                    ' First pass: draws the ghosts at the previous offset to erase them.
                    ' Supercurves shift every element, and other items shift all four defining
                    ' points.
                    For Each g As clsLaceItem In Items
                        If g.Moving Then

                            t = New clsLaceItem(g)
                            If t.Type <> LaceItemType.LACEITEM_SUPERCURVE Then
                                t.StartPt.Offset(k, l)
                                t.EndPt.Offset(k, l)
                                t.CtrlPt1.Offset(k, l)
                                t.CtrlPt2.Offset(k, l)
                            Else
                                If t.Elements.Count > 0 Then
                                    For Each pt As ilsPoint In t.Elements
                                        pt.Offset(k, l)
                                    Next
                                End If
                            End If
                            t.DrawItem(Me, objCanvas, LacePanel.RasterOps.R2_NOTXORPEN)
                            t = Nothing
                        End If
                    Next

                    ' The cursor position becomes the new DragStart, and the second pass draws the
                    ' ghosts at the new offset.
                    Me.DragStart = cp
                    k = Me.DragStart.X - CurveClick.X
                    l = Me.DragStart.Y - CurveClick.Y
                    For Each g As clsLaceItem In Items
                        If g.Moving = True Then
                            t = New clsLaceItem(g)
                            If t.Type <> LaceItemType.LACEITEM_SUPERCURVE Then
                                t.StartPt.Offset(k, l)
                                t.EndPt.Offset(k, l)
                                t.CtrlPt1.Offset(k, l)
                                t.CtrlPt2.Offset(k, l)
                            Else
                                If t.Elements.Count > 0 Then
                                    For Each pt As ilsPoint In t.Elements
                                        pt.Offset(k, l)
                                    Next
                                End If
                            End If
                            t.DrawItem(Me, objCanvas, LacePanel.RasterOps.R2_NOTXORPEN)
                            t = Nothing
                        End If
                    Next
                    t = Nothing

                    Exit Sub
                End If
                Exit Sub
            End If

        End Using
        Exit Sub

    End Sub

End Class
