''' <summary>
''' Holds a set of text-drawing parameters as plain read/write properties with no validation or
''' change notification: character spacing, word spacing, horizontal scaling, leading and a
''' rendering mode. Three constructors fill it. One sets every value, one sets only the mode, and
''' the parameterless one chains to the mode-only one with FillText.
''' </summary>
Public NotInheritable Class TextState

    Private _characterSpacing As Double = 0
    Private _wordSpacing As Double = 0
    ''' <summary>
    ''' Horizontal scaling defaults to 100 while the other numbers default to 0, so both mode-only
    ''' constructors yield 0, 0, 100 and 0 for character spacing, word spacing, scaling and leading.
    ''' </summary>
    Private _horizontalScaling As Double = 100
    Private _leading As Double = 0
    Private _renderingMode As TextRenderingMode

    Public Property CharacterSpacing() As Double
        Get
            Return _characterSpacing
        End Get
        Set(ByVal value As Double)
            _characterSpacing = value
        End Set
    End Property

    Public Property WordSpacing() As Double
        Get
            Return _wordSpacing
        End Get
        Set(ByVal value As Double)
            _wordSpacing = value
        End Set
    End Property

    Public Property HorizontalScaling() As Double
        Get
            Return _horizontalScaling
        End Get
        Set(ByVal value As Double)
            _horizontalScaling = value
        End Set
    End Property

    Public Property Leading() As Double
        Get
            Return _leading
        End Get
        Set(ByVal value As Double)
            _leading = value
        End Set
    End Property

    Public Property RenderingMode() As TextRenderingMode
        Get
            Return _renderingMode
        End Get
        Set(ByVal value As TextRenderingMode)
            _renderingMode = value
        End Set
    End Property

    Public Sub New(ByVal characterSpacing As Double, ByVal wordSpacing As Double, ByVal horizontalScaling As Double, ByVal leading As Double, ByVal renderingMode As TextRenderingMode)
        _characterSpacing = characterSpacing
        _wordSpacing = wordSpacing
        _horizontalScaling = horizontalScaling
        _leading = leading
        _renderingMode = renderingMode
    End Sub

    Public Sub New(ByVal renderingMode As TextRenderingMode)
        _renderingMode = renderingMode
    End Sub

    Public Sub New()
        Me.New(TextRenderingMode.FillText)
    End Sub

End Class
