Imports System.Drawing.Drawing2D

''' <summary>
''' The drawing canvas of a design window. It forwards its mouse events to the owning
''' frmDocument, paints the design, and holds the coordinate, hit-test and drawing helpers the
''' document and clsLaceItem call. One document ("global") unit is ScaleFactor / 6 pixel.
''' </summary>
Public Class LacePanel
    Inherits Panel

    Public Enum RasterOps
        R2_BLACK = 1
        R2_NOTMERGEPEN = 2
        R2_MASKNOTPEN = 3
        R2_NOTCOPYPEN = 4
        R2_MASKPENNOT = 5
        R2_NOT = 6
        R2_XORPEN = 7
        R2_NOTMASKPEN = 8
        R2_MASKPEN = 9
        R2_NOTXORPEN = 10
        R2_NOP = 11
        R2_MERGENOTPEN = 12
        R2_COPYPEN = 13
        R2_MERGEPENNOT = 14
        R2_MERGEPEN = 15
        R2_WHITE = 16
    End Enum

    ''' <summary>
    ''' The values equal DashStyle's, because clsLaceItem casts a pen's DashStyle to this type.
    ''' </summary>
    Public Enum PenStyles
        PS_SOLID = 0
        PS_DASH = 1
        PS_DOT = 2
        PS_DASHDOT = 3
        PS_DASHDOTDOT = 4
        PS_NULL = 5
        PS_INSIDEFRAME = 6
    End Enum

    Public OriginDragPoint As Point = New Point(-1, -1)
    Public LastMousePos As Point

    ' The previews are drawn with R2_NOTXORPEN: drawn twice, a figure is gone again. Here such a
    ' figure goes into xorFigures, and the same figure drawn again comes out of it; OnPaint draws
    ' the list over the picture of the design (picture), which is painted anew only when others
    ' ask for a repaint. The list outlives those repaints while a job draws previews and is
    ' emptied after it, so a preview whose second draw never comes leaves no ghost.
    Private Class XorFigure
        Public Kind As FigureKind
        Public Pts As PointF()
        Public Colour As Color
        Public Colour2 As Color
        Public Width As Single
        Public Dash As DashStyle

        Public Function SameAs(o As XorFigure) As Boolean
            If o.Kind <> Kind OrElse o.Colour.ToArgb <> Colour.ToArgb OrElse o.Colour2.ToArgb <> Colour2.ToArgb Then Return False
            If o.Width <> Width OrElse o.Dash <> Dash OrElse o.Pts.Length <> Pts.Length Then Return False
            For i As Integer = 0 To Pts.Length - 1
                If o.Pts(i) <> Pts(i) Then Return False
            Next
            Return True
        End Function

        Public Function Bounds() As Rectangle
            Dim x0 As Single = Single.MaxValue, y0 As Single = Single.MaxValue
            Dim x1 As Single = Single.MinValue, y1 As Single = Single.MinValue
            For Each p As PointF In Pts
                x0 = Math.Min(x0, p.X) : y0 = Math.Min(y0, p.Y)
                x1 = Math.Max(x1, p.X) : y1 = Math.Max(y1, p.Y)
            Next
            Dim r As Rectangle = Rectangle.FromLTRB(CInt(Math.Floor(x0)), CInt(Math.Floor(y0)), CInt(Math.Ceiling(x1)), CInt(Math.Ceiling(y1)))
            r.Inflate(CInt(Math.Ceiling(Width)) + 3, CInt(Math.Ceiling(Width)) + 3)
            Return r
        End Function

        ''' <summary>
        ''' GDI draws nothing for a line of no length or a box of no width or height.
        ''' </summary>
        Public Function IsEmpty() As Boolean
            Dim b As RectangleF = RectangleF.FromLTRB(Pts.Min(Function(p) p.X), Pts.Min(Function(p) p.Y), Pts.Max(Function(p) p.X), Pts.Max(Function(p) p.Y))
            Select Case Kind
                Case FigureKind.Rectangle, FigureKind.Ellipse, FigureKind.FillEllipse, FigureKind.FillRectangle, FigureKind.FillFrameEllipse
                    Return b.Width = 0 OrElse b.Height = 0
                Case Else
                    Return b.Width = 0 AndAlso b.Height = 0
            End Select
        End Function
    End Class

    Private Enum FigureKind
        Line
        Bezier
        Lines
        Rectangle
        Ellipse
        FillEllipse
        FillFrameEllipse
        FillPolygon
        Polygon
        FillRectangle
        Leaf
    End Enum

    Private xorFigures As New List(Of XorFigure)
    Private picture As Bitmap
    Private pictureValid As Boolean
    Private pictureItems As Integer
    Private paintingPicture As Boolean
    Private ownInvalidate As Boolean
    Private lastScroll As Point
    Private lastScale As Double

    Public Sub New()
        AutoScroll = True
        DoubleBuffered = True
        SetStyle(ControlStyles.Selectable Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
    End Sub

    Private ReadOnly Property Doc As frmDocument
        Get
            Return TryCast(FindForm(), frmDocument)
        End Get
    End Property

#Region "Mouse and keys"

    Protected Overrides Sub OnParentChanged(e As EventArgs)
        MyBase.OnParentChanged(e)
        ' The form's KeyDown and KeyUp handlers must see the keys while the canvas has focus.
        Dim f As Form = FindForm()
        If f IsNot Nothing Then f.KeyPreview = True
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Focus()
        Dim d As frmDocument = Doc
        If d Is Nothing Then Return
        If e.Button = MouseButtons.Left Then d.DocLeftMouseDown(Me, e)
        If e.Button = MouseButtons.Right Then d.DocRightMouseDown(Me, e)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim d As frmDocument = Doc
        If d IsNot Nothing Then d.DocMouseMove(Me, e)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        Dim d As frmDocument = Doc
        If d IsNot Nothing Then d.DocLeftMouseUp(Me, e)
    End Sub

    Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
        MyBase.OnMouseDoubleClick(e)
        Dim d As frmDocument = Doc
        If d IsNot Nothing AndAlso e.Button = MouseButtons.Left Then d.DocLeftMouseDoubleClick(Me, e)
    End Sub

    ''' <summary>
    ''' The wheel zooms about the pointer; the canvas does not scroll on it.
    ''' </summary>
    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        Dim h As HandledMouseEventArgs = TryCast(e, HandledMouseEventArgs)
        If h IsNot Nothing Then h.Handled = True
        Dim d As frmDocument = Doc
        If d IsNot Nothing Then d.frmDocument_MouseWheel(Me, e)
    End Sub

    ' The wheel message stops here: passed on, it would reach the form's own wheel handler too and
    ' zoom twice.
    Protected Overrides Sub WndProc(ByRef m As Message)
        Const WM_MOUSEWHEEL As Integer = &H20A
        If m.Msg = WM_MOUSEWHEEL Then
            Dim p As Point = PointToClient(MousePosition)
            OnMouseWheel(New HandledMouseEventArgs(MouseButtons.None, 0, p.X, p.Y, Word(m.WParam.ToInt64 >> 16)))
            m.Result = IntPtr.Zero
            Return
        End If
        MyBase.WndProc(m)
    End Sub

    ' The signed low 16 bits.
    Private Shared Function Word(v As Long) As Integer
        Dim w As Integer = CInt(v And &HFFFF)
        If w > 32767 Then w -= 65536
        Return w
    End Function

    Protected Overrides Sub OnScroll(se As ScrollEventArgs)
        MyBase.OnScroll(se)
        CheckView()
        Invalidate()
    End Sub

#End Region

