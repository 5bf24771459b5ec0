' Stand-in for WebSupergoo ABCpdf 7 (a commercial PDF library that can't be had here).
Namespace WebSupergoo.ABCpdf7
    Public Class XColor
        Public Property Red As Integer
        Public Property Green As Integer
        Public Property Blue As Integer
        Public Property [String] As String
    End Class
    Public Class XRect
        Public Property [String] As String
    End Class
    Public Class Doc
        Public ReadOnly Property Color As New XColor
        Public ReadOnly Property Rect As New XRect
        Public Property Width As Double
        Public Property Units As String
        Public Function AddLine(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Integer
            Return 0
        End Function
        Public Function AddOval(filled As Boolean) As Integer
            Return 0
        End Function
        Public Function FillRect() As Integer
            Return 0
        End Function
        Public Function FrameRect() As Integer
            Return 0
        End Function
        Public Function AddImage(image As Bitmap) As Integer
            Return 0
        End Function
        Public Function AddFont(name As String) As Integer
            Return 0
        End Function
    End Class
End Namespace
