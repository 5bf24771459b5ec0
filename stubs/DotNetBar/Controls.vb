' Stand-in for DevComponents DotNetBar: the controls of its Controls namespace, built on the
' WinForms controls. Style properties are cosmetic and do nothing.

Namespace DevComponents.DotNetBar.Controls

    ''' <summary>
    ''' A check box. With CheckBoxStyle RadioButton it acts as a radio button: checking it unchecks
    ''' the other radio-style CheckBoxX controls of its parent (each raises CheckedChanged), and a
    ''' click does not uncheck it.
    ''' </summary>
    Public Class CheckBoxX
        Inherits CheckBox

        Private _checkBoxStyle As eCheckBoxStyle

        Public Property Style As eDotNetBarStyle
        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        ''' <summary>
        ''' CheckValue is only stored here. It never follows Checked, and setting it does not change
        ''' Checked. In DotNetBar's CheckBoxX it reflects the check state in both directions.
        ''' </summary>
        Public Property CheckValue As Object
        Public Property FocusCuesEnabled As Boolean = True
        ''' <summary>
        ''' CheckBoxPosition is only stored, so the box stays where the WinForms CheckBox draws it.
        ''' In DotNetBar this property moves the box to the given side of the text.
        ''' </summary>
        Public Property CheckBoxPosition As eCheckBoxPosition

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return _checkBoxStyle
            End Get
            Set(value As eCheckBoxStyle)
                _checkBoxStyle = value
                AutoCheck = value <> eCheckBoxStyle.RadioButton
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If _checkBoxStyle = eCheckBoxStyle.RadioButton Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso _checkBoxStyle = eCheckBoxStyle.RadioButton AndAlso Parent IsNot Nothing Then
                For Each control As Control In Parent.Controls
                    Dim other = TryCast(control, CheckBoxX)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso other.CheckBoxStyle = eCheckBoxStyle.RadioButton Then
                        other.Checked = False
                    End If
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

    End Class

    Public Class TextBoxX
        Inherits TextBox

        Public ReadOnly Property Border As New ElementStyle()
        ''' <summary>
        ''' These button settings are only stored, and no button is ever shown in the box. In
        ''' DotNetBar's TextBoxX, a visible ButtonCustom adds a button inside the text box.
        ''' </summary>
        Public ReadOnly Property ButtonCustom As New Global.DevComponents.Editors.InputButtonSettings()
        Public ReadOnly Property ButtonCustom2 As New Global.DevComponents.Editors.InputButtonSettings()

    End Class

    ''' <summary>A group box: a container with a caption (Text).</summary>
    Public Class GroupPanel
        Inherits GroupBox

        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ElementStyle()
        Public ReadOnly Property StyleMouseDown As New ElementStyle()
        Public ReadOnly Property StyleMouseOver As New ElementStyle()

    End Class

    Public Class ListViewEx
        Inherits ListView

        Public ReadOnly Property Border As New ElementStyle()

    End Class

    ''' <summary>
    ''' A combo box that draws its own items when DrawMode is owner-drawn: the item text (through
    ''' DisplayMember), aligned as a ComboItem's TextAlignment says.
    ''' </summary>
    Public Class ComboBoxEx
        Inherits ComboBox

        Public Property Style As eDotNetBarStyle
        Public Property FocusCuesEnabled As Boolean = True

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim item = Items(e.Index)
                Using format As New StringFormat()
                    format.LineAlignment = StringAlignment.Center
                    Dim comboItem = TryCast(item, Global.DevComponents.Editors.ComboItem)
                    If comboItem IsNot Nothing Then format.Alignment = comboItem.TextAlignment
                    Using brush As New SolidBrush(e.ForeColor)
                        e.Graphics.DrawString(GetItemText(item), e.Font, brush, e.Bounds, format)
                    End Using
                End Using
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub

    End Class

    ''' <summary>An on/off switch: a click toggles Value and raises ValueChanged.</summary>
    Public Class SwitchButton
        Inherits Control

        Private _value As Boolean

        Public Event ValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Size = New Size(66, 22)
        End Sub

        Public Property Style As eDotNetBarStyle
        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public Property FocusCuesEnabled As Boolean = True
        Public Property OnBackColor As Color = Color.LightGreen
        Public Property OffBackColor As Color = Color.LightGray
        Public Property OnText As String = "ON"
        Public Property OffText As String = "OFF"

        Public Property Value As Boolean
            Get
                Return _value
            End Get
            Set(value As Boolean)
                If value = _value Then Return
                _value = value
                Invalidate()
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Value = Not Value
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim bounds = New Rectangle(0, 0, Width - 1, Height - 1)
            Using back As New SolidBrush(If(_value, OnBackColor, OffBackColor))
                e.Graphics.FillRectangle(back, bounds)
            End Using
            e.Graphics.DrawRectangle(SystemPens.ControlDark, bounds)
            Using format As New StringFormat()
                format.Alignment = StringAlignment.Center
                format.LineAlignment = StringAlignment.Center
                Using fore As New SolidBrush(ForeColor)
                    e.Graphics.DrawString(If(_value, OnText, OffText), Font, fore, bounds, format)
                End Using
            End Using
            MyBase.OnPaint(e)
        End Sub

    End Class

    ''' <summary>
    ''' A slider: a track bar with a caption (Text) below it or, for LabelPosition Left, to its
    ''' left. ValueChanged is raised on every change, in code too; Value stays within
    ''' Minimum..Maximum.
    ''' </summary>
    Public Class Slider
        Inherits Control

        Private Const TrackWidth As Integer = 100
        Private ReadOnly _track As New TrackBar()
        Private ReadOnly _caption As New Label()
        Private _labelPosition As eSliderLabelPosition

        Public Event ValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            _track.AutoSize = False
            _track.TickStyle = TickStyle.None
            _track.Dock = DockStyle.Fill
            _caption.AutoSize = True
            _caption.Dock = DockStyle.Left
            _caption.TextAlign = ContentAlignment.MiddleLeft
            Controls.Add(_track)
            Controls.Add(_caption)
            AddHandler _track.ValueChanged, AddressOf TrackValueChanged
            Size = New Size(TrackWidth, 24)
        End Sub

        Public Property Style As eDotNetBarStyle
        Public ReadOnly Property BackgroundStyle As New ElementStyle()

        Public Property LabelPosition As eSliderLabelPosition
            Get
                Return _labelPosition
            End Get
            Set(value As eSliderLabelPosition)
                _labelPosition = value
                _caption.Dock = If(value = eSliderLabelPosition.Bottom, DockStyle.Bottom, DockStyle.Left)
                FitToCaption()
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return _track.Minimum
            End Get
            Set(value As Integer)
                _track.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _track.Maximum
            End Get
            Set(value As Integer)
                _track.Maximum = value
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return _track.Value
            End Get
            Set(value As Integer)
                _track.Value = Math.Max(_track.Minimum, Math.Min(_track.Maximum, value))
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            _caption.Text = Text
            FitToCaption()
            MyBase.OnTextChanged(e)
        End Sub

        ' With the caption on the left, the control grows or shrinks with it and the track keeps its width.
        Private Sub FitToCaption()
            If _labelPosition = eSliderLabelPosition.Left Then Width = _caption.PreferredWidth + TrackWidth
        End Sub

        Private Sub TrackValueChanged(sender As Object, e As EventArgs)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

    End Class

    Public Class ProgressBarX
        Inherits ProgressBar

        Public ReadOnly Property BackgroundStyle As New ElementStyle()

    End Class

    ''' <summary>A busy indicator: while IsRunning, an arc in ProgressColor turns.</summary>
    Public Class CircularProgress
        Inherits Control

        Private ReadOnly _timer As New Timer()
        Private _angle As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or
                     ControlStyles.SupportsTransparentBackColor, True)
            _timer.Interval = 100
            AddHandler _timer.Tick, AddressOf TimerTick
            Size = New Size(32, 32)
        End Sub

        Public Property Style As eDotNetBarStyle
        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public Property FocusCuesEnabled As Boolean = True
        Public Property ProgressColor As Color = Color.DarkSlateGray
        ''' <summary>
        ''' Value is only stored and never drawn, so the turning arc looks the same whatever it
        ''' holds. DotNetBar's CircularProgress can show Value as progress.
        ''' </summary>
        Public Property Value As Integer

        Public Property IsRunning As Boolean
            Get
                Return _timer.Enabled
            End Get
            Set(value As Boolean)
                _timer.Enabled = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If IsRunning Then
                Dim diameter = Math.Min(Width, Height) - 8
                If diameter > 0 Then
                    Using pen As New Pen(ProgressColor, 3)
                        e.Graphics.DrawArc(pen, (Width - diameter) \ 2, (Height - diameter) \ 2, diameter, diameter, _angle, 270)
                    End Using
                End If
            End If
            MyBase.OnPaint(e)
        End Sub

        Private Sub TimerTick(sender As Object, e As EventArgs)
            _angle = (_angle + 30) Mod 360
            Invalidate()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
