Imports System.IO
Imports System.Xml.Serialization
Imports System.ComponentModel

''' <summary>
''' A picture traced under the design (doc.background). position and bgsize are in document units
''' (a picture loads at 6 units per pixel, so at 100% zoom it shows at its own size); angle turns
''' it in degrees about its centre. image is Nothing when no picture is loaded. In a .lc8 design
''' the picture is stored through ImageByteArray, as clsLaceItem stores its picture.
''' </summary>
Public Class clsBackground
    <XmlIgnore()> Public image As Bitmap
    Public visible As Boolean
    Public angle As Integer
    Public position As Point
    Public bgsize As Size

    <XmlElement("image")>
    Public Property ImageByteArray As Byte()
        Get
            If image Is Nothing Then Return Nothing
            Dim Converter As TypeConverter = TypeDescriptor.GetConverter(image.GetType)
            Return CType(Converter.ConvertTo(image, GetType(Byte())), Byte())
        End Get
        Set(value As Byte())
            If value IsNot Nothing Then
                ' GDI+ keeps reading a bitmap from its source stream, so the stream stays open for
                ' as long as the image lives.
                image = New Bitmap(New MemoryStream(value))
            Else
                image = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' The picture's bounds in document units: position and bgsize, or, when the picture is
    ''' turned, the upright rectangle round the turned picture.
    ''' </summary>
    Public ReadOnly Property GetBGBoundingBox As Rectangle
        Get
            Dim r As New Rectangle(position, bgsize)
            If angle Mod 360 = 0 Then Return r
            Dim a As Double = angle * Math.PI / 180
            Dim cx As Double = r.X + r.Width / 2
            Dim cy As Double = r.Y + r.Height / 2
            Dim hw As Double = (Math.Abs(r.Width * Math.Cos(a)) + Math.Abs(r.Height * Math.Sin(a))) / 2
            Dim hh As Double = (Math.Abs(r.Width * Math.Sin(a)) + Math.Abs(r.Height * Math.Cos(a))) / 2
            Return Rectangle.FromLTRB(CInt(Math.Floor(cx - hw)), CInt(Math.Floor(cy - hh)), CInt(Math.Ceiling(cx + hw)), CInt(Math.Ceiling(cy + hh)))
        End Get
    End Property

    ''' <summary>
    ''' The square (document units) of resize handle 1 to 8 on box: 1 top-left, 2 top-right,
    ''' 3 bottom-right, 4 bottom-left, 5 top, 6 right, 7 bottom, 8 left. size is the side at 100%
    ''' zoom; it is divided by the zoom so the handle keeps its size on screen.
    ''' </summary>
    Public Function GetHandleRect(doc As frmDocument, box As Rectangle, handle As Integer, size As Integer) As Rectangle
        Dim sf As Double = doc.ScaleFactor
        If sf <= 0 Then sf = 1
        Dim side As Integer = CInt(size / sf)
        Dim cx As Integer = box.Left + box.Width \ 2
        Dim cy As Integer = box.Top + box.Height \ 2
        Dim p As Point
        Select Case handle
            Case 1
                p = New Point(box.Left, box.Top)
            Case 2
                p = New Point(box.Right, box.Top)
            Case 3
                p = New Point(box.Right, box.Bottom)
            Case 4
                p = New Point(box.Left, box.Bottom)
            Case 5
                p = New Point(cx, box.Top)
            Case 6
                p = New Point(box.Right, cy)
            Case 7
                p = New Point(cx, box.Bottom)
            Case 8
                p = New Point(box.Left, cy)
            Case Else
                Return Rectangle.Empty
        End Select
        Return New Rectangle(p.X - side \ 2, p.Y - side \ 2, side, side)
    End Function
End Class
