''' <summary>
''' A rectangle held as its four edges, like the Win32 RECT. The edges are kept as given: a rectangle
''' built from a drag may have right &lt; left or bottom &lt; top until Normalize is called.
''' </summary>
Public Class TRect
    Public left As Integer
    Public top As Integer
    Public right As Integer
    Public bottom As Integer

    Public Sub New()
    End Sub

    Public Sub New(r As Rectangle)
        left = r.Left
        top = r.Top
        right = r.Right
        bottom = r.Bottom
    End Sub

    ''' <summary>
    ''' Takes the four edges (left, top, right, bottom), not a position and size.
    ''' </summary>
    Public Sub New(l As Integer, t As Integer, r As Integer, b As Integer)
        left = l
        top = t
        right = r
        bottom = b
    End Sub

    ''' <summary>
    ''' p1 gives left and top, p2 gives right and bottom; the result is not normalised.
    ''' </summary>
    Public Sub New(p1 As Point, p2 As Point)
        left = p1.X
        top = p1.Y
        right = p2.X
        bottom = p2.Y
    End Sub

    ''' <summary>
    ''' Swaps the edges so that left &lt;= right and top &lt;= bottom.
    ''' </summary>
    Public Sub Normalize()
        Dim t As Integer
        If left > right Then
            t = left : left = right : right = t
        End If
        If top > bottom Then
            t = top : top = bottom : bottom = t
        End If
    End Sub

    Public ReadOnly Property Width As Integer
        Get
            Return right - left
        End Get
    End Property

    Public ReadOnly Property Height As Integer
        Get
            Return bottom - top
        End Get
    End Property

    Public ReadOnly Property TopLeft As Point
        Get
            Return New Point(left, top)
        End Get
    End Property

    Public ReadOnly Property BottomRight As Point
        Get
            Return New Point(right, bottom)
        End Get
    End Property

    ''' <summary>
    ''' True when the rectangle has no area (zero or negative width or height).
    ''' </summary>
    Public ReadOnly Property IsEmpty As Boolean
        Get
            Return Width <= 0 OrElse Height <= 0
        End Get
    End Property

    ''' <summary>
    ''' The normalised Rectangle, so a rectangle dragged backwards still gives a positive size.
    ''' </summary>
    Public Function ToRectangle() As Rectangle
        Return Rectangle.FromLTRB(Math.Min(left, right), Math.Min(top, bottom), Math.Max(left, right), Math.Max(top, bottom))
    End Function
End Class
