''' <summary>
''' How text is painted (the PDF Tr values 0 to 7). TextState keeps one.
''' </summary>
Public Enum TextRenderingMode
    FillText = 0
    StrokeText = 1
    FillThenStrokeText = 2
    Invisible = 3
    FillTextAndAddForClipping = 4
    StrokeTextAndAddForClipping = 5
    FillThenStrokeTextAndAddForClipping = 6
    AddForClipping = 7
End Enum

''' <summary>
''' Builds a PDF content stream from drawing calls, each writing one PDF operator, and adds it to
''' the current page of the Doc with AddToDoc. Coordinates are those of the page: points, origin
''' bottom left. Numbers are written with "." whatever the culture.
''' </summary>
Public Class PDFContent
    Private mDoc As WebSupergoo.ABCpdf7.Doc
    Private mContent As New System.Text.StringBuilder
    Private mFonts As New List(Of Integer)

    Public Sub New(ByVal doc As WebSupergoo.ABCpdf7.Doc)
        mDoc = doc
    End Sub

    Public Sub Move(ByVal x As Double, ByVal y As Double)
        Write(x, y, "m")
    End Sub

    Public Sub Line(ByVal x As Double, ByVal y As Double)
        Write(x, y, "l")
    End Sub

    Public Sub Bezier(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double)
        Write(x1, y1, x2, y2, x3, y3, "c")
    End Sub

    ''' <summary>
    ''' An arc of the ellipse centred on (cx, cy) with radii rx and ry, turned rotateDeg degrees,
    ''' from startDeg to endDeg (anticlockwise), as Bezier curves of at most 90 degrees each. With
    ''' inMove the arc starts a new subpath; otherwise a line joins it to the current point.
    ''' </summary>
    Public Sub Arc(ByVal startDeg As Double, ByVal endDeg As Double, ByVal cx As Double, ByVal cy As Double, ByVal rx As Double, ByVal ry As Double, ByVal rotateDeg As Double, ByVal inMove As Boolean)
        Dim rot As Double = rotateDeg * Math.PI / 180
        Dim a1 As Double = startDeg * Math.PI / 180
        Dim sweep As Double = (endDeg - startDeg) * Math.PI / 180
        Dim segments As Integer = Math.Max(1, CInt(Math.Ceiling(Math.Abs(sweep) / (Math.PI / 2) - 0.000001)))
        Dim da As Double = sweep / segments
        ' Control points sit k times the tangent along from each end of a segment.
        Dim k As Double = 4 / 3 * Math.Tan(da / 4)
        Dim p As PointF = ArcPoint(a1, cx, cy, rx, ry, rot, 0)
        If inMove Then
            Move(p.X, p.Y)
        Else
            Line(p.X, p.Y)
        End If
        For i As Integer = 0 To segments - 1
            Dim t1 As Double = a1 + i * da
            Dim t2 As Double = t1 + da
            Dim p1 As PointF = ArcPoint(t1, cx, cy, rx, ry, rot, 0)
            Dim d1 As PointF = ArcPoint(t1, 0, 0, rx, ry, rot, 1)
            Dim p2 As PointF = ArcPoint(t2, cx, cy, rx, ry, rot, 0)
            Dim d2 As PointF = ArcPoint(t2, 0, 0, rx, ry, rot, 1)
            Bezier(p1.X + k * d1.X, p1.Y + k * d1.Y, p2.X - k * d2.X, p2.Y - k * d2.Y, p2.X, p2.Y)
        Next
    End Sub

    ' The point at angle t of the turned ellipse, or with derivative 1 its tangent there.
    Private Shared Function ArcPoint(ByVal t As Double, ByVal cx As Double, ByVal cy As Double, ByVal rx As Double, ByVal ry As Double, ByVal rot As Double, ByVal derivative As Integer) As PointF
        Dim ex, ey As Double
        If derivative = 0 Then
            ex = rx * Math.Cos(t)
            ey = ry * Math.Sin(t)
        Else
            ex = -rx * Math.Sin(t)
            ey = ry * Math.Cos(t)
        End If
        Return New PointF(CSng(cx + ex * Math.Cos(rot) - ey * Math.Sin(rot)), CSng(cy + ex * Math.Sin(rot) + ey * Math.Cos(rot)))
    End Function

    Public Sub Close()
        mContent.Append("h" & vbLf)
    End Sub

    ''' <summary>The current path becomes the clip for what follows (W n).</summary>
    Public Sub Clip()
        mContent.Append("W n" & vbLf)
    End Sub

    Public Sub Stroke()
        mContent.Append("S" & vbLf)
    End Sub

    ''' <summary>Fills the current path by the nonzero winding rule.</summary>
    Public Sub Fill()
        mContent.Append("f" & vbLf)
    End Sub

    Public Sub SaveState()
        mContent.Append("q" & vbLf)
    End Sub

    Public Sub RestoreState()
        mContent.Append("Q" & vbLf)
    End Sub

    Public Sub SetLineWidth(ByVal w As Double)
        Write(w, "w")
    End Sub

    Public Sub SetRGBStrokeColor(ByVal c As Color)
        Write(c.R / 255, c.G / 255, c.B / 255, "RG")
    End Sub

    Public Sub SetRGBNonStrokeColor(ByVal c As Color)
        Write(c.R / 255, c.G / 255, c.B / 255, "rg")
    End Sub

    Public Sub Transform(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal e As Double, ByVal f As Double)
        Write(a, b, c, d, e, f, "cm")
    End Sub

    Public Sub BeginText()
        mContent.Append("BT" & vbLf)
    End Sub

    Public Sub EndText()
        mContent.Append("ET" & vbLf)
    End Sub

    ''' <summary>fontId is the ID Doc.AddFont returned; the font is named /F and that ID.</summary>
    Public Sub SetFont(ByVal fontId As Integer, ByVal size As Double)
        If Not mFonts.Contains(fontId) Then mFonts.Add(fontId)
        mContent.Append("/F" & fontId.ToString(System.Globalization.CultureInfo.InvariantCulture) & " ")
        Write(size, "Tf")
    End Sub

    Public Sub TextMove(ByVal tx As Double, ByVal ty As Double)
        Write(tx, ty, "Td")
    End Sub

    Public Sub ShowTextString(ByVal s As String)
        mContent.Append("(" & s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)").Replace(vbCr, "\r").Replace(vbLf, "\n") & ") Tj" & vbLf)
    End Sub

    ''' <summary>
    ''' Adds the stream to the Doc's current page (adding a page if it has none), with the fonts it
    ''' names in the page's resources.
    ''' </summary>
    Public Sub AddToDoc()
        If mDoc.Page = 0 Then mDoc.Page = mDoc.AddPage()
        For Each id As Integer In mFonts
            mDoc.SetInfo(mDoc.Page, "/Resources*/Font*/F" & id.ToString(System.Globalization.CultureInfo.InvariantCulture) & ":Ref", id.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Dim streamId As Integer = mDoc.AddObject("<< >> stream" & vbLf & mContent.ToString() & "endstream")
        mDoc.SetInfo(mDoc.Page, "/Contents*[]:Ref", streamId.ToString(System.Globalization.CultureInfo.InvariantCulture))
    End Sub

    Private Sub Write(ByVal ParamArray parts() As Object)
        For i As Integer = 0 To parts.Length - 2
            mContent.Append(CDbl(parts(i)).ToString("0.#####", System.Globalization.CultureInfo.InvariantCulture) & " ")
        Next
        mContent.Append(CStr(parts(parts.Length - 1)) & vbLf)
    End Sub
End Class
