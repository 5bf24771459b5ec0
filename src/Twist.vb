''' <summary>
''' A twist mark on a gimp, curved gimp or smooth curve (clsLaceItem.Twists). count is the number
''' of marks; position is where they sit: a percentage of the length on a gimp, t·100 on a curved
''' gimp, and an index into Curve100Points on a smooth curve.
''' </summary>
Public Class Twist
    Public count As Integer
    Public position As Integer

    Public Sub New()
    End Sub

    Public Sub New(t As Twist)
        count = t.count
        position = t.position
    End Sub

    Public Sub New(count As Integer, position As Integer)
        Me.count = count
        Me.position = position
    End Sub
End Class
