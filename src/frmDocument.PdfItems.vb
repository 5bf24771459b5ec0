' Renders lace drawing items onto an ABCpdf document: corner marks and a page clip, pictures,
' multi-line text, straight and curved gimp lines with their twist ticks, dots, tally and
' roseground squares, leaves and fans. Each routine that draws a clsLaceItem takes points in the
' item's own coordinates and passes each through ScalePDFPoint and then NormalisePoint before
' drawing. Simple shapes go through the Doc's own Color, Width and Rect properties, which stay as
' set until changed, so a routine that relies on them sets them first. Paths, Beziers, text and
' transforms are built in a PDFContent stream, usually wrapped in SaveState/RestoreState and
' appended with AddToDoc. The gimp drawers call DrawPDFTwists after the line itself, and
' DrawPDFFan reuses DrawPDFCurvedGimp.
Option Strict Off
Option Explicit On

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form


    ''' <summary>
    ''' Draws an L-shaped mark at each of the four corners of the area that starts at
    ''' (PDFLeftMargin, PDFBottomMargin) and is PageWidth by PageHeight, each arm 5 units long, in
    ''' grey 192 192 192 with a 0.05 line width. The coordinates go straight to PDFLine without
    ''' ScalePDFPoint or NormalisePoint, so PageWidth and PageHeight must already be in the Doc's
    ''' units. In every corner p2 is the corner itself and p1, p3 are the arm ends, so two lines
    ''' make the L.
    ''' </summary>
    Public Sub DrawCornerMarks(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal PageHeight As Single, ByVal PageWidth As Single)
        Dim p1 As PointF
        Dim p2 As PointF
        Dim p3 As PointF
        Dim offx As Single
        Dim offy As Single

        pdf.Color.String = "192 192 192"
        pdf.Width = 0.05

        offx = PDFLeftMargin
        offy = PDFBottomMargin
        p1.X = offx
        p1.Y = offy + 5
        p2.X = offx
        p2.Y = offy
        p3.X = offx + 5
        p3.Y = offy

        PDFLine(pdf, p1, p2)
        PDFLine(pdf, p2, p3)


        p1.X = offx
        p1.Y = offy + PageHeight - 5
        p2.X = offx
        p2.Y = offy + PageHeight
        p3.X = offx + 5
        p3.Y = offy + PageHeight

        PDFLine(pdf, p1, p2)
        PDFLine(pdf, p2, p3)


        ' Corner diagonally opposite the margin origin: both arms run 5 units back toward the
        ' inside of the area.
        p1.X = offx + PageWidth - 5
        p1.Y = offy + PageHeight
        p2.X = offx + PageWidth
        p2.Y = offy + PageHeight
        p3.X = offx + PageWidth
        p3.Y = offy + PageHeight - 5

        PDFLine(pdf, p1, p2)
        PDFLine(pdf, p2, p3)

        p1.X = offx + PageWidth - 5
        p1.Y = offy
        p2.X = offx + PageWidth
        p2.Y = offy
        p3.X = offx + PageWidth
        p3.Y = offy + 5

        PDFLine(pdf, p1, p2)
        PDFLine(pdf, p2, p3)

    End Sub

    ''' <summary>
    ''' Builds a closed rectangular path over the page area and sets it as the clipping path in a
    ''' new content stream appended to the Doc. The area is held in a System.Drawing.Rectangle,
    ''' whose fields are integers, so with Option Strict Off the Single margins and sizes are
    ''' rounded to whole units here, e.g. a margin of 28.35 becomes 28. Rectangle.Top is its Y and
    ''' Bottom is Y + Height, so the corners are the margin origin and that origin plus width and
    ''' height.
    ''' </summary>
    Public Sub SetPageClip(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal PageHeight As Single, ByVal PageWidth As Single)

        Dim offx, offy As Single
        Dim cliprect As Rectangle
        Dim Contents As PDFContent

        offx = PDFLeftMargin
        offy = PDFBottomMargin

        cliprect = New Rectangle(offx, offy, PageWidth, PageHeight)

        Contents = New PDFContent(pdf)


        Contents.Move(cliprect.Left, cliprect.Top)
        Contents.Line(cliprect.Right, cliprect.Top)
        Contents.Line(cliprect.Right, cliprect.Bottom)
        Contents.Line(cliprect.Left, cliprect.Bottom)

        ' Close joins the last corner back to the first so the clip region is the full rectangle.
        Contents.Close()
        Contents.Clip()
        Contents.AddToDoc()

    End Sub

    ''' <summary>
    ''' Copies only the red, green and blue channels into the Doc's colour; the alpha channel of col
    ''' is not copied.
    ''' </summary>
    Public Sub PDFColour(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal col As System.Drawing.Color)
        pdf.Color.Red = col.R
        pdf.Color.Green = col.G
        pdf.Color.Blue = col.B
    End Sub

    ''' <summary>
    ''' Takes points already in Doc coordinates; callers set the Doc's Color and Width before
    ''' calling it.
    ''' </summary>
    Public Sub PDFLine(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal StartPt As PointF, ByVal EndPt As PointF)
        pdf.AddLine(StartPt.X, StartPt.Y, EndPt.X, EndPt.Y)

    End Sub
    ''' <summary>
    ''' The second corner is origin plus size, e.g. left 10, top 20, width 30, height 5 gives "10 20
    ''' 40 25". The Doc's Rect is left set to this rectangle afterwards.
    ''' </summary>
    Public Sub PDFFillRect(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single)

        pdf.Rect.String = GetPDFRectString(left, top, left + width, top + height)
        pdf.FillRect()

    End Sub

    ''' <summary>
    ''' Same corner rule as PDFFillRect, but outlines the rectangle; the Doc's Rect is also left set
    ''' to it.
    ''' </summary>
    Public Sub PDFrameRect(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single)

        pdf.Rect.String = GetPDFRectString(left, top, left + width, top + height)
        pdf.FrameRect()

    End Sub

    'Draw Bitmaps
    Public Sub DrawPDFPicture(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal Item As clsLaceItem, ByVal pageheight As Single)

        ' StartPt and EndPt are opposite corners of the image; both are scaled and normalised, and
        ' AddImage places Item.Picture in the rectangle they span, which stays as the Doc's Rect
        ' afterwards.
        Dim p1 As PointF = ScalePDFPoint(Item.StartPt)
        Dim p2 As PointF = ScalePDFPoint(Item.EndPt)

        NormalisePoint(p1, pageheight)
        NormalisePoint(p2, pageheight)

        pdf.Rect.String = GetPDFRectString(p1.X, p1.Y, p2.X, p2.Y)
        pdf.AddImage(Item.Picture)

    End Sub

    ''' <summary>
    ''' Writes Item.Text row by row, split on line feeds, with each row aligned inside the width of
    ''' the whole block. Measurements come from clsLaceItem.GetTextRect on a Graphics from screen
    ''' with ScaleFactor held at 6, then go through ScalePDFValue; ScaleFactor is put back from ssf
    ''' at the end, so any new early exit must restore it too.
    ''' </summary>
    Public Sub DrawPDFText(ByVal Item As clsLaceItem, ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal pageheight As Single)
        Dim fs As Single
        Dim lineheight As Single
        Dim centreoffset As Single
        Dim size As Single
        Dim totalwidth As Single
        Dim fontind As Integer
        Dim jonline, lastline As Integer
        Dim i As Integer
        Dim AnnotSplit() As String
        Dim lines As Integer

        Dim graph As Graphics
        Dim ssf As Double
        Dim rct As TRect
        Dim width As Single

        Dim Contents As PDFContent

        ' Sets the Doc colour as well; the glyphs themselves take their fill from
        ' SetRGBNonStrokeColor inside the content stream below.
        PDFColour(pdf, Item.Colour)


        Dim p1 As PointF = ScalePDFPoint(Item.StartPt)
        NormalisePoint(p1, pageheight)

        'text height
        If Item.TextType = 0 Then ' Annotation
            ' Annotations use Item.Size * 6 as the font size, other text three times that: Size 2
            ' gives 12 for an annotation and 36 for a label, before ScalePDFValue turns it into
            ' fs.
            size = 1 * Item.Size * 6 'text size = param*6   
        Else ' Graphic label or text
            size = 3 * Item.Size * 6
        End If


        'get height
        graph = screen.CreateGraphics

        ' ScaleFactor stays at 6 for every GetTextRect call in this method, including the per-row
        ' widths in the Center and Far loops.
        ssf = ScaleFactor
        ScaleFactor = 6
        ' Measuring "Hg" covers a tall capital and a descender, so its height serves as the
        ' advance between all rows.
        rct = clsLaceItem.GetTextRect(Me, graph, Item, "Hg")
        lineheight = rct.Height

        lineheight = ScalePDFValue(lineheight)
        'get width
        rct = clsLaceItem.GetTextRect(Me, graph, Item, "")
        totalwidth = rct.Width
        totalwidth = ScalePDFValue(totalwidth)


        fs = ScalePDFValue(size)

        ' Units are set to points before AddFont, and fs and lineheight, already passed through
        ' ScalePDFValue, are applied in these units.
        pdf.Units = "points"
        fontind = pdf.AddFont(Item.TextFontFace)


        lines = 0
        lastline = 0
        jonline = Item.Text.Length
        ' Splits on vbLf only; lines holds the upper bound, so each loop runs lines + 1 times,
        ' e.g. "ab" & vbLf & "cd" gives lines = 1 and two rows. A carriage return before a line
        ' feed stays at the end of its row.
        AnnotSplit = Split(Item.Text, vbLf)
        lines = AnnotSplit.GetUpperBound(0)

        'Start Text Object

        Contents = New PDFContent(pdf)

        ' Font and colour set inside the stream are undone by the matching RestoreState before
        ' AddToDoc.
        Contents.SaveState()

        'calculate baseline:
        p1.Y = p1.Y - fs
        ' p1 marks the top of the text, so the first baseline is put one font size below it; each
        ' row then drops by lineheight, since Y grows upward after NormalisePoint.
        centreoffset = 0
        ' Near draws each row at p1.X. Center and Far measure each row and shift it by (totalwidth
        ' - width) / 2 or totalwidth - width: with a block 100 wide and a row 60 wide, the row
        ' starts 20 or 40 units right of p1.X. Every row gets its own BeginText/EndText with font
        ' and colour set again.
        Select Case Item.TextAlign
            Case StringAlignment.Near
                For i = 0 To lines
                    Contents.BeginText()
                    Contents.SetFont(fontind, fs)
                    Contents.SetRGBNonStrokeColor(Item.Colour)
                    Contents.TextMove(p1.X, p1.Y)
                    Contents.ShowTextString(AnnotSplit(i))
                    Contents.EndText()
                    p1.Y = p1.Y - lineheight
                Next
            Case StringAlignment.Center
                For i = 0 To lines
                    width = clsLaceItem.GetTextRect(Me, graph, Item, AnnotSplit(i)).Width
                    width = ScalePDFValue(width)
                    centreoffset = (totalwidth - width) / 2
                    Contents.BeginText()
                    Contents.SetFont(fontind, fs)
                    Contents.SetRGBNonStrokeColor(Item.Colour)
                    Contents.TextMove(p1.X + centreoffset, p1.Y)
                    Contents.ShowTextString(AnnotSplit(i))
                    Contents.EndText()
                    p1.Y = p1.Y - lineheight
                Next
            Case StringAlignment.Far
                For i = 0 To lines
                    width = clsLaceItem.GetTextRect(Me, graph, Item, AnnotSplit(i)).Width
                    width = ScalePDFValue(width)
                    centreoffset = totalwidth - width
                    Contents.BeginText()
                    Contents.SetFont(fontind, fs)
                    Contents.SetRGBNonStrokeColor(Item.Colour)
                    Contents.TextMove(p1.X + centreoffset, p1.Y)
                    Contents.ShowTextString(AnnotSplit(i))
                    Contents.EndText()
                    p1.Y = p1.Y - lineheight
                Next
        End Select

        Contents.RestoreState()
        Contents.AddToDoc()
        ScaleFactor = ssf
    End Sub

    ''' <summary>
    ''' Draws a straight gimp from StartPt to EndPt at EPSWidths(1) times Item.Width, then its
    ''' twists; when it has twists, DrawPDFTwists leaves the Doc's Width at the twist width
    ''' afterwards.
    ''' </summary>
    Public Sub DrawPDFGimp(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal Item As clsLaceItem, ByVal pageheight As Single)

        pdf.Width = EPSWidths(1) * Item.Width
        PDFColour(pdf, Item.Colour)
        Dim p1 As PointF = ScalePDFPoint(Item.StartPt)
        Dim p2 As PointF = ScalePDFPoint(Item.EndPt)

        NormalisePoint(p1, pageheight)
        NormalisePoint(p2, pageheight)
        PDFLine(pdf, p1, p2)
        DrawPDFTwists(pdf, Item, pageheight)

    End Sub

    ''' <summary>
    ''' Draws each twist as short ticks across the gimp, working in item coordinates and converting
    ''' each tick end with ScalePDFPoint and NormalisePoint. Nothing is drawn when the item has no
    ''' twists or the parent form is not a frmMain, whose gPrefs supply tick length, spacing and
    ''' width. The straight, curved and supercurve branches each take the line's local direction at
    ''' the twist position and place tick ends perpendicular to it; an item of any other type gets
    ''' no ticks.
    ''' </summary>
    Public Sub DrawPDFTwists(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal Item As clsLaceItem, ByVal pageheight As Single)

        Dim x1 As Double
        Dim y1 As Double
        Dim x2 As Double
        Dim y2 As Double
        Dim x3 As Double
        Dim y3 As Double
        Dim l As Double


        Dim rh As Double
        Dim rl As Double
        Dim p As Point
        Dim xi As Double
        Dim yi As Double
        Dim theta As Double
        Dim xf As Double
        Dim yf As Double
        Dim xoffset As Double
        Dim xdiff As Double
        Dim ydiff As Double
        Dim twistspacing As Double
        Dim lengthfactor As Double
        Dim j As Integer
        Dim nt As Double
        Dim tw As Twist
        Dim ps As Double
        Dim Twistlength As Double
        Dim line2 As Double
        Dim linelength As Double
        Dim topx, bottomx, topy, bottomy As Double

        Dim t As Twist
        Dim i As Integer
        Dim k As Integer

        Dim dx As Double
        Dim dy As Double
        Dim xco As Double


        If Item.Twists.Count > 0 Then
            Dim f As frmMain
            f = TryCast(ParentForm, frmMain)
            If f Is Nothing Then Exit Sub

            ' Twistlength is a percentage of four times screen.GetXF(Me): with that product 20 and
            ' TwistLength 50, it is 10. Each tick then reaches Twistlength * 6 / twistspacing to
            ' each side of the line, 60 / 7 ≈ 8.57 here.
            l = screen.GetXF(Me) * 4
            Twistlength = l * f.gPrefs.TwistLength / 100

            twistspacing = 7
            ' xco is the gap between neighbouring ticks of one twist: Twistlength * 3 / 7, scaled
            ' by TwistSpacing percent, e.g. Twistlength 14 and TwistSpacing 50 give 6 and then 3.
            xco = Twistlength * 3 / twistspacing

            xco = xco * f.gPrefs.TwistSpacing / 100

            ' A TwistWidth of 0 is treated as 1.
            If f.gPrefs.TwistWidth = 0 Then
                i = 1
            Else
                i = f.gPrefs.TwistWidth
            End If
            pdf.Width = EPSWidths(1) * i

            PDFColour(pdf, Item.Colour)

            If Item.Type = LaceItemType.LACEITEM_GIMP Then

                ' theta is the angle of the truncated start-to-end differences, with an explicit
                ' ±π/2 for a vertical line, which also gives -π/2 when start and end coincide. xf,
                ' yf rebuild the line vector at length linelength, so x2, y2 is the end along that
                ' angle.
                linelength = screen.HowFar(Item.StartPt.X, Item.StartPt.Y, Item.EndPt.X, Item.EndPt.Y)
                xi = Fix(Item.EndPt.X) - Fix(Item.StartPt.X)
                yi = Fix(Item.EndPt.Y) - Fix(Item.StartPt.Y)
                If xi <> 0 Then
                    theta = System.Math.Atan2(yi, xi)
                Else
                    If yi > 0 Then
                        theta = System.Math.PI / 2
                    Else
                        theta = -System.Math.PI / 2
                    End If
                End If

                xf = linelength * Math.Cos(theta)
                yf = linelength * Math.Sin(theta)

                x1 = Item.StartPt.X
                y1 = Item.StartPt.Y
                x2 = Item.StartPt.X + xf
                y2 = Item.StartPt.Y + yf

                ' In this branch xdiff and ydiff are applied swapped: a tick end is (x1 + ydiff,
                ' y1 + xdiff). So a horizontal line gets a vertical tick and a vertical line a
                ' horizontal one; a zero-length line passes both tests and ends with the
                ' vertical-line values.
                If y2 = y1 Then
                    ydiff = 0
                    xdiff = Twistlength * 6
                End If

                If x2 = x1 Then
                    ydiff = Twistlength * 6
                    xdiff = 0
                End If

                ' For a sloped line, (x1 - x2) / (y2 - y1) is the slope of the perpendicular, and
                ' its angle gives the tick direction (cos, sin) times Twistlength * 6. Negating
                ' both when nt < 0 only swaps which end of the tick is drawn first, because the
                ' tick spans both sides of the line.
                If y2 <> y1 Then
                    If x2 <> x1 Then
                        nt = (x1 - x2) / (y2 - y1)
                        nt = System.Math.Atan(nt)
                        nt = System.Math.Cos(nt)
                        ydiff = Twistlength * nt * 6

                        nt = (x1 - x2) / (y2 - y1)
                        nt = System.Math.Atan(nt)
                        nt = System.Math.Sin(nt)
                        xdiff = Twistlength * nt * 6

                        nt = (x1 - x2) / (y2 - y1)

                        If nt < 0 Then
                            xdiff = xdiff * -1
                            ydiff = ydiff * -1
                        End If
                    End If
                End If

                xdiff = xdiff / twistspacing
                ydiff = ydiff / twistspacing

                ' Ticks of one twist are centred on its position, a percentage along the line:
                ' tick i sits (i - (count - 1) / 2) * xco from it. E.g. linelength 200, position
                ' 50, count 3 and xco 6 put ticks at 94, 100 and 106 along the line.
                For Each t In Item.Twists
                    For i = 0 To t.count - 1
                        xoffset = linelength * (t.position / 100)
                        xoffset = xoffset - (((t.count - 1) / 2) * xco)
                        xoffset = xoffset + (i * xco)
                        xf = xoffset * Math.Cos(theta)
                        yf = xoffset * Math.Sin(theta)
                        x1 = Item.StartPt.X + xf
                        y1 = Item.StartPt.Y + yf
                        x2 = x1 + ydiff
                        y2 = y1 + xdiff

                        x3 = x1 - ydiff
                        y3 = y1 - xdiff


                        ' Point has integer fields, so with Option Strict Off the tick ends are
                        ' rounded to whole item units before scaling; the same holds in the
                        ' branches below.
                        Dim p1 As PointF = ScalePDFPoint(New Point(x2, y2))
                        Dim p2 As PointF = ScalePDFPoint(New Point(x3, y3))

                        NormalisePoint(p1, pageheight)
                        NormalisePoint(p2, pageheight)

                        PDFLine(pdf, p1, p2)

                    Next
                Next
            End If

            ' Here the direction is the chord between the Bezier points at position and position +
            ' 1 percent, from BezierX and BezierY.
            If Item.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                For Each tw In Item.Twists
                    rh = (tw.position / 100) 'point to display for
                    rl = (tw.position + 1) / 100
                    xi = BezierX(rh, Item)

                    yi = BezierY(rh, Item)

                    xf = BezierX(rl, Item)
                    yf = BezierY(rl, Item)

                    dx = xi - xf
                    dy = yi - yf

                    ' In this branch xdiff and ydiff are added to x and y directly, not swapped. A
                    ' horizontal chord gives a vertical tick, flipped when the chord runs toward
                    ' smaller X (dx > 0); a vertical chord gives a horizontal tick.
                    If yf = yi Then
                        ydiff = Twistlength * 6
                        xdiff = 0
                        If dx > 0 Then
                            ydiff = ydiff * -1
                        End If
                    End If

                    If xf = xi Then
                        xdiff = Twistlength * 6
                        ydiff = 0
                    End If

                    ' For a sloped chord, the perpendicular slope (xi - xf) / (yf - yi) gives
                    ' xdiff and ydiff as the cos and sin of its angle times Twistlength * 6, both
                    ' negated when the chord runs toward larger Y (dy < 0).
                    If yf <> yi Then
                        If xf <> xi Then
                            nt = (xi - xf) / (yf - yi)
                            nt = System.Math.Atan(nt)
                            nt = System.Math.Cos(nt)
                            xdiff = Twistlength * nt * 6

                            nt = (xi - xf) / (yf - yi)
                            nt = System.Math.Atan(nt)
                            nt = System.Math.Sin(nt)
                            ydiff = Twistlength * nt * 6
                        End If
                    End If

                    If dy < 0 Then
                        ydiff = ydiff * -1
                        xdiff = xdiff * -1
                    End If
                    xdiff = xdiff / twistspacing
                    ydiff = ydiff / twistspacing

                    ps = 0
                    lengthfactor = 0

                    ' Chord ends are rounded before the step between ticks is worked out, so the
                    ' step comes from whole-unit coordinates.
                    xi = Math.Round(xi)
                    xf = Math.Round(xf)
                    yi = Math.Round(yi)
                    yf = Math.Round(yf)


                    ' With more than one tick, (ps, lengthfactor) is a step of length xco along
                    ' the chord: with m the perpendicular slope it is (-m, 1) * xco / sqrt(1 +
                    ' m²), e.g. m = 0.75 and xco 5 give (-3, 4). A horizontal chord steps (xco /
                    ' √2, 0). A single tick keeps both at 0.
                    If tw.count > 1 Then
                        If yf <> yi Then
                            line2 = (xi - xf) / (yf - yi)
                            linelength = xco / System.Math.Sqrt(1 + (line2 * line2))
                            lengthfactor = linelength
                            ps = (-line2 * linelength)
                        Else
                            line2 = 1
                            linelength = xco / System.Math.Sqrt(1 + (line2 * line2))
                            lengthfactor = 0
                            ps = linelength
                        End If
                    End If

                    ' The first tick sits at the twist position and each later one a step further
                    ' on, so a curved-gimp twist's ticks run off to one side of its position.
                    For k = 0 To tw.count - 1
                        topx = xi + xdiff
                        topy = yi + ydiff
                        bottomx = xi - xdiff
                        bottomy = yi - ydiff

                        Dim p1 As PointF = ScalePDFPoint(New Point(topx, topy))
                        Dim p2 As PointF = ScalePDFPoint(New Point(bottomx, bottomy))

                        NormalisePoint(p1, pageheight)
                        NormalisePoint(p2, pageheight)

                        PDFLine(pdf, p1, p2)

                        xi = (xi + ps)
                        yi = (yi + lengthfactor)

                    Next
                Next
            End If

            ' A supercurve with no elements ends the method here. CalculateCurve100Points fills
            ' Curve100Points, indexed by twist position, and the chord runs to position + 1, so
            ' that index must exist as well.
            If Item.Type = LaceItemType.LACEITEM_SUPERCURVE Then

                If Item.Elements.Count = 0 Then Exit Sub

                Item.CalculateCurve100Points(Me)
                For Each tw In Item.Twists

                    p = New Point(Item.Curve100Points(tw.position))
                    xi = p.X
                    yi = p.Y
                    p = New Point(Item.Curve100Points(tw.position + 1))
                    xf = p.X
                    yf = p.Y

                    dx = xi - xf
                    dy = yi - yf

                    ' Tick direction and step follow the same rules as the curved-gimp branch.
                    If yf = yi Then
                        ydiff = Twistlength * 6
                        xdiff = 0
                        If dx > 0 Then ydiff = ydiff * -1
                    End If

                    If xf = xi Then
                        xdiff = Twistlength * 6
                        ydiff = 0
                    End If

                    If yf <> yi Then
                        If xf <> xi Then
                            nt = (xi - xf) / (yf - yi)
                            nt = System.Math.Atan(nt)
                            nt = System.Math.Cos(nt)
                            xdiff = Twistlength * nt * 6

                            nt = (xi - xf) / (yf - yi)
                            nt = System.Math.Atan(nt)
                            nt = System.Math.Sin(nt)
                            ydiff = Twistlength * nt * 6
                        End If
                    End If

                    If dy < 0 Then
                        ydiff = ydiff * -1
                        xdiff = xdiff * -1
                    End If
                    xdiff = xdiff / twistspacing
                    ydiff = ydiff / twistspacing

                    ps = 0
                    lengthfactor = 0

                    xi = Math.Round(xi)
                    xf = Math.Round(xf)
                    yi = Math.Round(yi)
                    yf = Math.Round(yf)

                    If tw.count > 1 Then
                        If yf <> yi Then
                            line2 = (xi - xf) / (yf - yi)
                            linelength = xco / System.Math.Sqrt(1 + (line2 * line2))
                            lengthfactor = linelength
                            ps = -line2 * linelength
                        Else
                            line2 = 1
                            linelength = xco / System.Math.Sqrt(1 + (line2 * line2))
                            lengthfactor = 0
                            ps = linelength
                        End If
                    End If

                    ' Here the first tick is moved back (count - 1) / 2 steps so the ticks are
                    ' centred: count 3 puts them one step before, at and one step after the
                    ' position.
                    xi = xi - (((tw.count - 1) / 2) * ps)
                    yi = yi - (((tw.count - 1) / 2) * lengthfactor)
                    For j = 0 To tw.count - 1

                        topx = xi + xdiff
                        topy = yi + ydiff
                        bottomx = xi - xdiff
                        bottomy = yi - ydiff

                        Dim p1 As PointF = ScalePDFPoint(New Point(topx, topy))
                        Dim p2 As PointF = ScalePDFPoint(New Point(bottomx, bottomy))

                        NormalisePoint(p1, pageheight)
                        NormalisePoint(p2, pageheight)

                        PDFLine(pdf, p1, p2)

                        xi = (xi + ps)
                        yi = (yi + lengthfactor)

                    Next
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a round dot of radius dotsize centred on Item.StartPt through the Doc's Rect and
    ''' AddOval, then puts back the Rect that was set before the call. Nothing is drawn unless the
    ''' parent form is a frmMain.
    ''' </summary>
    Public Sub DrawPdfDot(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal Item As clsLaceItem, ByVal pageheight As Single, ByVal usedFixedSize As Boolean, ByVal fixedSize As Single)
        Dim f As frmMain

        f = TryCast(ParentForm, frmMain)
        If f Is Nothing Then Exit Sub


        Dim dotsize As Single

        Dim r As String
        r = pdf.Rect.String

        PDFColour(pdf, Item.Colour)
        Dim p As PointF = ScalePDFPoint(Item.StartPt)

        ' With a fixed size, fixedSize is halved and multiplied by PointsPerMM, with no
        ' ScalePDFValue. Otherwise the radius comes from PrintDotSize as 7 * (1 + (PrintDotSize -
        ' 1) / 4) item units, 7 for 1 and 14 for 5, then goes through ScalePDFValue.
        If usedFixedSize Then
            Dim sf As Single
            sf = PointsPerMM
            dotsize = fixedSize / 2 * sf
        Else
            dotsize = 7 * (1 + (f.gPrefs.PrintDotSize - 1) / 4)
            dotsize = ScalePDFValue(dotsize)
        End If


        NormalisePoint(p, pageheight)

        ' The square around the centre with half-side dotsize, so the oval is a circle of diameter
        ' 2 * dotsize.
        pdf.Rect.String = GetPDFRectString(p.X - dotsize, p.Y - dotsize, p.X + dotsize, p.Y + dotsize)

        pdf.AddOval(True)
        pdf.Rect.String = r

    End Sub
    ''' <summary>
    ''' Joins four numbers with single spaces in the invariant culture, so the decimal separator is
    ''' a dot on any locale: (10.5, 20, 30.25, 40) gives "10.5 20 30.25 40", not "10,5 20 30,25 40".
    ''' Values are written in the order given; callers decide which corner each pair is.
    ''' </summary>
    Public Function GetPDFRectString(ByVal left As Single, ByVal top As Single, ByVal right As Single, ByVal bottom As Single) As String
        Return left.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & top.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & right.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & bottom.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Puts a point already scaled by ScalePDFPoint into page position: Y is mirrored about
    ''' gPageOffY and X shifted by gPageOffX, e.g. offsets 20 and 800 turn (100, 150) into (120,
    ''' 650). It must run once per point, after scaling; a second call mirrors Y back and shifts X
    ''' again.
    ''' </summary>
    Public Sub NormalisePoint(ByRef p As PointF, ByVal pageheight As Single)

        p.Y = gPageOffY - p.Y
        p.X = p.X + gPageOffX

    End Sub


    ''' <summary>
    ''' Strokes one cubic Bezier from StartPt through CtrlPt1 and CtrlPt2 to EndPt at EPSWidths(1) *
    ''' Item.Width in the item colour, inside a saved graphics state so neither setting outlasts
    ''' this stream; DrawPDFTwists then adds the ticks after it.
    ''' </summary>
    Public Sub DrawPDFCurvedGimp(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal Item As clsLaceItem, ByVal pageheight As Single)

        Dim Contents As PDFContent

        Dim p1 As PointF = ScalePDFPoint(Item.StartPt)
        Dim p2 As PointF = ScalePDFPoint(Item.EndPt)
        Dim p3 As PointF = ScalePDFPoint(Item.CtrlPt1)
        Dim p4 As PointF = ScalePDFPoint(Item.CtrlPt2)

        NormalisePoint(p1, pageheight)
        NormalisePoint(p2, pageheight)
        NormalisePoint(p3, pageheight)
        NormalisePoint(p4, pageheight)

        Contents = New PDFContent(pdf)
        Contents.SaveState()

        Contents.SetLineWidth(EPSWidths(1) * Item.Width)
        Contents.SetRGBStrokeColor(Item.Colour)
        Contents.Move(p1.X, p1.Y)
        Contents.Bezier(p3.X, p3.Y, p4.X, p4.Y, p2.X, p2.Y)
        Contents.Stroke()
        Contents.RestoreState()
        Contents.AddToDoc()
        DrawPDFTwists(pdf, Item, pageheight)
    End Sub

    ''' <summary>
    ''' Fills a square of half-side fd centred on StartPt, turned by 180 - Item.Angle degrees for a
    ''' tally or always by 45 for a roseground. The corners are built around the origin and one
    ''' Transform rotates them and moves the origin to p1, so no per-corner rotation is needed.
    ''' </summary>
    Public Sub DrawPDFTallyOrRoseground(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal Item As clsLaceItem, ByVal pageheight As Single)
        Dim fSize As Single
        Dim multiplier As Single
        Dim fd As Single
        Dim theta As Double
        Dim pt(3) As PointF
        Dim Ab As PDFContent
        Dim p1 As PointF = ScalePDFPoint(Item.StartPt)

        NormalisePoint(p1, pageheight)


        ' multiplier = 1 + (Size - 1) / 2, so Size 1 gives 1 and Size 3 gives 2; the base
        ' half-size is 9 for a tally and 7 otherwise, so a Size 3 tally has fd = 18 before
        ' ScalePDFValue. fd is kept at least 1, so a Size of -1, which makes it 0, still draws a
        ' small square.
        multiplier = 1 + (Item.Size - 1) / 2
        fSize = 7
        If Item.Type = LaceItemType.LACEITEM_TALLY Then
            fSize = 9
        End If

        fd = fSize * (multiplier)
        If fd < 1 Then fd = 1
        'now normalise to points
        fd = ScalePDFValue(fd)
        'calculate points in brush
        pt(0).X = -fd : pt(0).Y = -fd
        pt(1).X = fd : pt(1).Y = -fd
        pt(2).X = fd : pt(2).Y = fd
        pt(3).X = -fd : pt(3).Y = fd
        theta = DegreeToRadian(180 - Item.Angle)
        If Item.Type = LaceItemType.LACEITEM_ROSEGROUND Then
            theta = DegreeToRadian(45)
        End If

        Ab = New PDFContent(pdf)

        Ab.SaveState()
        Ab.SetRGBNonStrokeColor(Item.Colour)

        ' The matrix [cos, sin, -sin, cos] rotates by theta and (p1.X, p1.Y) translates, so the
        ' corners at ±fd end up around p1.
        Ab.Transform(Math.Cos(theta), Math.Sin(theta), -Math.Sin(theta), Math.Cos(theta), p1.X, p1.Y)
        Ab.Move(pt(0).X, pt(0).Y)
        Ab.Line(pt(1).X, pt(1).Y)
        Ab.Line(pt(2).X, pt(2).Y)
        Ab.Line(pt(3).X, pt(3).Y)
        Ab.Close()

        ' Fill only, with no outline; RestoreState drops the transform and colour so later content
        ' is unaffected.
        Ab.Fill()
        Ab.RestoreState()

        Ab.AddToDoc()

    End Sub


    ''' <summary>
    ''' Rotates p about mid by theta whole degrees: shifts p so mid is the origin, applies the
    ''' rotation, then shifts back. E.g. p (2, 1), mid (1, 1) and theta 90 give about (1, 2); the
    ''' result passes through Single, so tiny errors from Sin and Cos remain.
    ''' </summary>
    Public Function RotatePDFPoint(ByVal p As Drawing.PointF, ByVal theta As Integer, ByVal mid As PointF) As Drawing.PointF
        'Rotate (x,y) about point (mx,my)
        Dim at As Double
        Dim s, c As Double
        Dim xe As Double
        Dim ye As Double

        'Angle in radians
        at = CSng(theta)
        at = at * 2 * System.Math.PI / 360

        s = Math.Sin(at)
        c = Math.Cos(at)

        p.X = CSng(p.X + (CDbl(-1) * mid.X))
        p.Y = CSng(p.Y + (CDbl(-1) * mid.Y))

        'Now rotate point
        xe = (p.X * c - p.Y * s)
        ye = (p.X * s + p.Y * c)
        p.X = CSng(xe + CDbl(mid.X))
        p.Y = CSng(ye + CDbl(mid.Y))

        RotatePDFPoint = p

    End Function

    ''' <summary>
    ''' E.g. 180 gives π and 45 gives π/4.
    ''' </summary>
    Public Function DegreeToRadian(ByVal degree As Double) As Double
        DegreeToRadian = (Math.PI / 180) * degree
    End Function

    ''' <summary>
    ''' Draws a leaf as two fan-shaped Beziers between StartPt and EndPt, one built each way, joined
    ''' into one outline that is filled with the item colour and then outlined in black. A
    ''' zero-length item draws nothing.
    ''' </summary>
    Public Sub DrawPDFLeaf(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal Item As clsLaceItem, ByVal pageheight As Single)
        Dim i As clsLaceItem

        If Item.StartPt.X = Item.EndPt.X AndAlso Item.StartPt.Y = Item.EndPt.Y Then Exit Sub
        i = New clsLaceItem(0)
        ' SetFanControlPoints works on Item, so i keeps the original values, which Item gets back
        ' once both sides are built. The second side is built from them with start and end
        ' swapped, so the two Beziers join into one closed outline.
        i.CopyItem(Item)

        ' Each side is built with Size = 3 * Width and Width 1, e.g. a width of 2 builds the side
        ' from Size 6.
        Item.Size = Item.Width * 3
        Item.Width = 1

        Item.SetFanControlPoints(Me, Item, 6)

        Dim p1 As PointF = ScalePDFPoint(Item.StartPt)
        Dim p2 As PointF = ScalePDFPoint(Item.EndPt)
        Dim p3 As PointF = ScalePDFPoint(Item.CtrlPt1)
        Dim p4 As PointF = ScalePDFPoint(Item.CtrlPt2)

        NormalisePoint(p1, pageheight)
        NormalisePoint(p2, pageheight)
        NormalisePoint(p3, pageheight)
        NormalisePoint(p4, pageheight)

        Item.CopyItem(i)
        Item.StartPt = i.EndPt
        Item.EndPt = i.StartPt
        Item.Size = Item.Width * 3
        Item.Width = 1
        Item.SetFanControlPoints(Me, Item, 6)

        Dim p5 As PointF = ScalePDFPoint(Item.StartPt)
        Dim p6 As PointF = ScalePDFPoint(Item.EndPt)
        Dim p7 As PointF = ScalePDFPoint(Item.CtrlPt1)
        Dim p8 As PointF = ScalePDFPoint(Item.CtrlPt2)
        Item.CopyItem(i)

        NormalisePoint(p5, pageheight)
        NormalisePoint(p6, pageheight)
        NormalisePoint(p7, pageheight)
        NormalisePoint(p8, pageheight)

        Dim Contents As PDFContent
        Contents = New PDFContent(pdf)
        Contents.SaveState()

        Contents.SetLineWidth(EPSWidths(1))
        Contents.SetRGBStrokeColor(Color.Black)
        Contents.SetRGBNonStrokeColor(Item.Colour)
        ' The second Bezier starts where the first ends, since the swapped item's start p5 is the
        ' original end, and finishes at p6, the original start, so Close only seals that join.
        Contents.Move(p1.X, p1.Y)
        Contents.Bezier(p3.X, p3.Y, p4.X, p4.Y, p2.X, p2.Y)
        Contents.Bezier(p7.X, p7.Y, p8.X, p8.Y, p6.X, p6.Y)
        Contents.Close()
        Contents.Fill()

        ' Filling ends the current path, as any PDF painting operator does, so the same outline is
        ' built again to stroke it with the black EPSWidths(1) line.
        Contents.Move(p1.X, p1.Y)
        Contents.Bezier(p3.X, p3.Y, p4.X, p4.Y, p2.X, p2.Y)
        Contents.Bezier(p7.X, p7.Y, p8.X, p8.Y, p6.X, p6.Y)
        Contents.Close()
        Contents.Stroke()

        Contents.RestoreState()
        Contents.AddToDoc()
        i = Nothing
    End Sub

    ''' <summary>
    ''' Draws a fan as a curved gimp, twists included, whose control points come from
    ''' SetFanControlPoints. With Size above 0 they are worked out first and a False result draws
    ''' nothing; with Size 0 or below, the control points already on Item are used.
    ''' </summary>
    Public Sub DrawPDFFan(ByRef pdf As WebSupergoo.ABCpdf7.Doc, ByVal Item As clsLaceItem, ByVal pageheight As Single)


        If Item.Size > 0 Then
            If Not Item.SetFanControlPoints(Me, Item, 6) Then
                Exit Sub
            End If
        End If

        DrawPDFCurvedGimp(pdf, Item, pageheight)
    End Sub


End Class
