Public Class Twist
    Public count As Integer
    Public position As Integer
    Public Sub New()
    End Sub
    Public Sub New(t As Twist)
    End Sub
    Public Sub New(count As Integer, position As Integer)
    End Sub
End Class
