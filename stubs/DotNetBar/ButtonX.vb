' Stand-in for DevComponents DotNetBar: push buttons (a WinForms Button, so DialogResult closes a
' modal dialog) and the colour picker button.

Namespace DevComponents.DotNetBar

    ''' <summary>A button. Checked is shown as a frame; the code toggles it itself.</summary>
    Public Class ButtonX
        Inherits Button

        Private _checked As Boolean

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub

        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property ImageTextSpacing As Integer
        Public Property FocusCuesEnabled As Boolean = True

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _checked Then
                Using pen As New Pen(SystemColors.Highlight, 2)
                    e.Graphics.DrawRectangle(pen, 1, 1, Width - 3, Height - 3)
                End Using
            End If
        End Sub

    End Class

    ''' <summary>
    ''' A button that picks a colour: a click opens a colour dialog. SelectedColor is painted into
    ''' the image at SelectedColorImageRectangle; a change raises SelectedColorChanged.
    ''' </summary>
    Public Class ColorPickerButton
        Inherits ButtonX

        Private _baseImage As Image
        Private _selectedColor As Color = Color.Black
        Private _swatchArea As New Rectangle(2, 2, 12, 12)

        Public Event SelectedColorChanged As EventHandler

        Public Property AutoExpandOnClick As Boolean
        Public Property TextAlignment As eButtonTextAlignment

        Public Property SelectedColor As Color
            Get
                Return _selectedColor
            End Get
            Set(value As Color)
                If value = _selectedColor Then Return
                _selectedColor = value
                ShowSwatch()
                RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SelectedColorImageRectangle As Rectangle
            Get
                Return _swatchArea
            End Get
            Set(value As Rectangle)
                _swatchArea = value
                ShowSwatch()
            End Set
        End Property

        ''' <summary>The image as set; the button shows it with the colour swatch painted in.</summary>
        Public Shadows Property Image As Image
            Get
                Return _baseImage
            End Get
            Set(value As Image)
                _baseImage = value
                ShowSwatch()
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using dialog As New ColorDialog()
                dialog.Color = _selectedColor
                If dialog.ShowDialog(FindForm()) = DialogResult.OK Then SelectedColor = dialog.Color
            End Using
        End Sub

        Private Sub ShowSwatch()
            Dim old = MyBase.Image
            MyBase.Image = ColorSwatch.Paint(_baseImage, _swatchArea, _selectedColor)
            If old IsNot Nothing AndAlso old IsNot _baseImage Then old.Dispose()
        End Sub

    End Class

End Namespace
