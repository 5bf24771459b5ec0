Public Class clsLace8Design
    Public Items As New List(Of clsLaceItem)
    Public Shared Function LoadFromFile(fileName As String) As clsLace8Design
        Return Nothing
    End Function
    Public Sub CopyToDoc(doc As frmDocument)
    End Sub
End Class
