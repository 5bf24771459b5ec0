Public Class FontCombo
    Inherits ComboBox
    Public Property FontSize As Single = 12
    Public Sub Populate(flag As Boolean)
    End Sub
End Class
