' Stand-in for DevComponents DotNetBar: bar items. Each one is a WinForms ToolStripItem, so it can
' be placed on a ToolStrip, StatusStrip, MenuStrip or ContextMenuStrip. The binding to a Command
' lives in Command (Attach, Detach, Run); the items only call it.

Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' A button. A click runs its command. Buttons of one strip that share an OptionGroup are
    ''' checked one at a time, and a click checks such a button.
    ''' </summary>
    Public Class ButtonItem
        Inherits ToolStripButton

        Private _command As Command

        Public Property Command As Command
            Get
                Return _command
            End Get
            Set(value As Command)
                Global.DevComponents.DotNetBar.Command.Rebind(Me, _command, value)
            End Set
        End Property

        Public Property Tooltip As String
            Get
                Return ToolTipText
            End Get
            Set(value As String)
                ToolTipText = value
            End Set
        End Property

        Public Property OptionGroup As String = ""

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso OptionGroup <> "" AndAlso Owner IsNot Nothing Then
                For Each item As ToolStripItem In Owner.Items
                    Dim other = TryCast(item, ButtonItem)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso other.OptionGroup = OptionGroup Then
                        other.Checked = False
                    End If
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If OptionGroup <> "" Then Checked = True
            MyBase.OnClick(e)
            If _command IsNot Nothing Then _command.Run(Me)
        End Sub

    End Class

    ''' <summary>A check box: a click toggles Checked. Any change of Checked runs its command.</summary>
    Public Class CheckBoxItem
        Inherits ToolStripButton

        Private _command As Command

        Public Sub New()
            CheckOnClick = True
        End Sub

        Public Property Command As Command
            Get
                Return _command
            End Get
            Set(value As Command)
                Global.DevComponents.DotNetBar.Command.Rebind(Me, _command, value)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            If _command IsNot Nothing Then _command.Run(Me)
        End Sub

    End Class

    ''' <summary>
    ''' An on/off switch: a click toggles Value, and the text shows OnText or OffText. Any change of
    ''' Value runs its command; the command's Checked state is its Value.
    ''' </summary>
    Public Class SwitchButtonItem
        Inherits ToolStripButton

        Private _command As Command
        Private _onText As String = "On"
        Private _offText As String = "Off"

        Public Sub New()
            CheckOnClick = True
            ShowState()
        End Sub

        Public Property Command As Command
            Get
                Return _command
            End Get
            Set(value As Command)
                Global.DevComponents.DotNetBar.Command.Rebind(Me, _command, value)
            End Set
        End Property

        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Public Property OnText As String
            Get
                Return _onText
            End Get
            Set(value As String)
                _onText = value
                ShowState()
            End Set
        End Property

        Public Property OffText As String
            Get
                Return _offText
            End Get
            Set(value As String)
                _offText = value
                ShowState()
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            ShowState()
            MyBase.OnCheckedChanged(e)
            If _command IsNot Nothing Then _command.Run(Me)
        End Sub

        Private Sub ShowState()
            Text = If(Checked, _onText, _offText)
        End Sub

    End Class

    ''' <summary>A slider with a caption (Text) left of the track. Any change of Value runs its command.</summary>
    Public Class SliderItem
        Inherits ToolStripControlHost

        Private _command As Command

        Public Sub New()
            MyBase.New(New Global.DevComponents.DotNetBar.Controls.Slider())
            AddHandler SliderControl.ValueChanged, AddressOf SliderValueChanged
        End Sub

        Public Property Command As Command
            Get
                Return _command
            End Get
            Set(value As Command)
                Global.DevComponents.DotNetBar.Command.Rebind(Me, _command, value)
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return SliderControl.Value
            End Get
            Set(value As Integer)
                SliderControl.Value = value
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return SliderControl.Minimum
            End Get
            Set(value As Integer)
                SliderControl.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return SliderControl.Maximum
            End Get
            Set(value As Integer)
                SliderControl.Maximum = value
            End Set
        End Property

        Private ReadOnly Property SliderControl As Global.DevComponents.DotNetBar.Controls.Slider
            Get
                Return DirectCast(Control, Global.DevComponents.DotNetBar.Controls.Slider)
            End Get
        End Property

        Private Sub SliderValueChanged(sender As Object, e As EventArgs)
            If _command IsNot Nothing Then _command.Run(Me)
        End Sub

    End Class

    ''' <summary>A drop-down list. Any change of SelectedIndex runs its command.</summary>
    Public Class ComboBoxItem
        Inherits ToolStripComboBox

        Private _command As Command

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub

        Public Property Command As Command
            Get
                Return _command
            End Get
            Set(value As Command)
                Global.DevComponents.DotNetBar.Command.Rebind(Me, _command, value)
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If _command IsNot Nothing Then _command.Run(Me)
        End Sub

    End Class

    ''' <summary>
    ''' A colour button. A click opens a colour dialog; a colour chosen there becomes SelectedColor,
    ''' is painted into the image, and runs the command. Setting SelectedColor in code paints it and runs nothing.
    ''' </summary>
    Public Class ColorPickerDropDown
        Inherits ButtonItem

        Private _baseImage As Image
        Private _selectedColor As Color = Color.Black

        Public Property SelectedColor As Color
            Get
                Return _selectedColor
            End Get
            Set(value As Color)
                _selectedColor = value
                UpdateSelectedColorImage()
            End Set
        End Property

        ''' <summary>The image as set; UpdateSelectedColorImage shows it with a colour strip.</summary>
        Public Overrides Property Image As Image
            Get
                Return MyBase.Image
            End Get
            Set(value As Image)
                _baseImage = value
                MyBase.Image = value
            End Set
        End Property

        ''' <summary>Paints SelectedColor into the image: a strip along its bottom, or a 16 x 16 swatch if there is none or it is too small for a strip.</summary>
        Public Sub UpdateSelectedColorImage()
            Dim area As Rectangle
            If _baseImage Is Nothing OrElse _baseImage.Height < 4 Then
                area = New Rectangle(0, 0, 16, 16)
            Else
                area = New Rectangle(0, _baseImage.Height - _baseImage.Height \ 4, _baseImage.Width, _baseImage.Height \ 4)
            End If
            Dim old = MyBase.Image
            MyBase.Image = ColorSwatch.Paint(_baseImage, area, SelectedColor)
            If old IsNot Nothing AndAlso old IsNot _baseImage Then old.Dispose()
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            Using dialog As New ColorDialog()
                dialog.Color = SelectedColor
                If dialog.ShowDialog() <> DialogResult.OK Then Return
                SelectedColor = dialog.Color
            End Using
            MyBase.OnClick(e)
        End Sub

    End Class

    ''' <summary>A text label, for status strips and tool strips.</summary>
    Public Class LabelItem
        Inherits ToolStripLabel
    End Class

End Namespace
