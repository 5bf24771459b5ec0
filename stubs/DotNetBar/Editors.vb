' Stand-in for DevComponents DotNetBar: the numeric editors and combo items of its Editors
' namespace. The editors are WinForms NumericUpDown controls, so they support ISupportInitialize.

Namespace DevComponents.Editors

    ''' <summary>
    ''' A whole-number editor. Value stays within MinValue..MaxValue; Text is the plain number and
    ''' can be set to one.
    ''' </summary>
    Public Class IntegerInput
        Inherits NumericUpDown

        Public Sub New()
            Minimum = Integer.MinValue
            Maximum = Integer.MaxValue
        End Sub

        Public Property ShowUpDown As Boolean
        Public Property InputHorizontalAlignment As eHorizontalAlignment
        Public ReadOnly Property BackgroundStyle As New Global.DevComponents.DotNetBar.ElementStyle()
        Public ReadOnly Property ButtonCalculator As New InputButtonSettings()
        Public ReadOnly Property ButtonClear As New InputButtonSettings()
        Public ReadOnly Property ButtonCustom As New InputButtonSettings()
        Public ReadOnly Property ButtonCustom2 As New InputButtonSettings()
        Public ReadOnly Property ButtonDropDown As New InputButtonSettings()
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings()

        Public Property MinValue As Integer
            Get
                Return CInt(Minimum)
            End Get
            Set(value As Integer)
                Minimum = value
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return CInt(Maximum)
            End Get
            Set(value As Integer)
                Maximum = value
            End Set
        End Property

        ''' <summary>The number shown: a number typed or set as Text counts at once.</summary>
        Public Shadows Property Value As Integer
            Get
                Dim shown As Decimal
                If Decimal.TryParse(Text, shown) Then Return CInt(Constrain(shown))
                Return CInt(MyBase.Value)
            End Get
            Set(value As Integer)
                MyBase.Value = Constrain(value)
            End Set
        End Property

        Private Function Constrain(number As Decimal) As Decimal
            Return Math.Max(Minimum, Math.Min(Maximum, number))
        End Function

    End Class

    ''' <summary>
    ''' A floating-point editor. Value stays within MinValue..MaxValue; Text is the plain number
    ''' and can be set to one.
    ''' </summary>
    Public Class DoubleInput
        Inherits NumericUpDown

        Public Sub New()
            Minimum = Decimal.MinValue
            Maximum = Decimal.MaxValue
        End Sub

        Public Property ShowUpDown As Boolean
        Public ReadOnly Property BackgroundStyle As New Global.DevComponents.DotNetBar.ElementStyle()
        Public ReadOnly Property ButtonCalculator As New InputButtonSettings()
        Public ReadOnly Property ButtonClear As New InputButtonSettings()
        Public ReadOnly Property ButtonCustom As New InputButtonSettings()
        Public ReadOnly Property ButtonCustom2 As New InputButtonSettings()
        Public ReadOnly Property ButtonDropDown As New InputButtonSettings()
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings()

        Public Property MinValue As Double
            Get
                Return CDbl(Minimum)
            End Get
            Set(value As Double)
                Minimum = CDec(value)
            End Set
        End Property

        Public Property MaxValue As Double
            Get
                Return CDbl(Maximum)
            End Get
            Set(value As Double)
                Maximum = CDec(value)
            End Set
        End Property

        ''' <summary>The number shown: a number typed or set as Text counts at once.</summary>
        Public Shadows Property Value As Double
            Get
                Dim shown As Decimal
                If Decimal.TryParse(Text, shown) Then Return CDbl(Constrain(shown))
                Return CDbl(MyBase.Value)
            End Get
            Set(value As Double)
                MyBase.Value = Constrain(CDec(value))
            End Set
        End Property

        Private Function Constrain(number As Decimal) As Decimal
            Return Math.Max(Minimum, Math.Min(Maximum, number))
        End Function

        ' Shows the value as a plain number, with as many decimals as it has.
        Protected Overrides Sub UpdateEditText()
            If UserEdit Then ParseEditText()
            ChangingText = True
            Text = CDbl(MyBase.Value).ToString()
        End Sub

    End Class

    ''' <summary>An item of a ComboBoxEx; it shows and returns its Text.</summary>
    Public Class ComboItem

        Public Property Text As String = ""
        Public Property TextAlignment As StringAlignment

        Public Overrides Function ToString() As String
            Return Text
        End Function

    End Class

    ''' <summary>Settings of an editor's extra button; cosmetic.</summary>
    Public Class InputButtonSettings
        Public Property DisplayPosition As Integer
        Public Property Image As Image
        Public Property Text As String = ""
        Public Property Shortcut As Global.DevComponents.DotNetBar.eShortcut
        Public Property Visible As Boolean
    End Class

End Namespace
