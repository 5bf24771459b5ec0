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

Public Class PDFContent
    Public Sub New(doc As WebSupergoo.ABCpdf7.Doc)
    End Sub
    Public Sub Move(x As Double, y As Double)
    End Sub
    Public Sub Line(x As Double, y As Double)
    End Sub
    Public Sub Bezier(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double)
    End Sub
    Public Sub Arc(startDeg As Double, endDeg As Double, cx As Double, cy As Double, rx As Double, ry As Double, rotateDeg As Double, inMove As Boolean)
    End Sub
    Public Sub Close()
    End Sub
    Public Sub Clip()
    End Sub
    Public Sub Stroke()
    End Sub
    Public Sub Fill()
    End Sub
    Public Sub SaveState()
    End Sub
    Public Sub RestoreState()
    End Sub
    Public Sub SetLineWidth(w As Double)
    End Sub
    Public Sub SetRGBStrokeColor(c As Color)
    End Sub
    Public Sub SetRGBNonStrokeColor(c As Color)
    End Sub
    Public Sub Transform(a As Double, b As Double, c As Double, d As Double, e As Double, f As Double)
    End Sub
    Public Sub BeginText()
    End Sub
    Public Sub EndText()
    End Sub
    Public Sub SetFont(fontId As Integer, size As Double)
    End Sub
    Public Sub TextMove(tx As Double, ty As Double)
    End Sub
    Public Sub ShowTextString(s As String)
    End Sub
    Public Sub AddToDoc()
    End Sub
End Class
