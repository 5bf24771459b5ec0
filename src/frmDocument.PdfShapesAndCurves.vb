' Draws lace items (shapes, arrows and B-spline curves) into a PDF through ABCpdf's PDFContent,
' and rotates the selected items about a pivot, with helpers for polar remapping, curve offsets
' and bounds, and walking an ellipse's outline. Each PDF routine saves the graphics state and sets
' the width from EPSWidths(1) times the item width. It passes item points through ScalePDFPoint
' and then NormalisePoint against the page height, draws, restores the state and adds the content
' to the document. The curve path fills the form's AddCurve array with control points, and BSpline
' then fills DrawCurve via Compute_Intervals, Compute_Point and the recursive Blend, so AddCurve
' must be loaded before BSpline runs. DoRotateRoundPoint builds and checks every rotated copy
' before it removes or adds anything.
Imports WebSupergoo.ABCpdf7
Imports DevComponents.DotNetBar

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

    'Curves

#Region "PDF Support"
    ''' <summary>
    ''' Outlines Item.Shape inside the box spanned by StartPt and EndPt. A shape type with no Case
    ''' still gets an empty save/restore block added to the document. sPR holds 40 vertices, so a
    ''' star needs Item.TextType of at most 20.
    ''' </summary>
    Public Sub DrawPDFShape(ByRef pdf As Doc, Item As clsLaceItem, pageheight As Single)
        Dim sPR(0 To 39) As PointF
        Dim Centre As PointF
        Dim i As Integer, XR As Single, YR As Single, Angle As Single
        Dim Height As Single, Width As Single
        Dim NumSides As Integer
        Dim m As Single, n As Single
        Dim ovalrect As New TRect

        Dim content As New PDFContent(pdf)
        content.SaveState()
        ' The item width is multiplied by EPSWidths(1), the same factor the arrow and curve
        ' routines use.
        content.SetLineWidth((EPSWidths(1) * Item.Width))
        content.SetRGBStrokeColor(Item.Colour)

        Dim sp As PointF = ScalePDFPoint(Item.StartPt)
        Dim ep As PointF = ScalePDFPoint(Item.EndPt)
        ' Points are scaled first and then normalised against pageheight; every drawing routine
        ' here keeps that order.
        NormalisePoint(sp, pageheight)
        NormalisePoint(ep, pageheight)
        Select Case Item.Shape
            Case ShapeType.SHAPE_CIRCLE
                Width = Math.Abs(ep.X - sp.X)
                Height = Math.Abs(ep.Y - sp.Y)
                ' Normalize orders the corners so the centre and radii come out the same whichever
                ' corner was drawn first. For example, sp (10,20) and ep (50,80) give centre
                ' (30,50) and radii 20 and 30.
                ovalrect = New TRect(sp.X, sp.Y, ep.X, ep.Y)
                ovalrect.Normalize()
                Dim l As Single = ovalrect.left
                Dim t1 As Single = ovalrect.top
                Dim r As Single = ovalrect.right
                Dim b As Single = ovalrect.bottom
                Dim cx As Single = CSng((ovalrect.left + ovalrect.right) / 2)
                Dim cy As Single = CSng((ovalrect.top + ovalrect.bottom) / 2)
                content.Arc(0, 360, cx, cy, Math.Abs(cx - l), Math.Abs(cy - t1), 0, True)
                content.Stroke()
            Case ShapeType.SHAPE_SQUARE
                ' This is an axis-aligned rectangle through the two corners, so it works for
                ' either drag direction.
                content.Move(sp.X, sp.Y)
                content.Line(ep.X, sp.Y)
                content.Line(ep.X, ep.Y)
                content.Line(sp.X, ep.Y)
                content.Close()
                content.Stroke()
            Case ShapeType.SHAPE_DIAMOND
                ' The diamond's vertices are the midpoints of the box's top, right, bottom and
                ' left edges, in that order.
                sPR(0) = New PointF((sp.X + ep.X) / 2, sp.Y)
                sPR(1) = New PointF(ep.X, (sp.Y + ep.Y) / 2)
                sPR(2) = New PointF((sp.X + ep.X) / 2, ep.Y)
                sPR(3) = New PointF(sp.X, (sp.Y + ep.Y) / 2)
                content.Move(sPR(0).X, sPR(0).Y)
                content.Line(sPR(1).X, sPR(1).Y)
                content.Line(sPR(2).X, sPR(2).Y)
                content.Line(sPR(3).X, sPR(3).Y)
                content.Close()
                content.Stroke()
            Case ShapeType.SHAPE_HEXAGON
                ' XR and YR both take Width, so the hexagon, pentagon and triangle are regular on
                ' a circle of half the box width, and the box height does not affect them.
                Width = Math.Abs(ep.X - sp.X) / 2
                Height = Math.Abs(ep.Y - sp.Y) / 2
                Centre = New PointF((sp.X + ep.X) / 2, (sp.Y + ep.Y) / 2)
                NumSides = 6
                For i = 0 To NumSides - 1
                    Angle = (180 - Item.Angle)
                    ' Vertex i sits at i*360/NumSides + (180 - Item.Angle) - 90 degrees. With
                    ' Item.Angle 0, the first vertex is at 90 degrees, so it lies at (0, +radius)
                    ' from the centre.
                    Angle = CSng((i * (360 / NumSides) + Angle - 90) * Math.PI / 180)
                    XR = Width
                    YR = Width
                    sPR(i) = New PointF(XR * Math.Cos(Angle), YR * Math.Sin(Angle))
                    sPR(i).X += Centre.X
                    sPR(i).Y += Centre.Y
                Next
                content.Move(sPR(0).X, sPR(0).Y)
                ' The fixed bounds 1 to 5 here, and 1 to 4 and 1 to 2 below, must match NumSides
                ' for each polygon.
                For i = 1 To 5
                    content.Line(sPR(i).X, sPR(i).Y)
                Next
                content.Close()
                content.Stroke()
            Case ShapeType.SHAPE_PENTAGON
                Width = Math.Abs(ep.X - sp.X) / 2
                Height = Math.Abs(ep.Y - sp.Y) / 2
                Centre = New PointF((sp.X + ep.X) / 2, (sp.Y + ep.Y) / 2)
                NumSides = 5
                For i = 0 To NumSides - 1
                    Angle = (180 - Item.Angle)
                    Angle = CSng((i * (360 / NumSides) + Angle - 90) * Math.PI / 180)
                    XR = Width
                    YR = Width
                    sPR(i) = New PointF(XR * Math.Cos(Angle), YR * Math.Sin(Angle))
                    sPR(i).X += Centre.X
                    sPR(i).Y += Centre.Y
                Next
                content.Move(sPR(0).X, sPR(0).Y)
                For i = 1 To 4
                    content.Line(sPR(i).X, sPR(i).Y)
                Next
                content.Close()
                content.Stroke()
            Case ShapeType.SHAPE_TRIANGLE
                Width = Math.Abs(ep.X - sp.X) / 2
                Height = Math.Abs(ep.Y - sp.Y) / 2
                Centre = New PointF((sp.X + ep.X) / 2, (sp.Y + ep.Y) / 2)
                NumSides = 3
                For i = 0 To NumSides - 1
                    Angle = (180 - Item.Angle)
                    ' With Item.Angle 0, the triangle's vertices fall at 90, 210 and 330 degrees.
                    Angle = CSng((i * (360 / NumSides) + Angle - 90) * Math.PI / 180)
                    XR = Width
                    YR = Width
                    sPR(i) = New PointF(XR * Math.Cos(Angle), YR * Math.Sin(Angle))
                    sPR(i).X += Centre.X
                    sPR(i).Y += Centre.Y
                Next
                content.Move(sPR(0).X, sPR(0).Y)
                For i = 1 To 2
                    content.Line(sPR(i).X, sPR(i).Y)
                Next
                content.Close()
                content.Stroke()
            Case ShapeType.SHAPE_STAR
                Width = Math.Abs(ep.X - sp.X) / 2
                Height = Math.Abs(ep.Y - sp.Y) / 2
                Centre = New PointF((sp.X + ep.X) / 2, (sp.Y + ep.Y) / 2)
                ' A star has TextType points, laid out as 2*TextType vertices that alternate
                ' between inner and outer. Unlike the polygons, it has no -90 offset, and it uses
                ' Width and Height separately, so it stretches to fill the box.
                NumSides = Item.TextType * 2
                For i = 0 To NumSides - 1
                    Angle = (180 - Item.Angle)
                    Angle = CSng((i * (360 / NumSides) + Angle) * Math.PI / 180)
                    ' Odd indices (Mod gives 1) take the outer radius. Even indices shrink it by
                    ' Item.Size percent: with Width 50 and Size 40 the inner x radius is 30, and
                    ' Size 100 pulls the inner points onto the centre.
                    If (i Mod 2) Then
                        XR = Width
                        YR = Height
                    Else
                        XR = CSng(Width * (100 - Item.Size) / 100)
                        YR = CSng(Height * (100 - Item.Size) / 100)
                    End If
                    sPR(i) = New PointF(XR * Math.Cos(Angle), YR * Math.Sin(Angle))
                    sPR(i).X += Centre.X
                    sPR(i).Y += Centre.Y
                Next
                content.Move(sPR(0).X, sPR(0).Y)
                For i = 1 To NumSides - 1
                    content.Line(sPR(i).X, sPR(i).Y)
                Next
                content.Close()
                content.Stroke()
            Case ShapeType.SHAPE_ROTSQUARE
                ' The drag from sp to ep becomes one side, and the square is completed by adding
                ' the perpendicular vector (-n, m). For example, sp (0,0) and ep (10,0) give m=10
                ' and n=0, so the other corners are (10,10) and (0,10).
                m = ep.X - sp.X
                n = ep.Y - sp.Y
                'move to start point
                sPR(0) = sp
                'draw line to end point
                sPR(1) = ep
                'draw line to next point
                sPR(2).X = ep.X - n
                sPR(2).Y = ep.Y + m
                'draw line to last point
                sPR(3).X = sp.X - n
                sPR(3).Y = sp.Y + m
                'and close back to start point
                content.Move(sPR(0).X, sPR(0).Y)
                For i = 1 To 3
                    content.Line(sPR(i).X, sPR(i).Y)
                Next
                content.Close()
                content.Stroke()
        End Select
        ' Restoring before AddToDoc keeps the width and colour changes inside this block.
        content.RestoreState()
        content.AddToDoc()
    End Sub

    ''' <summary>
    ''' Strokes a line from start to end, then adds a head at the end point when the points differ.
    ''' The fill colour is set too because the RXP and triangle heads are filled.
    ''' </summary>
    Public Sub DrawPDFArrow(ByRef pdf As Doc, Item As clsLaceItem, pageheight As Single)
        Dim sp As PointF
        Dim ep As PointF
        Dim content As New PDFContent(pdf)
        content.SaveState()
        content.SetLineWidth((EPSWidths(1) * Item.Width))
        content.SetRGBStrokeColor(Item.Colour)
        content.SetRGBNonStrokeColor(Item.Colour)

        sp = ScalePDFPoint(Item.StartPt)
        ep = ScalePDFPoint(Item.EndPt)
        NormalisePoint(sp, pageheight)
        NormalisePoint(ep, pageheight)
        content.Move(sp.X, sp.Y)
        content.Line(ep.X, ep.Y)
        content.Stroke()

        ' This compares the unscaled item points. Equal points give no direction, so only the
        ' shaft is drawn.
        If Item.StartPt <> Item.EndPt Then
            ' The head size grows by half a unit per Size step: Size 1 gives 1 and Size 3 gives 2.
            ' It is then multiplied by screen.GetXF(Me) and 6/5 and passed through ScalePDFValue.
            Dim aw As Single = ( _
                    (CSng(Item.Size) - 1) / 2 + 1)
            Dim awm As Single = aw * screen.GetXF(Me) * 6 / 5
            awm = ScalePDFValue(awm)
            ' theta points from the end back toward the start, using unscaled points. Taking 2*pi
            ' minus theta means an arrow-space point (0, d) lands d from ep along (cos theta, -sin
            ' theta) of the original angle.
            Dim theta As Single = CSng(Math.Atan2(Item.StartPt.Y - Item.EndPt.Y, Item.StartPt.X - Item.EndPt.X))
            theta = CSng(2 * Math.PI - theta)
            ' APs has eight slots, which is exactly what the RXP head uses, with the origin as
            ' both its first and last point.
            Dim APs(7) As PointF
            Dim L As Integer
            Select Case Item.ArrowType
                Case ArrowType.RXP_ARROW
                    Dim i As Integer = 0
                    APs(i) = New PointF(0, 0)
                    ' The RXP head is barbed: its tips are 3 units either side and 10 back, with
                    ' notch points 0.5 either side and 8 back, all times awm.
                    i = i + 1 : APs(i) = New PointF(CSng(-3 * awm), CSng(10 * awm))
                    i = i + 1 : APs(i) = New PointF(CSng(-2.5 * awm), CSng(10 * awm))
                    i = i + 1 : APs(i) = New PointF(CSng(-0.5 * awm), CSng(8 * awm))
                    i = i + 1 : APs(i) = New PointF(CSng(0.5 * awm), CSng(8 * awm))
                    i = i + 1 : APs(i) = New PointF(CSng(2.5 * awm), CSng(10 * awm))
                    i = i + 1 : APs(i) = New PointF(CSng(3 * awm), CSng(10 * awm))
                    i = i + 1 : APs(i) = New PointF(0, 0)
                    i = i + 1
                    For L = 0 To i - 1 Step 1
                        APs(L) = CalcPDFArrowPoint(APs(L), theta, ep)
                    Next L
                    content.Move(APs(0).X, APs(0).Y)
                    For L = 1 To i - 1
                        content.Line(APs(L).X, APs(L).Y)
                    Next L
                    content.Close()
                    content.Fill()
                Case ArrowType.SIMPLE_ARROW
                    ' Building a Point rounds each offset to a whole unit with Fix(x + 0.5) before
                    ' it widens to PointF, whereas the RXP head keeps fractional offsets. Each
                    ' barb is its own stroked subpath that ends at the tip.
                    Dim pNFrom As PointF = CalcPDFArrowPoint(New Point(CInt(Fix(-3 * awm + 0.5)), CInt(Fix(10 * awm + 0.5))), theta, ep)
                    content.Move(pNFrom.X, pNFrom.Y)
                    content.Line(ep.X, ep.Y)
                    pNFrom = CalcPDFArrowPoint(New Point(CInt(Fix(3 * awm + 0.5)), CInt(Fix(10 * awm + 0.5))), theta, ep)
                    content.Move(pNFrom.X, pNFrom.Y)
                    content.Line(ep.X, ep.Y)
                    content.Stroke()
                Case ArrowType.TRIANGLE_ARROW
                    Dim pts(2) As PointF
                    pts(0) = ep
                    pts(1) = CalcPDFArrowPoint(New Point(CInt(Fix(-3 * awm + 0.5)), CInt(Fix(10 * awm + 0.5))), theta, ep)
                    pts(2) = CalcPDFArrowPoint(New Point(CInt(Fix(3 * awm + 0.5)), CInt(Fix(10 * awm + 0.5))), theta, ep)
                    content.Move(pts(0).X, pts(0).Y)
                    content.Line(pts(1).X, pts(1).Y)
                    content.Line(pts(2).X, pts(2).Y)
                    content.Close()
                    content.Fill()
                Case ArrowType.SIMPLE_SMALL_ARROW
                    ' The small variants use 2 units across and 4 back instead of 3 and 10.
                    Dim pNFrom As PointF = CalcPDFArrowPoint(New Point(CInt(Fix(-2 * awm + 0.5)), CInt(Fix(4 * awm + 0.5))), theta, ep)
                    content.Move(pNFrom.X, pNFrom.Y)
                    content.Line(ep.X, ep.Y)
                    pNFrom = CalcPDFArrowPoint(New Point(CInt(Fix(2 * awm + 0.5)), CInt(Fix(4 * awm + 0.5))), theta, ep)
                    content.Move(pNFrom.X, pNFrom.Y)
                    content.Line(ep.X, ep.Y)
                    content.Stroke()
                Case ArrowType.TRIANGLE_SMALL_ARROW
                    Dim pts(2) As PointF
                    pts(0) = ep
                    pts(1) = CalcPDFArrowPoint(New Point(CInt(Fix(-2 * awm + 0.5)), CInt(Fix(4 * awm + 0.5))), theta, ep)
                    pts(2) = CalcPDFArrowPoint(New Point(CInt(Fix(2 * awm + 0.5)), CInt(Fix(4 * awm + 0.5))), theta, ep)
                    content.Move(pts(0).X, pts(0).Y)
                    content.Line(pts(1).X, pts(1).Y)
                    content.Line(pts(2).X, pts(2).Y)
                    content.Close()
                    content.Fill()
            End Select
        End If
        content.RestoreState()
        content.AddToDoc()
    End Sub

    ''' <summary>
    ''' Rotates p by theta and moves it to Start, with p.Y running along the arrow's axis. For
    ''' example, at theta 0, p (-3,10) becomes Start plus (10,-3).
    ''' </summary>
    Public Function CalcPDFArrowPoint(ByVal p As PointF, ByVal theta As Single, ByVal Start As PointF) As PointF
        Dim y As New Single
        Dim x As New Single
        y = CSng(p.X * Math.Cos(theta) + p.Y * Math.Sin(theta))
        x = CSng(-1 * p.X * Math.Sin(theta) + p.Y * Math.Cos(theta))
        x = x + Start.X
        y = y + Start.Y
        Return New PointF(x, y)
    End Function

    ''' <summary>
    ''' Returns without drawing when there are no elements or the parent form is not frmMain.
    ''' AddCurve must have room for Elements.Count points.
    ''' </summary>
    Public Sub DrawPDFSuperCurve(ByRef pdf As Doc, Item As clsLaceItem, pageheight As Single)
        If Item.Elements.Count = 0 Then Exit Sub
        Dim mf As frmMain = TryCast(ParentForm, frmMain)
        If mf Is Nothing Then Exit Sub

        Dim k As Integer
        Dim p As ilsPoint

        Dim content As New PDFContent(pdf)
        content.SaveState()
        content.SetLineWidth((EPSWidths(1) * Item.Width))
        content.SetRGBStrokeColor(Item.Colour)

        k = 0
        For Each p In Item.Elements
            AddCurve(k) = p.Point
            k = k + 1
        Next

        ' With zero curve steps, nothing is added to the document and no twists are drawn.
        If mf.gPrefs.CurveSteps = 0 Then
            Exit Sub
        End If
        NUMPOINTS = 1000
        '****Redevelop curve
        BSpline(Item.Elements.Count, 3, mf.gPrefs.CurveSteps)

        Dim pt As New PointF
        ' DrawCurve holds the samples in item coordinates, so each one is scaled and normalised in
        ' turn and joined as a polyline of CurveSteps points.
        pt = ScalePDFPoint(DrawCurve(0))
        NormalisePoint(pt, pageheight)
        content.Move(pt.X, pt.Y)
        For k = 1 To mf.gPrefs.CurveSteps - 1
            pt = ScalePDFPoint(DrawCurve(k))
            NormalisePoint(pt, pageheight)
            content.Line(pt.X, pt.Y)
        Next
        content.Stroke()
        content.RestoreState()
        content.AddToDoc()
        ' The twists are drawn after the curve's content has been added.
        DrawPDFTwists(pdf, Item, pageheight)
    End Sub

    ''' <summary>
    ''' Samples a clamped B-spline through AddCurve(0..n-1) into DrawCurve(0..num_output-1), where t
    ''' is the degree. It turns n into the last index and t into the order. For 5 points at degree
    ''' 3, n=4 and t=4, the knots are 0,0,0,0,1,2,2,2,2, and v runs from 0 to below 2.
    ''' </summary>
    Public Sub BSpline(ByVal n As Integer, ByVal t As Integer, ByVal num_output As Integer)

        Dim k As Integer
        Dim v As Double
        Dim increment As Double
        Dim u() As Integer
        Dim output As New PointF

        If num_output = 0 Then Exit Sub

        n = n - 1
        t = t + 1
        ReDim u(0 To n + t)

        Call Compute_Intervals(u, n, t)


        ' The parameter range is n-t+2, shared over num_output-1 steps. With fewer than four
        ' points every knot is 0, so the increment is 0 and every sample except the last comes out
        ' at (0,0).
        increment = (n - t + 2) / (num_output - 1)

        v = 0
        For k = 0 To num_output - 2
            Call Compute_Point(u, n, t, v, output)
            DrawCurve(k) = New PointF(output.X, output.Y)
            v = v + increment
        Next
        ' At the top knot the half-open basis in Blend gives zero everywhere, so the last sample
        ' is set directly to the last control point.
        DrawCurve(num_output - 1) = New PointF(AddCurve(n).X, AddCurve(n).Y)

    End Sub

    ''' <summary>
    ''' Fills the clamped uniform knot vector: t zeros, then 1 up to n-t+1, then n-t+2 repeated. The
    ''' innermost test is always true once the first two have failed.
    ''' </summary>
    Public Sub Compute_Intervals(ByRef u() As Integer, ByVal n As Integer, ByVal t As Integer)

        Dim j As Integer

        For j = 0 To n + t
            If j < t Then
                u(j) = 0
            Else
                If (t <= j) And (j <= n) Then
                    u(j) = j - t + 1
                Else
                    If j > n Then
                        u(j) = n - t + 2
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Weights every control point by its basis value at v and returns the sum through output.
    ''' </summary>
    Public Sub Compute_Point(ByRef u() As Integer, ByVal n As Integer, ByVal t As Integer, ByVal v As Double, ByRef output As PointF)

        Dim k As Integer
        Dim b As Double
        Dim sumx As Double
        Dim sumy As Double

        sumx = 0
        sumy = 0

        For k = 0 To n

            b = Blend(k, t, u, v)
            sumx = sumx + AddCurve(k).X * b
            sumy = sumy + AddCurve(k).Y * b

        Next

        output.X = CSng(sumx)
        output.Y = CSng(sumy)

    End Sub

    ''' <summary>
    ''' Computes the Cox-de Boor basis recursively, making up to two calls per level down to order
    ''' 1. At order 1 the interval is half-open, so v equal to the top knot yields 0.
    ''' </summary>
    Public Function Blend(ByVal k As Integer, ByVal t As Integer, ByRef u() As Integer, ByVal v As Double) As Double
        Dim value As Double
        Dim b1 As Double
        Dim b2 As Double

        If t = 1 Then
            If (u(k) <= v) And (v < u(k + 1)) Then
                value = 1
            Else
                value = 0
            End If
        Else
            ' When both knot spans are empty, both terms would divide by zero, so the value is 0.
            If ((u(k + t - 1) = u(k))) And (u(k + t) = u(k + 1)) Then
                value = 0

            Else
                ' An empty left span drops the left term and keeps only the right one; the next
                ' test is the mirror image of this case.
                If (u(k + t - 1) = u(k)) Then
                    b2 = Blend(k + 1, t - 1, u, v)
                    value = ((u(k + t) - v) / (u(k + t) - u(k + 1))) * b2
                Else
                    If (u(k + t) = u(k + 1)) Then
                        b1 = Blend(k, t - 1, u, v)
                        value = ((v - u(k)) / (u(k + t - 1) - u(k))) * b1

                    Else
                        b1 = Blend(k, t - 1, u, v)
                        b2 = Blend(k + 1, t - 1, u, v)
                        value = ((v - u(k)) / (u(k + t - 1) - u(k))) * b1 + ((u(k + t) - v) / (u(k + t) - u(k + 1))) * b2

                    End If
                End If
            End If
        End If

        Return (value)
    End Function
#End Region
    Public Sub DoRotateRoundPoint(ByVal pivot As Point)
        Dim origAngle As Double = frotateroundpoint.selAngle
        ' The selected angle is in degrees and is converted to radians.
        origAngle = (origAngle * Math.PI * 2) / 360
        Dim rectA As TRect = GetSurroundRect()
        Dim rectHeight As Integer = rectA.bottom - rectA.top
        Dim rectWidth As Integer = rectA.right - rectA.left
        Dim offx As Integer = pivot.X
        Dim offy As Integer = pivot.Y

        Dim tmpItem As clsLaceItem
        Dim nitems As New List(Of clsLaceItem)
        Dim TopUndo As Boolean = True
        ' This snapshot of the undo list is restored if any copy fails validation.
        Dim undoBefore As New List(Of clsLaceItem)(UndoItems)
        ' Maps each original group ID to a fresh one, so copies from the same group share a new
        ' group separate from the originals.
        Dim GroupIdLookup As New Dictionary(Of String, String)
        ' Text, shape and picture items are never rotated.
        For Each itm In Items
            If itm.Selected AndAlso itm.Type <> LaceItemType.LACEITEM_TEXT AndAlso itm.Type <> LaceItemType.LACEITEM_SHAPE AndAlso itm.Type <> LaceItemType.LACEITEM_PICTURE Then
                Dim X, Y As Double
                Dim p As ilsPoint
                'do rotate
                'add in copy
                tmpItem = New clsLaceItem(itm)
                tmpItem.ID = GUID : GUID += 1
                tmpItem.Selected = False
                ' When originals are kept, nothing is recorded here. Otherwise a delete undo is
                ' saved and the item is only marked; removal waits until every copy has passed
                ' ItemValid. Only the first SaveUndo of the operation gets True.
                If frotateroundpoint.selLeaveOriginal Then
                Else
                    SaveUndo(itm, UndoType.UNDO_DELETE, TopUndo)
                    TopUndo = False
                    itm.DeleteIt = True
                End If
                ' Off the polar grid, each point is moved to the pivot, rotated, rounded with CInt
                ' and moved back. For example, pivot (100,100), point (150,100) and 90 degrees
                ' give (100,150).
                If Grid.Type <> GridType.Polar Then
                    If tmpItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                        For Each p In tmpItem.Elements
                            p.Offset(-1 * offx, -1 * offy)
                            X = (p.x * Math.Cos(origAngle)) - (p.y * Math.Sin(origAngle))
                            Y = (p.x * Math.Sin(origAngle)) + (p.y * Math.Cos(origAngle))
                            p.x = CInt(X)
                            p.y = CInt(Y)
                            p.Offset(offx, offy)
                        Next
                    Else
                        tmpItem.StartPt.Offset(-1 * offx, -1 * offy)
                        X = (tmpItem.StartPt.X * Math.Cos(origAngle)) - (tmpItem.StartPt.Y * Math.Sin(origAngle))
                        Y = (tmpItem.StartPt.X * Math.Sin(origAngle)) + (tmpItem.StartPt.Y * Math.Cos(origAngle))
                        tmpItem.StartPt.X = CInt(X)
                        tmpItem.StartPt.Y = CInt(Y)
                        tmpItem.StartPt.Offset(offx, offy)
                        tmpItem.EndPt.Offset(-1 * offx, -1 * offy)
                        X = (tmpItem.EndPt.X * Math.Cos(origAngle)) - (tmpItem.EndPt.Y * Math.Sin(origAngle))
                        Y = (tmpItem.EndPt.X * Math.Sin(origAngle)) + (tmpItem.EndPt.Y * Math.Cos(origAngle))
                        tmpItem.EndPt.X = CInt(X)
                        tmpItem.EndPt.Y = CInt(Y)
                        tmpItem.EndPt.Offset(offx, offy)
                        If tmpItem.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                            tmpItem.CtrlPt1.Offset(-1 * offx, -1 * offy)
                            X = (tmpItem.CtrlPt1.X * Math.Cos(origAngle)) - (tmpItem.CtrlPt1.Y * Math.Sin(origAngle))
                            Y = (tmpItem.CtrlPt1.X * Math.Sin(origAngle)) + (tmpItem.CtrlPt1.Y * Math.Cos(origAngle))
                            tmpItem.CtrlPt1.X = CInt(X)
                            tmpItem.CtrlPt1.Y = CInt(Y)
                            tmpItem.CtrlPt1.Offset(offx, offy)

                            tmpItem.CtrlPt2.Offset(-1 * offx, -1 * offy)
                            X = (tmpItem.CtrlPt2.X * Math.Cos(origAngle)) - (tmpItem.CtrlPt2.Y * Math.Sin(origAngle))
                            Y = (tmpItem.CtrlPt2.X * Math.Sin(origAngle)) + (tmpItem.CtrlPt2.Y * Math.Cos(origAngle))
                            tmpItem.CtrlPt2.X = CInt(X)
                            tmpItem.CtrlPt2.Y = CInt(Y)
                            tmpItem.CtrlPt2.Offset(offx, offy)
                        End If
                    End If
                Else
                    ' On a polar grid the endpoints are instead turned about the grid centre by
                    ' ModForPaste, which also snaps them; the pivot is not used.
                    ModForPaste(tmpItem.StartPt, origAngle, 0)
                    ModForPaste(tmpItem.EndPt, origAngle, 0)
                    If tmpItem.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                        ModForPaste(tmpItem.CtrlPt1, origAngle, 0)
                        ModForPaste(tmpItem.CtrlPt2, origAngle, 0)
                    End If
                End If
                tmpItem.Selected = True
                If tmpItem.GroupID <> "" Then
                    If GroupIdLookup.ContainsKey(tmpItem.GroupID) Then
                        tmpItem.GroupID = GroupIdLookup(tmpItem.GroupID)
                    Else
                        tmpItem.GroupID = System.Guid.NewGuid.ToString
                        GroupIdLookup.Add(itm.GroupID, tmpItem.GroupID)
                    End If
                End If
                ' One copy off the grid stops the whole rotation before anything is removed from
                ' or added to Items; the originals' marks and undo records are taken back.
                If ItemValid(tmpItem) Then
                    nitems.Add(tmpItem)
                Else
                    MessageBoxEx.Show(My.Resources.Rotated_item_or_items_would_be_off_the_grid___, My.Resources.Rotate__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    tmpItem = Nothing
                    ' Clears the delete mark on every item, not only on the selected ones.
                    Items.ForEach(Sub(i) i.DeleteIt = False)
                    UndoItems = undoBefore
                    screen.Refresh()
                    Exit Sub
                End If
            End If
        Next
        ' Originals that were kept lose their selection; the copies were marked selected above.
        For Each itm In Items
            If itm.Selected AndAlso itm.Type <> LaceItemType.LACEITEM_TEXT AndAlso itm.Type <> LaceItemType.LACEITEM_SHAPE AndAlso itm.Type <> LaceItemType.LACEITEM_PICTURE Then
                itm.Selected = False
            End If
        Next
        ' Marked originals are removed only now, after every copy has been checked.
        Items.RemoveAll(Function(itm As clsLaceItem) itm.DeleteIt)
        For Each itm In nitems
            Items.Add(New clsLaceItem(itm))
            SaveUndo(itm, UndoType.UNDO_ADD, TopUndo)
            TopUndo = False
        Next
        screen.Refresh()

    End Sub

    ''' <summary>
    ''' Goes through a Point and writes the result back into p, so a curve node changes in place
    ''' (DoPaste passes the For Each variable over Elements).
    ''' </summary>
    Public Sub ModForPaste(ByRef p As ilsPoint, ByVal PPAngle As Double, ByVal PPRadial As Integer)
        Dim pt As New Point(p.Point)
        ModForPaste(pt, PPAngle, PPRadial)
        p.x = pt.X : p.y = pt.Y
    End Sub

    ''' <summary>
    ''' Turns p about the polar centre (PolarRadius, PolarRadius * PRatio) by PPAngle radians and
    ''' moves it outward 24 units per PPRadial step. For example, with PRatio 1, PolarRadius 100 and
    ''' PPAngle pi/2, (200,100) becomes (100,200) before snapping.
    ''' </summary>
    Public Sub ModForPaste(ByRef p As Point, ByVal PPAngle As Double, ByVal PPRadial As Integer)
        Dim Xp, Yp, Angle, Radial As Double
        Dim offX As Double = PolarRadius
        Dim offY As Double = PolarRadius * Grid.PRatio
        'center our axis
        Xp = p.X
        Yp = p.Y
        Xp = Xp - offX
        ' Dividing by PRatio makes the elliptical grid circular, so the angle and radius are true;
        ' multiplying by it afterwards restores the ellipse.
        Yp = Yp - offY

        'scale it
        Yp = Yp / Grid.PRatio

        'calculate our angle
        Angle = Math.Atan2(Yp, Xp)
        Radial = Math.Sqrt(Xp * Xp + Yp * Yp)

        Angle += PPAngle
        Radial += 24 * PPRadial
        Xp = Radial * Math.Cos(Angle)
        Yp = (Radial * Math.Sin(Angle)) * Grid.PRatio

        'uncenter our axis
        Xp += offX
        Yp += offY
        'put back into the point
        p.X = CInt(Fix(Xp))
        ' Fix truncates toward zero before the point is snapped.
        p.Y = CInt(Fix(Yp))
        ' The global snap flag is set only around this single SnapToGrid call.
        SnapIsGlobal = True
        SnapToGrid(Me, p, False)
        SnapIsGlobal = False
    End Sub

    ''' <summary>
    ''' Shifts every element of Item in place by (xoff, yoff); no new item is created.
    ''' </summary>
    Public Sub DuplicateCurve(ByRef Item As clsLaceItem, ByVal xoff As Integer, ByVal yoff As Integer)
        If Item.Elements.Count = 0 Then Exit Sub
        For Each p In Item.Elements
            p.Offset(xoff, yoff)
        Next
    End Sub

    ''' <summary>
    ''' The minimum x and minimum y are found separately, so they can come from different nodes. An
    ''' empty list returns (32000,32000), and coordinates above 32000 never lower it.
    ''' </summary>
    Public Function GetCurveTL(Item As clsLaceItem) As Point
        Dim tlx As New Point(32000, 32000)
        If Item.Elements.Count = 0 Then Return tlx
        For Each p In Item.Elements
            If p.x < tlx.X Then
                tlx.X = p.x
            End If
            If p.y < tlx.Y Then
                tlx.Y = p.y
            End If
        Next
        Return tlx
    End Function

    ''' <summary>
    ''' Approximates the ellipse perimeter with 500 chords, starting at angle pi, which is (CPx, CPy
    ''' - ry), using Sin for x and Cos for y. The centre and radii are rounded to integers first.
    ''' For radius 100 in both directions the result is about 628.3.
    ''' </summary>
    Private Function CircleLength(Item As clsLaceItem) As Double
        Dim totl, tempL As Double
        Dim sinStart, cosStart, x1, y1, sinEnd, cosEnd As Double
        Dim CPx As Integer = CInt((Item.StartPt.X + Item.EndPt.X) / 2)
        Dim CPy As Integer = CInt((Item.StartPt.Y + Item.EndPt.Y) / 2)
        Dim rx As Integer = CInt(Math.Abs((Item.EndPt.X - Item.StartPt.X) / 2))
        Dim ry As Integer = CInt(Math.Abs((Item.EndPt.Y - Item.StartPt.Y) / 2))
        Dim tempstep As Double
        'get rotated rect center point
        sinStart = CPx + (rx * Math.Sin(Math.PI))
        cosStart = CPy + (ry * Math.Cos(Math.PI))

        totl = 0
        ' A Double step may stop just short of 2*pi, so a closing chord back to the start is added
        ' below.
        For tempstep = (Math.PI * 2 / 500) To (2 * Math.PI) Step (Math.PI * 2 / 500)
            sinEnd = CPx + (rx * Math.Sin(tempstep + Math.PI))
            cosEnd = CPy + (ry * Math.Cos(tempstep + Math.PI))
            x1 = sinEnd - sinStart
            y1 = cosEnd - cosStart
            If x1 = 0 AndAlso y1 = 0 Then
                tempL = 0
            Else
                tempL = Math.Sqrt((x1 * x1) + (y1 * y1))
            End If
            totl += tempL
            sinStart = sinEnd : cosStart = cosEnd
        Next
        'final bit
        sinEnd = CPx + (rx * Math.Sin(Math.PI))
        cosEnd = CPy + (ry * Math.Cos(Math.PI))
        x1 = sinEnd - sinStart
        y1 = cosEnd - cosStart
        If x1 = 0 AndAlso y1 = 0 Then
            tempL = 0
        Else
            tempL = Math.Sqrt((x1 * x1) + (y1 * y1))
        End If
        totl += tempL

        Return totl
    End Function
    ''' <summary>
    ''' Walks the same chords and returns the step angle, measured from the start at pi, at which
    ''' the running length first reaches ReqLength. A ReqLength of 0 or less returns the first step
    ''' of 2*pi/500.
    ''' </summary>
    Private Function CirclePoint(ReqLength As Double, Item As clsLaceItem) As Double
        Dim totl, tempL As Double
        Dim sinStart, cosStart, x1, y1, sinEnd, cosEnd As Double
        Dim CPx As Integer = CInt((Item.StartPt.X + Item.EndPt.X) / 2)
        Dim CPy As Integer = CInt((Item.StartPt.Y + Item.EndPt.Y) / 2)
        Dim rx As Integer = CInt(Math.Abs((Item.EndPt.X - Item.StartPt.X) / 2))
        Dim ry As Integer = CInt(Math.Abs((Item.EndPt.Y - Item.StartPt.Y) / 2))
        Dim tempstep As Double
        'get rotated rect center point
        sinStart = CPx + (rx * Math.Sin(Math.PI))
        cosStart = CPy + (ry * Math.Cos(Math.PI))

        totl = 0
        For tempstep = (Math.PI * 2 / 500) To (2 * Math.PI) Step (Math.PI * 2 / 500)
            sinEnd = CPx + (rx * Math.Sin(tempstep + Math.PI))
            cosEnd = CPy + (ry * Math.Cos(tempstep + Math.PI))
            x1 = sinEnd - sinStart
            y1 = cosEnd - cosStart
            If x1 = 0 AndAlso y1 = 0 Then
                tempL = 0
            Else
                tempL = Math.Sqrt((x1 * x1) + (y1 * y1))
            End If
            totl += tempL
            ' A length that is reached only on the closing chord, or never, falls through and
            ' returns 0.
            If totl >= ReqLength Then Return tempstep
            sinStart = sinEnd : cosStart = cosEnd

        Next
        'Not found

        Return 0

    End Function


End Class