#Region "Coordinates"

    Private Function ScrollOffset(d As frmDocument) As Point
        If d.PrintingActive OrElse d.LoadPreview OrElse d.ExportActive Then Return Point.Empty
        Return AutoScrollPosition
    End Function

    Private Shared Function ZoomOf(d As frmDocument) As Double
        If d.ScaleFactor <= 0 Then Return 1
        Return d.ScaleFactor
    End Function

    ''' <summary>
    ''' Horizontal grid step in pixels at 100% zoom (one step is 6 * GetXF global units), from
    ''' snap's grid geometry.
    ''' </summary>
    Public Function GetXF(doc As frmDocument) As Double
        If doc Is Nothing OrElse doc.Grid Is Nothing Then Return 6
        Return GridXF(doc)
    End Function

    Public Function GetYF(doc As frmDocument) As Double
        If doc Is Nothing OrElse doc.Grid Is Nothing Then Return 6
        Return GridYF(doc)
    End Function

    ''' <summary>
    ''' Screen pixels per ruler unit (1 cm, or 1 inch with RulerPrefs.RulerCMorInch) at the
    ''' current zoom. RulerPrefs.RulerGrid gives the real size of one grid step: along the row for
    ''' straight and polar grids, along the diagonal for angled ones.
    ''' </summary>
    Public ReadOnly Property GetRulerPixelSpacing As Double
        Get
            Dim d As frmDocument = Doc
            If d Is Nothing Then Return 40
            Dim stepPx As Double = GetXF(d)
            If d.Grid IsNot Nothing AndAlso IsAngledGrid(d.Grid) Then
                stepPx = Math.Sqrt(GetXF(d) ^ 2 + GetYF(d) ^ 2)
            End If
            Dim unitMm As Double = 10
            If d.RulerPrefs IsNot Nothing AndAlso d.RulerPrefs.RulerCMorInch = RulerScale.INCH Then unitMm = 25.4
            Return stepPx / GridStepMm(d) * unitMm * ZoomOf(d)
        End Get
    End Property

    Private Shared Function GridStepMm(d As frmDocument) As Double
        If d.RulerPrefs Is Nothing Then Return 1
        Select Case d.RulerPrefs.RulerGrid
            Case RulerGridType.Straight__2mm, RulerGridType.Diagonal_2mm
                Return 2
            Case RulerGridType.Diagonal_5mm
                Return 5
            Case RulerGridType.Straight_20th_inch, RulerGridType.Diagonal_20th_inch
                Return 25.4 / 20
            Case RulerGridType.Straight_16th_inch
                Return 25.4 / 16
            Case RulerGridType.Straight_12th_inch, RulerGridType.Diagonal_12_inch
                Return 25.4 / 12
            Case RulerGridType.Straight_10th_inch, RulerGridType.Diagonal_10th_inch
                Return 2.54
            Case RulerGridType.Straight_8th_inch, RulerGridType.Diagonal_8th_inch
                Return 25.4 / 8
            Case RulerGridType.User_Defined
                If d.RulerPrefs.UGridVal <= 0 Then Return 1
                ' An inch grid is given by its divisor, as in Globals.printsizes.
                If d.RulerPrefs.UGridInch Then Return 25.4 / d.RulerPrefs.UGridVal
                Return d.RulerPrefs.UGridVal
        End Select
        Return 1
    End Function

    ''' <summary>
    ''' Client pixel to global units, in place.
    ''' </summary>
    Public Sub ToGlobal(ByRef p As Point)
        Dim d As frmDocument = Doc
        If d Is Nothing Then Return
        Dim o As Point = AutoScrollPosition
        p = New Point(CInt((p.X - o.X) * 6 / ZoomOf(d)), CInt((p.Y - o.Y) * 6 / ZoomOf(d)))
    End Sub

    ''' <summary>
    ''' Global units to client pixel, in place.
    ''' </summary>
    Public Sub ToScreen(doc As frmDocument, ByRef p As Point, flag As Boolean)
        Dim o As Point = ScrollOffset(doc)
        p = New Point(CInt(p.X * ZoomOf(doc) / 6) + o.X, CInt(p.Y * ZoomOf(doc) / 6) + o.Y)
    End Sub

    Public Sub ToScreenF(doc As frmDocument, ByRef p As PointF, flag As Boolean)
        Dim o As Point = ScrollOffset(doc)
        p = New PointF(CSng(p.X * ZoomOf(doc) / 6 + o.X), CSng(p.Y * ZoomOf(doc) / 6 + o.Y))
    End Sub

    Private Function ScreenRect(d As frmDocument, r As Rectangle) As Rectangle
        Dim a As Point = r.Location
        Dim b As New Point(r.Right, r.Bottom)
        ToScreen(d, a, False)
        ToScreen(d, b, False)
        Return Rectangle.FromLTRB(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Max(a.X, b.X), Math.Max(a.Y, b.Y))
    End Function

    Public Function HowFar(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Double
        Return Math.Sqrt((x2 - x1) * (x2 - x1) + (y2 - y1) * (y2 - y1))
    End Function

    Public Function HowFar(p1 As Point, p2 As Point) As Double
        Return HowFar(p1.X, p1.Y, p2.X, p2.Y)
    End Function

    ''' <summary>
    ''' The squared distance; callers compare it with a squared radius.
    ''' </summary>
    Public Function dist3(x1 As Double, x2 As Double, y1 As Double, y2 As Double, z1 As Double, z2 As Double) As Double
        Return (x1 - x2) * (x1 - x2) + (y1 - y2) * (y1 - y2) + (z1 - z2) * (z1 - z2)
    End Function

    ''' <summary>
    ''' The pick radius in global units: GetXF pixels on screen.
    ''' </summary>
    Private Function PickRadius(d As frmDocument) As Double
        Return GetXF(d) * 6 / ZoomOf(d)
    End Function

#End Region

#Region "Hit tests and edits"

    ''' <summary>
    ''' Where on the item's Bezier (global points) p lies: round(t * 100) of the nearest of the
    ''' steps + 1 samples within the pick radius, or -1.
    ''' </summary>
    Public Function PointOnBez(doc As frmDocument, p As Point, item As clsLaceItem, steps As Integer) As Integer
        If steps < 1 Then steps = 1
        Dim tol As Double = Math.Max(20, PickRadius(doc))
        Dim best As Integer = -1
        Dim bestD As Double = tol * tol
        For k As Integer = 0 To steps
            Dim t As Double = k / steps
            Dim x As Double = doc.BezierX(t, item)
            Dim y As Double = doc.BezierY(t, item)
            Dim dd As Double = (x - p.X) * (x - p.X) + (y - p.Y) * (y - p.Y)
            If dd <= bestD Then
                bestD = dd
                best = CInt(Math.Round(t * 100))
            End If
        Next
        Return best
    End Function

    ''' <summary>
    ''' Sets doc.SelPoint to the node of the item nearest to p (global) within the pick radius;
    ''' leaves it as it is when none is near.
    ''' </summary>
    Public Sub CheckCurve(doc As frmDocument, item As clsLaceItem, p As Point, flag As Boolean)
        Dim r As Double = PickRadius(doc)
        Dim bestD As Double = r * r
        For i As Integer = 0 To item.Elements.Count - 1
            Dim dd As Double = dist3(item.Elements(i).X, p.X, item.Elements(i).Y, p.Y, 0, 0)
            If dd <= bestD Then
                bestD = dd
                doc.SelPoint = i
            End If
        Next
    End Sub

    ''' <summary>
    ''' Called before a new item is added: an item of the same type at the same points on the same
    ''' unlocked layer is taken out (with its own undo step), so items do not stack.
    ''' </summary>
    Public Sub ItemSameCheck(item As clsLaceItem)
        Dim d As frmDocument = Doc
        If d Is Nothing OrElse item Is Nothing Then Return
        Dim same As New List(Of clsLaceItem)
        For Each i As clsLaceItem In d.Items
            If i IsNot item AndAlso i.Type = item.Type AndAlso i.Layer = item.Layer AndAlso Not d.Layers.Locked(i.Layer) Then
                Dim hit As Boolean = i.StartPt = item.StartPt AndAlso i.EndPt = item.EndPt
                If item.Type = LaceItemType.LACEITEM_GIMP AndAlso i.StartPt = item.EndPt AndAlso i.EndPt = item.StartPt Then hit = True
                If item.Type = LaceItemType.LACEITEM_CURVEDGIMP AndAlso (i.CtrlPt1 <> item.CtrlPt1 OrElse i.CtrlPt2 <> item.CtrlPt2) Then hit = False
                If item.Type = LaceItemType.LACEITEM_SUPERCURVE OrElse item.Type = LaceItemType.LACEITEM_TEXT OrElse item.Type = LaceItemType.LACEITEM_PICTURE Then hit = False
                If hit Then same.Add(i)
            End If
        Next
        For Each i As clsLaceItem In same
            d.SaveUndo(i, UndoType.UNDO_DELETE, True)
            d.Items.Remove(i)
        Next
    End Sub

    ''' <summary>
    ''' One line of a rose ground group (global points), added with the centre's undo step.
    ''' </summary>
    Public Sub AddRoseGroundLine(g As Graphics, p1 As Point, p2 As Point, groupID As String)
        Dim d As frmDocument = Doc
        If d Is Nothing Then Return
        Dim item As New clsLaceItem(d, d.GUID, LaceItemType.LACEITEM_GIMP, p1, p2)
        d.GUID += 1
        item.GroupID = groupID
        d.Items.Add(item)
        d.SaveUndo(item, UndoType.UNDO_ADD, False)
        item.DrawItem(d, g, RasterOps.R2_COPYPEN)
    End Sub

    ''' <summary>
    ''' True for a new two-point item with nothing to draw: both ends on one point, or a shape
    ''' box of no width or height.
    ''' </summary>
    Public Function NullItem(item As clsLaceItem) As Boolean
        If item.StartPt = item.EndPt Then Return True
        If item.Type = LaceItemType.LACEITEM_SHAPE AndAlso item.Shape <> ShapeType.SHAPE_ROTSQUARE Then
            Return item.StartPt.X = item.EndPt.X OrElse item.StartPt.Y = item.EndPt.Y
        End If
        Return False
    End Function

    ''' <summary>
    ''' Pulls both ends of a leaf a third of a grid step towards each other, off the pins it was
    ''' snapped to, so the leaf does not cover them.
    ''' </summary>
    Public Sub AdjustLeafEnds(item As clsLaceItem, flag As Boolean)
        Dim d As frmDocument = Doc
        If d Is Nothing Then Return
        Dim len As Double = HowFar(item.StartPt, item.EndPt)
        If len = 0 Then Return
        Dim pull As Double = Math.Min(2 * GetXF(d), len / 4)
        Dim dx As Integer = CInt(Math.Round((item.EndPt.X - item.StartPt.X) * pull / len))
        Dim dy As Integer = CInt(Math.Round((item.EndPt.Y - item.StartPt.Y) * pull / len))
        item.StartPt.Offset(dx, dy)
        item.EndPt.Offset(-dx, -dy)
    End Sub

    ''' <summary>
    ''' Selects the items inside r (client pixels) that can be selected, and the rest of their
    ''' groups. Earlier selections stay.
    ''' </summary>
    Public Sub SelectItems(r As TRect)
        Dim d As frmDocument = Doc
        If d Is Nothing Then Return
        Dim box As Rectangle = Rectangle.FromLTRB(Math.Min(r.left, r.right), Math.Min(r.top, r.bottom), Math.Max(r.left, r.right), Math.Max(r.top, r.bottom))
        Dim groups As New HashSet(Of String)
        For Each item As clsLaceItem In d.Items
            If item.IsSelectable(d) AndAlso ItemInside(d, item, box) Then
                item.Selected = True
                If item.GroupID <> "" Then groups.Add(item.GroupID)
            End If
        Next
        For Each item As clsLaceItem In d.Items
            If item.GroupID <> "" AndAlso groups.Contains(item.GroupID) Then item.Selected = True
        Next
    End Sub

    ' As the lasso in DocLeftMouseUp: a smooth curve needs all its nodes inside, the other items
    ' their start point, and gimps, curved gimps, leaves and the types above 6 their end point too.
    Private Function ItemInside(d As frmDocument, item As clsLaceItem, box As Rectangle) As Boolean
        If item.Type = LaceItemType.LACEITEM_SUPERCURVE Then
            For Each e As ilsPoint In item.Elements
                If Not PointIn(d, e.Point, box) Then Return False
            Next
            Return True
        End If
        If Not PointIn(d, item.StartPt, box) Then Return False
        If item.Type = LaceItemType.LACEITEM_GIMP OrElse item.Type = LaceItemType.LACEITEM_CURVEDGIMP OrElse item.Type = LaceItemType.LACEITEM_LEAF OrElse item.Type > LaceItemType.LACEITEM_ROSEGROUND Then
            Return PointIn(d, item.EndPt, box)
        End If
        Return True
    End Function

    Private Function PointIn(d As frmDocument, p As Point, box As Rectangle) As Boolean
        ToScreen(d, p, False)
        Return p.X >= box.Left AndAlso p.X <= box.Right AndAlso p.Y >= box.Top AndAlso p.Y <= box.Bottom
    End Function

    ''' <summary>
    ''' The dotted rubber band of doc.SelectBox (global units), drawn with R2_NOTXORPEN.
    ''' </summary>
    Public Sub DrawSelectBox(g As Graphics)
        Dim d As frmDocument = Doc
        If d Is Nothing Then Return
        Dim r As Rectangle = ScreenRect(d, Rectangle.FromLTRB(Math.Min(d.SelectBox.left, d.SelectBox.right), Math.Min(d.SelectBox.top, d.SelectBox.bottom), Math.Max(d.SelectBox.left, d.SelectBox.right), Math.Max(d.SelectBox.top, d.SelectBox.bottom)))
        Using p As New Pen(Color.Black, 1)
            p.DashStyle = DashStyle.Dot
            GDI_DrawRectangle(g, p, r, RasterOps.R2_NOTXORPEN)
        End Using
    End Sub

    ''' <summary>
    ''' A spider in doc.SelectBox (global units): legs from the two upper edges of the diamond in
    ''' the box through its centre to the opposite lower edges, about one leg per two grid steps.
    ''' With commit False the legs are an R2_NOTXORPEN preview (drawn twice to erase); with commit
    ''' True they become gimps in one group, with one undo step.
    ''' </summary>
    Public Sub DrawSpider(g As Graphics, commit As Boolean)
        Dim d As frmDocument = Doc
        If d Is Nothing Then Return
        Dim l As Integer = Math.Min(d.SelectBox.left, d.SelectBox.right)
        Dim r As Integer = Math.Max(d.SelectBox.left, d.SelectBox.right)
        Dim t As Integer = Math.Min(d.SelectBox.top, d.SelectBox.bottom)
        Dim b As Integer = Math.Max(d.SelectBox.top, d.SelectBox.bottom)
        If r = l OrElse b = t Then Return
        Dim cx As Double = (l + r) / 2, cy As Double = (t + b) / 2
        Dim n As Integer = Math.Max(1, CInt(Math.Floor(Math.Min((r - l) / (6 * GetXF(d)), (b - t) / (6 * GetYF(d))) / 2)))
        Dim legs As New List(Of Point())
        For k As Integer = 1 To n
            Dim f As Double = k / (n + 1)
            ' Upper-left edge, from the left corner to the top corner, and upper-right edge, from
            ' the top corner to the right corner.
            Dim p1 As New Point(CInt(l + (cx - l) * f), CInt(cy + (t - cy) * f))
            Dim p2 As New Point(CInt(cx + (r - cx) * f), CInt(t + (cy - t) * f))
            legs.Add(New Point() {p1, New Point(CInt(2 * cx - p1.X), CInt(2 * cy - p1.Y))})
            legs.Add(New Point() {p2, New Point(CInt(2 * cx - p2.X), CInt(2 * cy - p2.Y))})
        Next
        If d.Grid IsNot Nothing AndAlso d.Grid.Snap Then
            For Each leg As Point() In legs
                leg(0) = NearestGridPoint(d, leg(0))
                leg(1) = NearestGridPoint(d, leg(1))
            Next
        End If
        If Not commit Then
            Using p As New Pen(If(d.Colours IsNot Nothing, d.Colours.Gimp, Color.Black), 1)
                For Each leg As Point() In legs
                    Dim a As Point = leg(0), z As Point = leg(1)
                    ToScreen(d, a, False)
                    ToScreen(d, z, False)
                    GDI_DrawLine(g, p, a, z, RasterOps.R2_NOTXORPEN, PenStyles.PS_SOLID)
                Next
            End Using
            Return
        End If
        Dim group As String = System.Guid.NewGuid.ToString
        Dim first As Boolean = True
        For Each leg As Point() In legs
            If leg(0) <> leg(1) Then
                AddFillItem(d, g, New clsLaceItem(d, d.GUID, LaceItemType.LACEITEM_GIMP, leg(0), leg(1)), group, first)
            End If
        Next
    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' Paints the grid inside rgn (global units): the points of snap's grid geometry by
    ''' Grid.DotSize in Grid.DotColor (those of Grid.Ground), lines by Grid.Lines in
    ''' Grid.LineColor, every Grid.BoldFreq-th line in Grid.HighlightColor. While doc.FillActive
    ''' (the fill tools) it makes the ground's items inside rgn instead, in one undo step.
    ''' </summary>
    Public Sub DrawGrid(g As Graphics, rgn As Region)
        Dim d As frmDocument = Doc
        If d Is Nothing OrElse d.Grid Is Nothing OrElse rgn Is Nothing Then Return
        Dim bounds As RectangleF
        Using bmp As New Bitmap(1, 1)
            Using mg As Graphics = Graphics.FromImage(bmp)
                bounds = rgn.GetBounds(mg)
            End Using
        End Using
        Dim area As Rectangle = Rectangle.FromLTRB(CInt(Math.Floor(bounds.Left)), CInt(Math.Floor(bounds.Top)), CInt(Math.Ceiling(bounds.Right)), CInt(Math.Ceiling(bounds.Bottom)))
        If d.FillActive Then
            FillGround(d, g, rgn, area)
            Return
        End If
        Dim saved As Matrix = g.Transform
        g.ResetTransform()
        Dim oldClip As Region = g.Clip
        Try
            If IsPolarGrid(d.Grid) Then
                DrawPolarLines(d, g)
            Else
                ' The design starts at global (0, 0).
                Dim origin As New Point(0, 0)
                ToScreen(d, origin, False)
                g.IntersectClip(Rectangle.FromLTRB(origin.X, origin.Y, Math.Max(origin.X, ClientSize.Width), Math.Max(origin.Y, ClientSize.Height)))
                Dim docClip As Region = g.Clip
                Dim cl As Double = CornerLine(d)
                For Each mirrored As Boolean In If(cl >= 0, New Boolean() {False, True}, New Boolean() {False})
                    If cl >= 0 Then
                        g.Clip = docClip.Clone()
                        g.IntersectClip(CornerZone(d, cl, mirrored, area))
                    End If
                    DrawLatticeLines(d, g, area, mirrored)
                Next
                g.Clip = docClip
            End If
            DrawGridPoints(d, g, area)
        Finally
            g.Clip = oldClip
            g.Transform = saved
        End Try
    End Sub

    ' The client-pixel area of one side of a corner grid's line x + y = cl, inside area (global):
    ' area cut by the line. A path region as large as the design would be too big for GDI+.
    Private Function CornerZone(d As frmDocument, cl As Double, mirrored As Boolean, area As Rectangle) As Region
        Dim corners As PointF() = {New PointF(area.Left, area.Top), New PointF(area.Right, area.Top), New PointF(area.Right, area.Bottom), New PointF(area.Left, area.Bottom)}
        Dim side = Function(p As PointF) If(mirrored, p.X + p.Y - cl, cl - p.X - p.Y)
        Dim pts As New List(Of PointF)
        For i As Integer = 0 To 3
            Dim a As PointF = corners(i), b As PointF = corners((i + 1) Mod 4)
            If side(a) >= 0 Then pts.Add(a)
            If (side(a) >= 0) <> (side(b) >= 0) Then
                Dim t As Double = side(a) / (side(a) - side(b))
                pts.Add(New PointF(CSng(a.X + (b.X - a.X) * t), CSng(a.Y + (b.Y - a.Y) * t)))
            End If
        Next
        If pts.Count < 3 Then Return New Region(Rectangle.Empty)
        For i As Integer = 0 To pts.Count - 1
            Dim p As PointF = pts(i)
            ToScreenF(d, p, False)
            pts(i) = p
        Next
        Dim path As New GraphicsPath()
        path.AddPolygon(pts.ToArray())
        Return New Region(path)
    End Function

    ' The reflection in a corner grid's line x + y = cl, which takes the grid before the line to
    ' the grid beyond it and back.
    Private Shared Function Mirror(p As PointF, cl As Double) As PointF
        Return New PointF(CSng(cl - p.Y), CSng(cl - p.X))
    End Function

    ' The step-lattice place (i, j) of a grid point, and whether it lies in the mirrored part.
    Private Sub LatticeIndex(d As frmDocument, p As Point, ByRef i As Integer, ByRef j As Integer, ByRef mirrored As Boolean)
        Dim q As New PointF(p.X, p.Y)
        Dim cl As Double = CornerLine(d)
        mirrored = cl >= 0 AndAlso p.X + p.Y > cl
        If mirrored Then q = Mirror(q, cl)
        i = CInt(Math.Round(q.X / (6 * GridXF(d))))
        j = CInt(Math.Round(q.Y / (6 * GridYF(d))))
    End Sub

    ' The grid point at step-lattice place (i, j), in the mirrored part if asked.
    Private Function LatticePoint(d As frmDocument, i As Integer, j As Integer, mirrored As Boolean) As Point
        Dim q As New PointF(CSng(i * 6 * GridXF(d)), CSng(j * 6 * GridYF(d)))
        If mirrored Then q = Mirror(q, CornerLine(d))
        Return New Point(CInt(Math.Round(q.X)), CInt(Math.Round(q.Y)))
    End Function

    ' Which points a ground uses, by the point's place (a, b) along the grid's two directions
    ' (the rows and columns of a straight grid, the two diagonals of an angled one).
    Private Function GroundPin(d As frmDocument, i As Integer, j As Integer) As Boolean
        Dim angled As Boolean = IsAngledGrid(d.Grid)
        Dim a, b As Integer
        If angled Then
            a = (i + j) \ 2 : b = (j - i) \ 2
        Else
            a = i : b = j
        End If
        Select Case d.Grid.Ground
            Case GridGround.Roseground
                ' Straight: the points round the rose centres (i and j both even); angled: all.
                Return angled OrElse Modulo(i + j, 2) = 1
            Case GridGround.Honeycomb
                Return Modulo(a + 2 * b, 3) <> 0
            Case GridGround.Flanders
                Return Modulo(a, 3) <> 2 AndAlso Modulo(b, 3) <> 2
            Case GridGround.Kat
                Return Not (Modulo(a, 2) = 1 AndAlso Modulo(b, 2) = 1)
        End Select
        Return True
    End Function

    Private Shared Function Modulo(a As Integer, m As Integer) As Integer
        Return ((a Mod m) + m) Mod m
    End Function

    ' The rose ground centres: on a straight grid the points with i and j both even, on an
    ' angled one the places (i odd, j even) between four points. Each rose's dots sit one step
    ' up, down, left and right of its centre. rose(0) is the centre, then top, bottom, left, right.
    Private Function RoseUnits(d As frmDocument, area As Rectangle) As List(Of Point())
        Dim units As New List(Of Point())
        If IsPolarGrid(d.Grid) OrElse d.Grid.Ground <> GridGround.Roseground Then Return units
        Dim angled As Boolean = IsAngledGrid(d.Grid)
        For Each p As Point In GridPoints(d, area)
            Dim i, j As Integer, mirrored As Boolean
            LatticeIndex(d, p, i, j, mirrored)
            If Modulo(i, 2) = 0 AndAlso Modulo(j, 2) = 0 Then
                ' The centre belonging to this point: the point itself, or the place to its right.
                Dim ci As Integer = If(angled, i + 1, i)
                If ci >= 1 AndAlso j >= 1 Then
                    units.Add({LatticePoint(d, ci, j, mirrored), LatticePoint(d, ci, j - 1, mirrored), LatticePoint(d, ci, j + 1, mirrored),
                               LatticePoint(d, ci - 1, j, mirrored), LatticePoint(d, ci + 1, j, mirrored)})
                End If
            End If
        Next
        Return units
    End Function

    Private Function DotPixels(d As frmDocument) As Integer
        Dim sz As Integer = CInt(d.Grid.DotSize)
        If sz < 1 Then sz = 2
        Return sz * Math.Max(1, CInt(Math.Floor(ZoomOf(d))))
    End Function

    Private Sub DrawGridPoints(d As frmDocument, g As Graphics, area As Rectangle)
        Dim sz As Integer = DotPixels(d)
        Dim client As Rectangle = ClientRectangle
        client.Inflate(sz, sz)
        Dim polar As Boolean = IsPolarGrid(d.Grid)
        ' Points closer than 2 pixels on screen (far zoomed out) are thinned out.
        Dim thin As Integer = 1
        If Not polar Then
            Dim stepPx As Double = Math.Min(GridXF(d), GridYF(d)) * ZoomOf(d)
            If stepPx < 2 Then thin = 2 * CInt(Math.Ceiling(2 / stepPx))
        End If
        ' Near a polar grid's centre its points crowd together on screen: one dot per 2 pixels.
        Dim drawn As New HashSet(Of Long)
        Using br As New SolidBrush(d.Grid.DotColor)
            For Each p As Point In GridPoints(d, area)
                Dim ok As Boolean = True
                If polar Then
                    Dim s As Point = p
                    ToScreen(d, s, False)
                    ok = drawn.Add(CLng(s.X \ 2) * 1000000 + s.Y \ 2)
                Else
                    Dim i, j As Integer, mirrored As Boolean
                    LatticeIndex(d, p, i, j, mirrored)
                    ok = GroundPin(d, i, j) AndAlso Modulo(i, thin) = 0 AndAlso Modulo(j, thin) = 0
                End If
                If ok Then
                    ToScreen(d, p, False)
                    If client.Contains(p) Then
                        If sz <= 2 Then
                            g.FillRectangle(br, p.X - sz \ 2, p.Y - sz \ 2, sz, sz)
                        Else
                            g.FillEllipse(br, p.X - sz \ 2, p.Y - sz \ 2, sz, sz)
                        End If
                    End If
                End If
            Next
        End Using
        If thin = 1 Then
            ' Each rose centre shows as a small open diamond.
            Using pen As New Pen(d.Grid.DotColor, 1)
                For Each unit As Point() In RoseUnits(d, area)
                    Dim p As Point = unit(0)
                    ToScreen(d, p, False)
                    Dim h As Integer = sz + 1
                    g.DrawPolygon(pen, {New Point(p.X, p.Y - h), New Point(p.X + h, p.Y), New Point(p.X, p.Y + h), New Point(p.X - h, p.Y)})
                Next
            End Using
        End If
    End Sub

    Private Function LinePen(d As frmDocument, index As Integer) As Pen
        If d.Grid.BoldFreq > 0 AndAlso Modulo(index, d.Grid.BoldFreq) = 0 Then Return New Pen(d.Grid.HighlightColor, 1)
        Return New Pen(d.Grid.LineColor, 1)
    End Function

    ' A line given in global units (mirrored in a corner grid's line cl when cl >= 0).
    Private Sub GlobalLine(d As frmDocument, g As Graphics, pen As Pen, x1 As Double, y1 As Double, x2 As Double, y2 As Double, Optional cl As Double = -1)
        Dim a As New PointF(CSng(x1), CSng(y1))
        Dim b As New PointF(CSng(x2), CSng(y2))
        If cl >= 0 Then
            a = Mirror(a, cl)
            b = Mirror(b, cl)
        End If
        ToScreenF(d, a, False)
        ToScreenF(d, b, False)
        g.DrawLine(pen, a, b)
    End Sub

    ' Lines: Normal joins the points along the grid's own directions (rows and columns of a
    ' straight grid, the diagonals of an angled one); Tambour adds the other two directions.
    Private Sub DrawLatticeLines(d As frmDocument, g As Graphics, area As Rectangle, mirrored As Boolean)
        If d.Grid.Lines = GridLineType.None Then Return
        Dim sx As Double = 6 * GridXF(d), sy As Double = 6 * GridYF(d)
        If Math.Min(sx, sy) * ZoomOf(d) / 6 < 2 Then Return
        Dim cl As Double = If(mirrored, CornerLine(d), -1)
        Dim r As RectangleF = area
        If mirrored Then r = RectangleF.FromLTRB(CSng(cl - area.Bottom), CSng(cl - area.Right), CSng(cl - area.Top), CSng(cl - area.Left))
        Dim x0 As Double = r.Left, x1 As Double = r.Right, y0 As Double = r.Top, y1 As Double = r.Bottom
        Dim angled As Boolean = IsAngledGrid(d.Grid)
        Dim tambour As Boolean = d.Grid.Lines = GridLineType.Tambour
        If Not angled OrElse tambour Then
            For i As Integer = CInt(Math.Floor(x0 / sx)) To CInt(Math.Ceiling(x1 / sx))
                Using p As Pen = LinePen(d, i)
                    GlobalLine(d, g, p, i * sx, y0, i * sx, y1, cl)
                End Using
            Next
            For j As Integer = CInt(Math.Floor(y0 / sy)) To CInt(Math.Ceiling(y1 / sy))
                Using p As Pen = LinePen(d, j)
                    GlobalLine(d, g, p, x0, j * sy, x1, j * sy, cl)
                End Using
            Next
        End If
        If angled OrElse tambour Then
            ' Diagonals through the points: i - j = m and i + j = m (m even on an angled grid).
            Dim tStart As Double = y0 / sy, tEnd As Double = y1 / sy
            For m As Integer = CInt(Math.Floor(x0 / sx - tEnd)) - 1 To CInt(Math.Ceiling(x1 / sx + tEnd)) + 1
                If Not angled OrElse Modulo(m, 2) = 0 Then
                    Using p As Pen = LinePen(d, If(angled, m \ 2, m))
                        GlobalLine(d, g, p, (m + tStart) * sx, tStart * sy, (m + tEnd) * sx, tEnd * sy, cl)
                        GlobalLine(d, g, p, (m - tStart) * sx, tStart * sy, (m - tEnd) * sx, tEnd * sy, cl)
                    End Using
                End If
            Next
        End If
    End Sub

    ' Rings and spokes of a polar grid.
    Private Sub DrawPolarLines(d As frmDocument, g As Graphics)
        If d.Grid.Lines = GridLineType.None Then Return
        Dim c As PointF = PolarCentre(d)
        Dim ratio As Double = If(d.Grid.PRatio > 0, d.Grid.PRatio, 1)
        Dim sc As PointF = c
        ToScreenF(d, sc, False)
        Dim rings As Integer = PolarRingCount(d)
        Dim spokes As Integer = PolarSpokeCount(d)
        Dim sweep As Single = CSng(If(d.Grid.QtrPolar, Math.Max(0, Math.Min(360, d.Grid.DrawAngle)), 360))
        For ring As Integer = 1 To rings
            Dim r As Double = PolarRingRadius(d, ring) * ZoomOf(d) / 6
            If r >= 2 Then
                Using p As Pen = LinePen(d, ring)
                    Dim box As New RectangleF(CSng(sc.X - r), CSng(sc.Y - r * ratio), CSng(2 * r), CSng(2 * r * ratio))
                    If sweep >= 360 Then
                        g.DrawEllipse(p, box)
                    ElseIf sweep > 0 Then
                        g.DrawArc(p, box, 0, sweep)
                    End If
                End Using
            End If
        Next
        Dim rOut As Double = PolarRingRadius(d, rings)
        ' The spokes start where they are 3 pixels apart on screen, so the centre stays readable.
        Dim rIn As Double = Math.Min(rOut, 3 * 6 / ZoomOf(d) * PolarSpokes / (2 * Math.PI))
        For s As Integer = 0 To spokes - 1
            Dim a As Double = PolarSpokeAngle(d, s)
            Using p As Pen = LinePen(d, s)
                GlobalLine(d, g, p, c.X + rIn * Math.Cos(a), c.Y + rIn * Math.Sin(a) * ratio, c.X + rOut * Math.Cos(a), c.Y + rOut * Math.Sin(a) * ratio)
            End Using
        Next
    End Sub

    ' The fill tools: the ground's dots at the grid points inside rgn (none where a dot of the
    ' current layer already is) and, for the rose ground, each rose whose four dots are inside,
    ' with its four lines, as one group. All in one undo step.
    Private Sub FillGround(d As frmDocument, g As Graphics, rgn As Region, area As Rectangle)
        If IsPolarGrid(d.Grid) Then Return
        Dim taken As New HashSet(Of Point)
        For Each item As clsLaceItem In d.Items
            If item.Type = LaceItemType.LACEITEM_DOT AndAlso item.Layer = d.Layers.CurrentLayer Then taken.Add(item.StartPt)
        Next
        Dim first As Boolean = True
        Dim inside = RegionTest(rgn, area)
        For Each p As Point In GridPoints(d, area)
            Dim i, j As Integer, mirrored As Boolean
            LatticeIndex(d, p, i, j, mirrored)
            If inside(p) AndAlso GroundPin(d, i, j) AndAlso Not taken.Contains(p) Then
                taken.Add(p)
                AddFillItem(d, g, New clsLaceItem(d, d.GUID, LaceItemType.LACEITEM_DOT, p, p), "", first)
            End If
        Next
        For Each u As Point() In RoseUnits(d, area)
            If inside(u(1)) AndAlso inside(u(2)) AndAlso inside(u(3)) AndAlso inside(u(4)) Then
                Dim group As String = System.Guid.NewGuid.ToString
                AddFillItem(d, g, New clsLaceItem(d, d.GUID, LaceItemType.LACEITEM_ROSEGROUND, u(0), u(0)), group, first)
                AddFillItem(d, g, New clsLaceItem(d, d.GUID, LaceItemType.LACEITEM_GIMP, u(1), u(3)), group, first)
                AddFillItem(d, g, New clsLaceItem(d, d.GUID, LaceItemType.LACEITEM_GIMP, u(1), u(4)), group, first)
                AddFillItem(d, g, New clsLaceItem(d, d.GUID, LaceItemType.LACEITEM_GIMP, u(3), u(2)), group, first)
                AddFillItem(d, g, New clsLaceItem(d, d.GUID, LaceItemType.LACEITEM_GIMP, u(4), u(2)), group, first)
            End If
        Next
    End Sub

    ''' <summary>
    ''' A test whether a point lies in rgn (bounds: its bounds). GDI+ under Mono tests a point
    ''' against a shape on a picture of the shape of at most about 2 million pixels, and beyond
    ''' that ends the program, so a large region is tested at a smaller scale.
    ''' </summary>
    Public Function RegionTest(rgn As Region, bounds As RectangleF) As Func(Of Point, Boolean)
        Dim s As Double = Math.Min(1, Math.Sqrt(1500000 / Math.Max(1, CDbl(bounds.Width) * bounds.Height)))
        If s >= 1 Then Return Function(p As Point) rgn.IsVisible(p)
        Dim small As Region = rgn.Clone()
        Using m As New Matrix(CSng(s), 0, 0, CSng(s), 0, 0)
            small.Transform(m)
        End Using
        Return Function(p As Point) small.IsVisible(CSng(p.X * s), CSng(p.Y * s))
    End Function

    ' Adds an item made by the fill or spider tools to group, with its undo step, and draws it.
    Private Sub AddFillItem(d As frmDocument, g As Graphics, item As clsLaceItem, group As String, ByRef first As Boolean)
        d.GUID += 1
        item.GroupID = group
        d.Items.Add(item)
        d.SaveUndo(item, UndoType.UNDO_ADD, first)
        first = False
        item.DrawItem(d, g, RasterOps.R2_COPYPEN)
    End Sub

