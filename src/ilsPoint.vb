''' <summary>
''' One node of a smooth curve (clsLaceItem.Elements), in document units. It is a class so that
''' nodes changed inside a For Each change the curve itself. It is saved by XmlSerializer inside
''' clsLaceItem as &lt;ilsPoint&gt;&lt;x&gt;..&lt;/x&gt;&lt;y&gt;..&lt;/y&gt;&lt;/ilsPoint&gt;.
''' </summary>
Public Class ilsPoint
    Public x As Integer
    Public y As Integer

    Public Sub New()
    End Sub

    Public Sub New(p As Point)
        x = p.X
        y = p.Y
    End Sub

    Public Sub New(p As ilsPoint)
        x = p.x
        y = p.y
    End Sub

    Public ReadOnly Property Point As Point
        Get
            Return New Point(x, y)
        End Get
    End Property

    Public Sub Offset(dx As Integer, dy As Integer)
        x += dx
        y += dy
    End Sub
End Class
