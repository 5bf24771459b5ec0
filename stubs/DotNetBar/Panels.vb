' Stand-in for DevComponents DotNetBar: a label and a panel, built on the WinForms ones.

Namespace DevComponents.DotNetBar

    ''' <summary>A label. TextAlignment sets the horizontal alignment of the text.</summary>
    Public Class LabelX
        Inherits Label

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
        End Sub

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        ''' <summary>
        ''' WordWrap is only stored, and wrapping is left to the WinForms Label. So setting it False
        ''' does not stop a label that is not auto-sized from wrapping.
        ''' </summary>
        Public Property WordWrap As Boolean
        Public Property PaddingBottom As Integer

        Public Property TextAlignment As StringAlignment
            Get
                Select Case TextAlign
                    Case ContentAlignment.MiddleCenter : Return StringAlignment.Center
                    Case ContentAlignment.MiddleRight : Return StringAlignment.Far
                    Case Else : Return StringAlignment.Near
                End Select
            End Get
            Set(value As StringAlignment)
                Select Case value
                    Case StringAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                    Case StringAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                    Case Else : TextAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property

    End Class

    ''' <summary>A panel. Its own properties are cosmetic.</summary>
    Public Class PanelEx
        Inherits Panel

        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ItemStyleFrame()

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor,
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub

    End Class

End Namespace