#End Region

#Region "Painting"

    Public Overrides Sub Refresh()
        pictureValid = False
        MyBase.Refresh()
    End Sub

    Protected Overrides Sub OnInvalidated(e As InvalidateEventArgs)
        If Not ownInvalidate Then pictureValid = False
        MyBase.OnInvalidated(e)
    End Sub

    Protected Overrides Sub OnResize(eventargs As EventArgs)
        pictureValid = False
        MyBase.OnResize(eventargs)
    End Sub

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        If Doc Is Nothing Then MyBase.OnPaintBackground(e)
    End Sub

    ' True while a job draws R2_NOTXORPEN previews.
    Private Shared Function InPreview(d As frmDocument) As Boolean
        Return d.DraggingOrigin OrElse d.DraggingGuideline OrElse d.Pasting OrElse d.Motifing OrElse d.DrawingSelectBox OrElse
            d.DrawingActive OrElse d.DraggingActive OrElse d.MovingActive OrElse d.AddingCurve
    End Function

    ''' <summary>
    ''' After a scroll the previews move with the design; after a zoom they are dropped, and the
    ''' document's paste, motif and origin previews start again. The rulers follow.
    ''' </summary>
    Private Sub CheckView()
        Dim d As frmDocument = Doc
        If d Is Nothing Then Return
        Dim o As Point = AutoScrollPosition
        If o = lastScroll AndAlso d.ScaleFactor = lastScale Then Return
        If d.ScaleFactor = lastScale Then
            For Each f As XorFigure In xorFigures
                For i As Integer = 0 To f.Pts.Length - 1
                    f.Pts(i) = New PointF(f.Pts(i).X + o.X - lastScroll.X, f.Pts(i).Y + o.Y - lastScroll.Y)
                Next
            Next
            If OriginDragPoint.X <> -1 Then OriginDragPoint.Offset(o.X - lastScroll.X, o.Y - lastScroll.Y)
        Else
            xorFigures.Clear()
            d.PastePoint = New Point(-1, -1)
            d.MotifPoint = New Point(-1, -1)
            OriginDragPoint = New Point(-1, -1)
        End If
        lastScroll = o
        lastScale = d.ScaleFactor
        pictureValid = False
        ownInvalidate = True
        Invalidate()
        ownInvalidate = False
        If d.hRuler IsNot Nothing Then d.hRuler.Invalidate()
        If d.vRuler IsNot Nothing Then d.vRuler.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim d As frmDocument = Doc
        If d Is Nothing OrElse d.Grid Is Nothing OrElse d.Items Is Nothing OrElse d.Layers Is Nothing Then
            MyBase.OnPaint(e)
            Return
        End If
        CheckView()
        Dim csize As Size = ClientSize
        If csize.Width < 1 OrElse csize.Height < 1 Then Return
        If picture Is Nothing OrElse picture.Size <> csize Then
            If picture IsNot Nothing Then picture.Dispose()
            picture = New Bitmap(csize.Width, csize.Height)
            pictureValid = False
        End If
        Dim preview As Boolean = InPreview(d)
        If Not pictureValid OrElse Not preview OrElse pictureItems <> d.Items.Count Then PaintPicture(d)
        If Not preview Then xorFigures.Clear()
        e.Graphics.DrawImageUnscaled(picture, 0, 0)
        For Each f As XorFigure In xorFigures
            If f.Bounds.IntersectsWith(e.ClipRectangle) Then DrawFigure(e.Graphics, f)
        Next
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>
    ''' The design without its previews: background colour and picture, grid, the items of the
    ''' visible layers, guidelines and the selection.
    ''' </summary>
    Private Sub PaintPicture(d As frmDocument)
        paintingPicture = True
        ' Drawing a smooth curve uses AddCurve as scratch space, so the points being entered are
        ' put back afterwards.
        Dim entered As Point() = CType(d.AddCurve.Clone, Point())
        Try
            Dim g As Graphics = Graphics.FromImage(picture)
            Try
                Dim back As Color = d.Grid.BackgroundColor
                If back.A = 0 Then back = Color.White
                g.Clear(back)
                Dim o As Point = AutoScrollPosition
                ' Text and pictures in DrawItem take the scroll off again, so they need it here.
                g.TranslateTransform(o.X, o.Y)
                PaintBackgroundPicture(d, g)
                Dim visible As New Point(ClientSize.Width, ClientSize.Height)
                Dim topLeft As New Point(0, 0)
                ToGlobal(topLeft)
                ToGlobal(visible)
                Dim area As New Region(Rectangle.FromLTRB(topLeft.X, topLeft.Y, visible.X, visible.Y))
                If d.Grid.Show AndAlso Not d.Grid.ShowOnTop Then DrawGrid(g, area)
                For Each item As clsLaceItem In d.Items
                    If d.Layers.Active(item.Layer) Then item.DrawItem(d, g, RasterOps.R2_COPYPEN)
                Next
                If d.Grid.Show AndAlso d.Grid.ShowOnTop Then DrawGrid(g, area)
                PaintGuidelines(d, g)
                PaintBackgroundHandles(d, g)
                d.HighlightItems(g)
            Finally
                g.Dispose()
            End Try
            pictureValid = True
            pictureItems = d.Items.Count
        Finally
            entered.CopyTo(d.AddCurve, 0)
            paintingPicture = False
        End Try
    End Sub

    Private Sub PaintBackgroundPicture(d As frmDocument, g As Graphics)
        Dim bg As clsBackground = d.background
        If bg Is Nothing OrElse bg.image Is Nothing OrElse Not bg.visible Then Return
        Dim sc As Double = ZoomOf(d) / 6
        Dim w As Single = CSng(bg.bgsize.Width * sc), h As Single = CSng(bg.bgsize.Height * sc)
        Dim state As GraphicsState = g.Save()
        g.TranslateTransform(CSng(bg.position.X * sc + w / 2), CSng(bg.position.Y * sc + h / 2))
        g.RotateTransform(bg.angle)
        g.DrawImage(bg.image, -w / 2, -h / 2, w, h)
        g.Restore(state)
    End Sub

    ' The background picture's frame and its eight handles, for the background adjust tool.
    Private Sub PaintBackgroundHandles(d As frmDocument, g As Graphics)
        Dim bg As clsBackground = d.background
        If bg Is Nothing OrElse bg.image Is Nothing OrElse Not bg.visible Then Return
        If d.CurrentTool = ToolType.TOOL_BGADJUST Then
            Dim box As Rectangle = bg.GetBGBoundingBox
            Dim saved As Matrix = g.Transform
            g.ResetTransform()
            Using p As New Pen(Color.Black, 1)
                p.DashStyle = DashStyle.Dash
                g.DrawRectangle(p, ScreenRect(d, box))
                p.DashStyle = DashStyle.Solid
                For i As Integer = 1 To 8
                    Dim hr As Rectangle = ScreenRect(d, bg.GetHandleRect(d, box, i, 108))
                    g.FillRectangle(Brushes.White, hr)
                    g.DrawRectangle(p, hr)
                Next
            End Using
            g.Transform = saved
        End If
    End Sub

    Private Sub PaintGuidelines(d As frmDocument, g As Graphics)
        If Not d.Grid.ShowGuidelines OrElse d.Guidelines Is Nothing Then Return
        Dim saved As Matrix = g.Transform
        g.ResetTransform()
        Dim col As Color = d.Grid.GuidelineColor
        If col.A = 0 Then col = Color.Blue
        For Each gl As modStructures.Guideline In d.Guidelines
            Using p As New Pen(col, If(gl.selected, 3, 1))
                Dim pt As Point = gl.xypos
                If pt.X < 0 Then
                    pt.X = 0
                    ToScreen(d, pt, False)
                    g.DrawLine(p, 0, pt.Y, ClientSize.Width, pt.Y)
                Else
                    pt.Y = 0
                    ToScreen(d, pt, False)
                    g.DrawLine(p, pt.X, 0, pt.X, ClientSize.Height)
                End If
            End Using
        Next
        g.Transform = saved
    End Sub

#End Region

#Region "GDI drawing helpers"

    ' Every helper takes client pixels and ignores the Graphics' transform. R2_COPYPEN draws
    ' straight away; the XOR ops toggle a preview figure (see XorFigure).
    Private Sub Figure(g As Graphics, kind As FigureKind, pts As PointF(), colour As Color, colour2 As Color, width As Single, dash As DashStyle, rop As RasterOps)
        If rop = RasterOps.R2_NOP OrElse pts Is Nothing OrElse pts.Length = 0 Then Return
        Dim f As New XorFigure With {.Kind = kind, .Pts = pts, .Colour = colour, .Colour2 = colour2, .Width = Math.Max(1, width), .Dash = dash}
        If f.IsEmpty Then Return
        If (rop = RasterOps.R2_NOTXORPEN OrElse rop = RasterOps.R2_XORPEN OrElse rop = RasterOps.R2_NOT) AndAlso Not paintingPicture Then
            CheckView()
            Dim old As XorFigure = xorFigures.Find(Function(x) x.SameAs(f))
            If old IsNot Nothing Then xorFigures.Remove(old) Else xorFigures.Add(f)
            ownInvalidate = True
            Invalidate(f.Bounds)
            ownInvalidate = False
            Return
        End If
        ' Drawn straight onto the window: the next repaint renews the picture.
        If Not paintingPicture Then pictureValid = False
        Dim saved As Matrix = g.Transform
        g.ResetTransform()
        DrawFigure(g, f)
        g.Transform = saved
    End Sub

    Private Shared Sub DrawFigure(g As Graphics, f As XorFigure)
        Using pen As New Pen(f.Colour, f.Width), br As New SolidBrush(f.Colour)
            pen.DashStyle = f.Dash
            If f.Width > 1 Then
                pen.StartCap = LineCap.Round
                pen.EndCap = LineCap.Round
                pen.LineJoin = LineJoin.Round
            End If
            Dim b As RectangleF = RectangleF.FromLTRB(f.Pts(0).X, f.Pts(0).Y, f.Pts(f.Pts.Length - 1).X, f.Pts(f.Pts.Length - 1).Y)
            Select Case f.Kind
                Case FigureKind.Line
                    g.DrawLine(pen, f.Pts(0), f.Pts(1))
                Case FigureKind.Bezier
                    g.DrawBezier(pen, f.Pts(0), f.Pts(1), f.Pts(2), f.Pts(3))
                Case FigureKind.Lines
                    If f.Pts.Length > 1 Then g.DrawLines(pen, f.Pts)
                Case FigureKind.Rectangle
                    g.DrawRectangle(pen, b.X, b.Y, b.Width, b.Height)
                Case FigureKind.Ellipse
                    g.DrawEllipse(pen, b)
                Case FigureKind.FillEllipse
                    g.FillEllipse(br, b)
                Case FigureKind.FillFrameEllipse
                    Using fill As New SolidBrush(f.Colour2)
                        g.FillEllipse(fill, b)
                    End Using
                    g.DrawEllipse(pen, b)
                Case FigureKind.FillRectangle
                    g.FillRectangle(br, b)
                Case FigureKind.FillPolygon
                    g.FillPolygon(br, f.Pts)
                Case FigureKind.Polygon
                    g.DrawPolygon(pen, f.Pts)
                Case FigureKind.Leaf
                    Using path As New GraphicsPath()
                        path.AddBezier(f.Pts(0), f.Pts(1), f.Pts(2), f.Pts(3))
                        path.AddBezier(f.Pts(4), f.Pts(5), f.Pts(6), f.Pts(7))
                        path.CloseFigure()
                        g.FillPath(br, path)
                    End Using
            End Select
        End Using
    End Sub

    Private Shared Function Pf(ParamArray pts As Point()) As PointF()
        Return pts.Select(Function(p) New PointF(p.X, p.Y)).ToArray()
    End Function

    ' The two corners of a box, normalised, as its figure points.
    Private Shared Function BoxPts(r As Rectangle) As PointF()
        Return {New PointF(Math.Min(r.Left, r.Right), Math.Min(r.Top, r.Bottom)), New PointF(Math.Max(r.Left, r.Right), Math.Max(r.Top, r.Bottom))}
    End Function

    Public Sub GDI_DrawLine(g As Graphics, pen As Pen, p1 As Point, p2 As Point, rop As RasterOps, style As PenStyles)
        Dim dash As DashStyle = If(style <> PenStyles.PS_SOLID AndAlso style <= PenStyles.PS_DASHDOTDOT, CType(style, DashStyle), pen.DashStyle)
        Figure(g, FigureKind.Line, Pf(p1, p2), pen.Color, Color.Empty, pen.Width, dash, rop)
    End Sub

    Public Sub GDI_DrawBezier(g As Graphics, pen As Pen, item As clsLaceItem, rop As RasterOps)
        Figure(g, FigureKind.Bezier, Pf(item.StartPt, item.CtrlPt1, item.CtrlPt2, item.EndPt), pen.Color, Color.Empty, pen.Width, pen.DashStyle, rop)
    End Sub

    Public Sub GDI_DrawCurves(g As Graphics, pts As PointF(), pen As Pen, rop As RasterOps)
        Figure(g, FigureKind.Lines, CType(pts.Clone, PointF()), pen.Color, Color.Empty, pen.Width, pen.DashStyle, rop)
    End Sub

    Public Sub GDI_DrawRectangle(g As Graphics, pen As Pen, r As Rectangle, rop As RasterOps)
        Figure(g, FigureKind.Rectangle, BoxPts(r), pen.Color, Color.Empty, pen.Width, pen.DashStyle, rop)
    End Sub

    Public Sub GDI_DrawEllipse(g As Graphics, pen As Pen, r As Rectangle, rop As RasterOps)
        Figure(g, FigureKind.Ellipse, BoxPts(r), pen.Color, Color.Empty, pen.Width, pen.DashStyle, rop)
    End Sub

    Public Sub GDI_DrawAndFrameEllipse(g As Graphics, pen As Pen, fill As Color, r As Rectangle, rop As RasterOps)
        Figure(g, FigureKind.FillFrameEllipse, BoxPts(r), pen.Color, fill, pen.Width, pen.DashStyle, rop)
    End Sub

    Public Sub GDI_FillEllipse(g As Graphics, r As Rectangle, col As Color, rop As RasterOps)
        Figure(g, FigureKind.FillEllipse, BoxPts(r), col, Color.Empty, 1, DashStyle.Solid, rop)
    End Sub

    Public Sub GDI_FillPolygon(g As Graphics, br As SolidBrush, pts As Point(), rop As RasterOps)
        Figure(g, FigureKind.FillPolygon, Pf(pts), br.Color, Color.Empty, 1, DashStyle.Solid, rop)
    End Sub

    Public Sub GDI_FillRectangle(g As Graphics, br As SolidBrush, x As Integer, y As Integer, w As Integer, h As Integer, rop As RasterOps)
        Figure(g, FigureKind.FillRectangle, BoxPts(New Rectangle(x, y, w, h)), br.Color, Color.Empty, 1, DashStyle.Solid, rop)
    End Sub

    Public Sub GDI_FrameEllipse(g As Graphics, r As Rectangle, col As Color, width As Single, style As PenStyles, rop As RasterOps)
        Figure(g, FigureKind.Ellipse, BoxPts(r), col, Color.Empty, width, PenDash(style), rop)
    End Sub

    Public Sub GDI_FramePolygon(g As Graphics, pen As Pen, pts As Point(), rop As RasterOps)
        Figure(g, FigureKind.Polygon, Pf(pts), pen.Color, Color.Empty, pen.Width, pen.DashStyle, rop)
    End Sub

    Public Sub GDI_FrameRectangle(g As Graphics, r As Rectangle, col As Color, width As Single, style As PenStyles, rop As RasterOps)
        Figure(g, FigureKind.Rectangle, BoxPts(r), col, Color.Empty, width, PenDash(style), rop)
    End Sub

    ''' <summary>
    ''' A leaf: Bezier i1 and then Bezier i2 (which runs back from i1's end), closed and filled.
    ''' </summary>
    Public Sub GDI_Leaf(g As Graphics, col As Color, i1 As clsLaceItem, i2 As clsLaceItem, rop As RasterOps)
        Figure(g, FigureKind.Leaf, Pf(i1.StartPt, i1.CtrlPt1, i1.CtrlPt2, i1.EndPt, i2.StartPt, i2.CtrlPt1, i2.CtrlPt2, i2.EndPt), col, Color.Empty, 1, DashStyle.Solid, rop)
    End Sub

    Private Shared Function PenDash(style As PenStyles) As DashStyle
        If style >= PenStyles.PS_SOLID AndAlso style <= PenStyles.PS_DASHDOTDOT Then Return CType(style, DashStyle)
        Return DashStyle.Solid
    End Function

#End Region

End Class
