' Stand-in for DevComponents DotNetBar: the form base class. Its own properties are cosmetic.

Namespace DevComponents.DotNetBar

    Public Class Office2007Form
        Inherits Form

        Public Property EnableGlass As Boolean = True
        Public Property TopLeftCornerSize As Integer
        Public Property TopRightCornerSize As Integer
        Public Property BottomLeftCornerSize As Integer
        Public Property BottomRightCornerSize As Integer

    End Class

End Namespace
