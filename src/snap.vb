Public Module snap
    Public Sub SnapToGrid(doc As frmDocument, ByRef p As Point, force As Boolean)
    End Sub
End Module
