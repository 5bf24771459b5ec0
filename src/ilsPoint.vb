Public Class ilsPoint
    Public X As Integer
    Public Y As Integer
    Public Sub New()
    End Sub
    Public Sub New(p As Point)
    End Sub
    Public Sub New(p As ilsPoint)
    End Sub
    Public ReadOnly Property Point As Point
        Get
            Return New Point(X, Y)
        End Get
    End Property
    Public Sub Offset(dx As Integer, dy As Integer)
    End Sub
End Class
