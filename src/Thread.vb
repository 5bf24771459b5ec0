Public Class Thread
    Public Name As String
    Public Wraps As Integer
End Class
