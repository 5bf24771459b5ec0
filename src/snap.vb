''' <summary>
''' The grid geometry of a design and the snap to it. Everything here is in document (global)
''' units; one grid step is 6 × GridXF units across and 6 × GridYF units down, which is GridXF and
''' GridYF pixels at 100% zoom. The canvas draws and fills the grid from the same functions, so the
''' points it draws are the points SnapToGrid snaps to.
''' - Straight: a point every step across and down, starting at (0, 0).
''' - Angled, User and the legacy grounds: the diagonal grid, the points (i × step X, j × step Y)
'''   with i + j even; the diagonals make Angle degrees with the vertical (tan Angle = step X /
'''   step Y). The legacy grounds use their fixed angles (Ground_Square 56, Ground_Triangle 60,
'''   Ground_Hexagon 72), the angles OpenFile gives them.
''' - Corner (not polar): beyond the line x + y = CornerLine the grid is the mirror image of the
'''   grid before it, so a border turns the corner along that diagonal.
''' - Polar and Centre_Square: rings round the centre (3600, 3600 × PRatio), one step (24 units)
'''   apart (with doc.IsLogGrid: from about 540 units out, each a fixed ratio larger, so the cells
'''   keep their shape), and PolarSpokes spokes (every 2.5°, clockwise from the right as
'''   ModForPaste turns). PRatio squashes the rings vertically. QtrPolar keeps only the spokes
'''   from 0 to DrawAngle degrees.
''' </summary>
Public Module snap

    ''' <summary>
    ''' Number of spokes of a full polar grid.
    ''' </summary>
    Public Const PolarSpokes As Integer = 144

    ''' <summary>
    ''' Half the width of the polar sheet in document units; the rings reach its corners.
    ''' </summary>
    Public Const PolarRadius As Integer = 3600

    Public Function IsPolarGrid(grid As clsGridParams) As Boolean
        Return grid.Type = modEnums.GridType.Polar OrElse grid.Type = modEnums.GridType.Centre_Square
    End Function

    ''' <summary>
    ''' True for the diagonal grids (only every other point of the step lattice is used).
    ''' </summary>
    Public Function IsAngledGrid(grid As clsGridParams) As Boolean
        Select Case grid.Type
            Case modEnums.GridType.Angled, modEnums.GridType.User, modEnums.GridType.Ground_Square,
                 modEnums.GridType.Ground_Triangle, modEnums.GridType.Ground_Hexagon
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' The angle in degrees of an angled grid's diagonals from the vertical, kept within 5 to 85.
    ''' </summary>
    Public Function GridAngle(grid As clsGridParams) As Double
        Dim a As Double = grid.Angle
        Select Case grid.Type
            Case modEnums.GridType.Ground_Square
                a = 56
            Case modEnums.GridType.Ground_Triangle
                a = 60
            Case modEnums.GridType.Ground_Hexagon
                a = 72
        End Select
        If a < 5 Then a = 5
        If a > 85 Then a = 85
        Return a
    End Function

    ''' <summary>
    ''' The horizontal grid step in pixels at 100% zoom (LacePanel.GetXF): 4 on a polar grid, else 6.
    ''' </summary>
    Public Function GridXF(doc As frmDocument) As Double
        If IsPolarGrid(doc.Grid) Then Return 4
        Return 6
    End Function

    ''' <summary>
    ''' The vertical grid step in pixels at 100% zoom (LacePanel.GetYF): the horizontal step on a
    ''' straight grid, the horizontal step / tan(angle) on an angled grid, and the ring spacing times
    ''' PRatio on a polar grid.
    ''' </summary>
    Public Function GridYF(doc As frmDocument) As Double
        If IsPolarGrid(doc.Grid) Then Return GridXF(doc) * PolarRatio(doc)
        If IsAngledGrid(doc.Grid) Then Return GridXF(doc) / Math.Tan(GridAngle(doc.Grid) * Math.PI / 180)
        Return GridXF(doc)
    End Function

    ''' <summary>
    ''' For a cornered grid (Grid.Corner, not polar) the value of x + y beyond which the grid is
    ''' mirrored; the same line the duplicate command uses. -1 when the grid has no corner.
    ''' </summary>
    Public Function CornerLine(doc As frmDocument) As Double
        If Not doc.Grid.Corner OrElse IsPolarGrid(doc.Grid) Then Return -1
        Return 600 * GridXF(doc) + 720 * GridYF(doc)
    End Function

    Private Function PolarRatio(doc As frmDocument) As Double
        If doc.Grid.PRatio > 0 Then Return doc.Grid.PRatio
        Return 1
    End Function

    Public Function PolarCentre(doc As frmDocument) As PointF
        Return New PointF(PolarRadius, CSng(PolarRadius * PolarRatio(doc)))
    End Function

    ''' <summary>
    ''' The horizontal radius of ring n (ring 0 is the centre; the vertical radius is this times
    ''' PRatio). Rings are one step apart. On a log grid each ring is a fixed ratio larger than the
    ''' one inside it, the ratio that keeps the cells between two rings and two spokes the same
    ''' shape (square at a 45° grid angle), and ring 1 is where that cell is one step deep.
    ''' </summary>
    Public Function PolarRingRadius(doc As frmDocument, ring As Integer) As Double
        Dim stepR As Double = 6 * GridXF(doc)
        If ring <= 0 Then Return 0
        If doc.IsLogGrid Then
            Dim q As Double = LogRingRatio(doc)
            Return stepR / (q - 1) * Math.Pow(q, ring - 1)
        End If
        Return stepR * ring
    End Function

    Private Function LogRingRatio(doc As frmDocument) As Double
        Return Math.Exp((2 * Math.PI / PolarSpokes) / Math.Tan(GridAngle(doc.Grid) * Math.PI / 180))
    End Function

    ''' <summary>
    ''' The number of rings (not counting the centre) that reach into the polar sheet.
    ''' </summary>
    Public Function PolarRingCount(doc As frmDocument) As Integer
        Dim maxR As Double = PolarRadius * Math.Sqrt(2)
        Dim n As Integer = 0
        Do While PolarRingRadius(doc, n + 1) <= maxR
            n += 1
        Loop
        Return n
    End Function

    ''' <summary>
    ''' The angle in radians of spoke n, clockwise on screen from the right.
    ''' </summary>
    Public Function PolarSpokeAngle(doc As frmDocument, spoke As Integer) As Double
        Return spoke * 2 * Math.PI / PolarSpokes
    End Function

    ''' <summary>
    ''' The number of spokes in use: all of them, or with QtrPolar those from 0 to DrawAngle.
    ''' </summary>
    Public Function PolarSpokeCount(doc As frmDocument) As Integer
        If Not doc.Grid.QtrPolar Then Return PolarSpokes
        Dim n As Integer = CInt(Math.Floor(doc.Grid.DrawAngle * PolarSpokes / 360.0 + 0.000001)) + 1
        If n < 1 Then n = 1
        If n > PolarSpokes Then n = PolarSpokes
        Return n
    End Function

    ''' <summary>
    ''' The point where ring and spoke cross.
    ''' </summary>
    Public Function PolarPoint(doc As frmDocument, ring As Integer, spoke As Integer) As Point
        Dim c As PointF = PolarCentre(doc)
        Dim r As Double = PolarRingRadius(doc, ring)
        Dim a As Double = PolarSpokeAngle(doc, spoke)
        Return New Point(CInt(Math.Round(c.X + r * Math.Cos(a))), CInt(Math.Round(c.Y + r * Math.Sin(a) * PolarRatio(doc))))
    End Function

    ''' <summary>
    ''' The grid point nearest to p (document units).
    ''' </summary>
    Public Function NearestGridPoint(doc As frmDocument, p As Point) As Point
        If IsPolarGrid(doc.Grid) Then Return NearestPolarPoint(doc, p)

        Dim c As Double = CornerLine(doc)
        If c < 0 Then Return NearestLatticePoint(doc, p.X, p.Y)

        ' Snap in the grid before the corner line, and in its mirror image beyond it; take the
        ' nearer of the results that lie on their own side of the line.
        Dim direct As Point = NearestLatticePoint(doc, p.X, p.Y)
        Dim m As Point = NearestLatticePoint(doc, c - p.Y, c - p.X)
        Dim mirrored As New Point(CInt(Math.Round(c - m.Y)), CInt(Math.Round(c - m.X)))
        Dim directOk As Boolean = direct.X + direct.Y <= c
        Dim mirroredOk As Boolean = mirrored.X + mirrored.Y >= c
        If directOk And Not mirroredOk Then Return direct
        If mirroredOk And Not directOk Then Return mirrored
        If Dist2(p, direct) <= Dist2(p, mirrored) Then Return direct
        Return mirrored
    End Function

    Private Function Dist2(a As Point, b As Point) As Double
        Return CDbl(a.X - b.X) * (a.X - b.X) + CDbl(a.Y - b.Y) * (a.Y - b.Y)
    End Function

    Private Function NearestLatticePoint(doc As frmDocument, x As Double, y As Double) As Point
        Dim sx As Double = 6 * GridXF(doc)
        Dim sy As Double = 6 * GridYF(doc)
        Dim i0 As Long = CLng(Math.Round(x / sx))
        Dim j0 As Long = CLng(Math.Round(y / sy))
        If Not IsAngledGrid(doc.Grid) Then
            Return New Point(CInt(Math.Round(i0 * sx)), CInt(Math.Round(j0 * sy)))
        End If
        ' Diagonal grid: only points with i + j even; the nearest is the cell corner or one of its
        ' four neighbours.
        Dim best As Point
        Dim bestD As Double = Double.MaxValue
        For i As Long = i0 - 1 To i0 + 1
            For j As Long = j0 - 1 To j0 + 1
                If (i + j) Mod 2 = 0 Then
                    Dim d As Double = (i * sx - x) * (i * sx - x) + (j * sy - y) * (j * sy - y)
                    If d < bestD Then
                        bestD = d
                        best = New Point(CInt(Math.Round(i * sx)), CInt(Math.Round(j * sy)))
                    End If
                End If
            Next
        Next
        Return best
    End Function

    Private Function NearestPolarPoint(doc As frmDocument, p As Point) As Point
        Dim c As PointF = PolarCentre(doc)
        Dim dx As Double = p.X - c.X
        Dim dy As Double = (p.Y - c.Y) / PolarRatio(doc)
        Dim r As Double = Math.Sqrt(dx * dx + dy * dy)

        ' Nearest ring by radius (0 is the centre itself).
        Dim ring As Integer
        If doc.IsLogGrid Then
            Dim r1 As Double = PolarRingRadius(doc, 1)
            ring = 0
            If r > 0 Then
                Dim k As Double = 1 + Math.Log(r / r1) / Math.Log(LogRingRatio(doc))
                Dim lo As Integer = Math.Max(1, CInt(Math.Floor(k)))
                ring = lo
                If Math.Abs(PolarRingRadius(doc, lo + 1) - r) < Math.Abs(PolarRingRadius(doc, lo) - r) Then ring = lo + 1
                If r < Math.Abs(PolarRingRadius(doc, ring) - r) Then ring = 0
            End If
        Else
            ring = CInt(Math.Round(r / PolarRingRadius(doc, 1)))
        End If
        If ring = 0 Then Return New Point(CInt(Math.Round(c.X)), CInt(Math.Round(c.Y)))

        ' Nearest spoke by angle; with QtrPolar the nearer end of the allowed sector outside it.
        Dim a As Double = Math.Atan2(dy, dx)
        If a < 0 Then a += 2 * Math.PI
        Dim stepA As Double = 2 * Math.PI / PolarSpokes
        Dim spoke As Integer = CInt(Math.Round(a / stepA)) Mod PolarSpokes
        Dim last As Integer = PolarSpokeCount(doc) - 1
        If spoke > last Then
            If (spoke - last) <= (PolarSpokes - spoke) Then spoke = last Else spoke = 0
        End If
        Return PolarPoint(doc, ring, spoke)
    End Function

    ''' <summary>
    ''' Every grid point inside area (document units, edges included), for drawing the grid and for
    ''' filling a region with grid dots.
    ''' </summary>
    Public Function GridPoints(doc As frmDocument, area As Rectangle) As List(Of Point)
        Dim pts As New List(Of Point)
        If IsPolarGrid(doc.Grid) Then
            Dim c As PointF = PolarCentre(doc)
            Dim cp As New Point(CInt(Math.Round(c.X)), CInt(Math.Round(c.Y)))
            If InArea(area, cp) Then pts.Add(cp)
            Dim rings As Integer = PolarRingCount(doc)
            Dim spokes As Integer = PolarSpokeCount(doc)
            For ring As Integer = 1 To rings
                For spoke As Integer = 0 To spokes - 1
                    Dim p As Point = PolarPoint(doc, ring, spoke)
                    If InArea(area, p) Then pts.Add(p)
                Next
            Next
            Return pts
        End If

        Dim cl As Double = CornerLine(doc)
        AddLatticePoints(doc, area, pts, cl, False)
        If cl >= 0 Then
            ' The mirrored grid beyond the corner line: walk the mirror image of the area.
            Dim mirrorArea As Rectangle = Rectangle.FromLTRB(CInt(Math.Floor(cl - area.Bottom)), CInt(Math.Floor(cl - area.Right)),
                                                             CInt(Math.Ceiling(cl - area.Top)), CInt(Math.Ceiling(cl - area.Left)))
            Dim mirrored As New List(Of Point)
            AddLatticePoints(doc, mirrorArea, mirrored, cl, True)
            For Each m As Point In mirrored
                Dim p As New Point(CInt(Math.Round(cl - m.Y)), CInt(Math.Round(cl - m.X)))
                If InArea(area, p) Then pts.Add(p)
            Next
        End If
        Return pts
    End Function

    ''' <summary>
    ''' Adds the lattice points inside area. With a corner line, only those before it (or, for the
    ''' mirrored grid, strictly before it, so the points on the line are not added twice).
    ''' </summary>
    Private Sub AddLatticePoints(doc As frmDocument, area As Rectangle, pts As List(Of Point), cl As Double, strict As Boolean)
        Dim sx As Double = 6 * GridXF(doc)
        Dim sy As Double = 6 * GridYF(doc)
        Dim angled As Boolean = IsAngledGrid(doc.Grid)
        For j As Long = CLng(Math.Ceiling(area.Top / sy)) To CLng(Math.Floor(area.Bottom / sy))
            For i As Long = CLng(Math.Ceiling(area.Left / sx)) To CLng(Math.Floor(area.Right / sx))
                If angled AndAlso (i + j) Mod 2 <> 0 Then Continue For
                Dim p As New Point(CInt(Math.Round(i * sx)), CInt(Math.Round(j * sy)))
                If cl >= 0 Then
                    If strict AndAlso p.X + p.Y >= cl Then Continue For
                    If Not strict AndAlso p.X + p.Y > cl Then Continue For
                End If
                pts.Add(p)
            Next
        Next
    End Sub

    Private Function InArea(area As Rectangle, p As Point) As Boolean
        Return p.X >= area.Left AndAlso p.X <= area.Right AndAlso p.Y >= area.Top AndAlso p.Y <= area.Bottom
    End Function

    ''' <summary>
    ''' Moves p to the nearest grid point, only when doc.Grid.Snap is on or force is True. With
    ''' doc.SnapIsGlobal p is in document units; otherwise it is a point on the canvas (client
    ''' pixels), which is converted to document units, snapped and converted back.
    ''' </summary>
    Public Sub SnapToGrid(doc As frmDocument, ByRef p As Point, force As Boolean)
        If Not (doc.Grid.Snap OrElse force) Then Exit Sub
        If doc.SnapIsGlobal Then
            p = NearestGridPoint(doc, p)
        Else
            Dim g As New Point(p.X, p.Y)
            doc.screen.ToGlobal(g)
            g = NearestGridPoint(doc, g)
            doc.screen.ToScreen(doc, g, False)
            p = g
        End If
    End Sub

End Module
