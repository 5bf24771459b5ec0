''' <summary>
''' A ruler beside the canvas: Orientation 0 runs along the top, 1 down the left. It shows cm or
''' inches (RulerPrefs.RulerCMorInch) with zero at the document's RulerOrigin, following the
''' canvas' scroll and zoom. Dragging from it places a new guideline, and dragging from the corner
''' where the rulers meet places a new ruler origin; the drag goes on through the document's mouse
''' handlers in canvas coordinates.
''' </summary>
Public Class ucRuler
    Inherits UserControl

    Public Property Orientation As Integer

    Private dragging As Boolean

    Public Sub New()
        DoubleBuffered = True
        BackColor = Color.White
        SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub

    Private ReadOnly Property Doc As frmDocument
        Get
            Return TryCast(FindForm(), frmDocument)
        End Get
    End Property

    ' Where the canvas' client origin lies in this ruler's client coordinates.
    Private Function CanvasOffset(d As frmDocument) As Point
        Dim p As Point = d.screen.PointToScreen(Point.Empty)
        Return PointToClient(p)
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim d As frmDocument = Doc
        If d Is Nothing OrElse d.screen Is Nothing OrElse d.RulerPrefs Is Nothing Then Return
        Dim g As Graphics = e.Graphics
        Dim spacing As Double = d.screen.GetRulerPixelSpacing
        If spacing <= 0 Then Return
        Dim inch As Boolean = d.RulerPrefs.RulerCMorInch = RulerScale.INCH
        Dim off As Point = CanvasOffset(d)
        ' The pixel (along this ruler) of the origin.
        Dim zero As Point = d.RulerOrigin
        d.screen.ToScreen(d, zero, False)
        Dim z As Double = If(Orientation = 0, zero.X + off.X, zero.Y + off.Y)
        Dim length As Integer = If(Orientation = 0, ClientSize.Width, ClientSize.Height)
        Dim depth As Integer = If(Orientation = 0, ClientSize.Height, ClientSize.Width)
        ' Subdivisions: mm or halves of a cm; sixteenths to halves of an inch, as room allows.
        Dim parts As Integer
        If inch Then
            parts = If(spacing >= 64, 16, If(spacing >= 32, 8, If(spacing >= 16, 4, 2)))
        Else
            parts = If(spacing >= 40, 10, If(spacing >= 10, 2, 1))
        End If
        ' Numbers every unit, or fewer when they would crowd.
        Dim every As Integer = 1
        While spacing * every < 30
            every *= 2
        End While
        Dim first As Integer = CInt(Math.Floor((0 - z) / spacing)) - 1
        Dim last As Integer = CInt(Math.Ceiling((length - z) / spacing)) + 1
        Using pen As New Pen(Color.Black, 1), fnt As New Font("Arial", 7), br As New SolidBrush(Color.Black)
            For u As Integer = first To last
                For k As Integer = 0 To parts - 1
                    Dim pos As Single = CSng(z + (u + k / parts) * spacing)
                    If pos >= 0 AndAlso pos <= length Then
                        Dim tick As Integer
                        If k = 0 Then
                            tick = depth
                        ElseIf parts Mod 2 = 0 AndAlso k = parts \ 2 Then
                            tick = depth \ 2
                        Else
                            tick = depth \ 4
                        End If
                        If Orientation = 0 Then
                            g.DrawLine(pen, pos, depth - tick, pos, depth)
                        Else
                            g.DrawLine(pen, depth - tick, pos, depth, pos)
                        End If
                    End If
                Next
                If u Mod every = 0 Then
                    Dim pos As Single = CSng(z + u * spacing)
                    If Orientation = 0 Then
                        g.DrawString(u.ToString, fnt, br, pos + 2, 0)
                    Else
                        g.DrawString(u.ToString, fnt, br, 0, pos + 1)
                    End If
                End If
            Next
        End Using
    End Sub

#Region "Drags"

    ' The corner square where the two rulers meet lies before the canvas on both axes.
    Private Function InCorner(d As frmDocument, p As Point) As Boolean
        Dim off As Point = CanvasOffset(d)
        Return p.X < off.X AndAlso p.Y < off.Y
    End Function

    Private Function ToCanvas(d As frmDocument, e As MouseEventArgs) As MouseEventArgs
        Dim p As Point = d.screen.PointToClient(PointToScreen(e.Location))
        Return New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta)
    End Function

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Dim d As frmDocument = Doc
        If d Is Nothing OrElse d.screen Is Nothing Then Return
        ' Mono reports every button held, so a right click during the drag comes as Left Or Right.
        If (e.Button And MouseButtons.Right) = MouseButtons.Right Then
            If dragging Then
                dragging = False
                d.DocRightMouseDown(Me, ToCanvas(d, e))
            End If
            Return
        End If
        If e.Button <> MouseButtons.Left Then Return
        If InCorner(d, e.Location) Then
            d.DraggingOrigin = True
        Else
            d.DraggingGuideline = True
        End If
        d.screen.OriginDragPoint = New Point(-1, -1)
        dragging = True
        Capture = True
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim d As frmDocument = Doc
        If Not dragging OrElse d Is Nothing Then Return
        If Not d.DraggingOrigin AndAlso Not d.DraggingGuideline Then
            ' Cancelled elsewhere.
            dragging = False
            Return
        End If
        d.DocMouseMove(Me, ToCanvas(d, e))
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        Dim d As frmDocument = Doc
        If Not dragging OrElse d Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
        dragging = False
        Capture = False
        d.DocLeftMouseUp(Me, ToCanvas(d, e))
        Invalidate()
    End Sub

#End Region

End Class
