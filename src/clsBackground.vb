Public Class clsBackground
    Public image As Bitmap
    Public visible As Boolean
    Public angle As Integer
    Public position As Point
    Public bgsize As Size
    Public ReadOnly Property GetBGBoundingBox As Rectangle
        Get
            Return Rectangle.Empty
        End Get
    End Property
    Public Function GetHandleRect(doc As frmDocument, box As Rectangle, handle As Integer, size As Integer) As Rectangle
        Return Rectangle.Empty
    End Function
End Class
