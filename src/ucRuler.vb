Public Class ucRuler
    Inherits UserControl
    Public Property Orientation As Integer
End Class
