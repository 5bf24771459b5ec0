Public Class TRect
    Public left As Integer
    Public top As Integer
    Public right As Integer
    Public bottom As Integer
    Public Sub New()
    End Sub
    Public Sub New(r As Rectangle)
    End Sub
    Public Sub New(l As Integer, t As Integer, r As Integer, b As Integer)
    End Sub
    Public Sub New(p1 As Point, p2 As Point)
    End Sub
    Public Sub Normalize()
    End Sub
    Public ReadOnly Property Width As Integer
        Get
            Return right - left
        End Get
    End Property
    Public ReadOnly Property Height As Integer
        Get
            Return bottom - top
        End Get
    End Property
    Public ReadOnly Property TopLeft As Point
        Get
            Return New Point(left, top)
        End Get
    End Property
    Public ReadOnly Property BottomRight As Point
        Get
            Return New Point(right, bottom)
        End Get
    End Property
    Public ReadOnly Property IsEmpty As Boolean
        Get
            Return Width <= 0 OrElse Height <= 0
        End Get
    End Property
    Public Function ToRectangle() As Rectangle
        Return Rectangle.FromLTRB(left, top, right, bottom)
    End Function
End Class
