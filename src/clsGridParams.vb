Imports System.Xml.Serialization

''' <summary>
''' The grid settings of a design (doc.Grid). New designs start from the saved defaults in
''' grid.xml (LoadDefault); "Save preferences" writes them back (SaveAsDefault). The same class is
''' stored inside .lc8 designs. Colours are saved through the string properties below, as
''' clsLaceItem saves its colour. The grid geometry built from these settings is in module snap.
''' </summary>
Public Class clsGridParams
    Public Type As modEnums.GridType
    Public Corner As Boolean
    <XmlIgnore()> Public DotColor As Color
    <XmlIgnore()> Public LineColor As Color
    <XmlIgnore()> Public HighlightColor As Color
    <XmlIgnore()> Public BackgroundColor As Color
    <XmlIgnore()> Public GuidelineColor As Color
    Public Show As Boolean
    Public Lines As modEnums.GridLineType
    Public Ground As modEnums.GridGround
    Public DotSize As modEnums.GridDotSize
    ''' <summary>
    ''' Polar grids only: the height of the rings relative to their width (1 gives circles).
    ''' </summary>
    Public PRatio As Single
    Public Snap As Boolean
    ''' <summary>
    ''' Polar grids only: limit the grid to the spokes from 0 to DrawAngle degrees.
    ''' </summary>
    Public QtrPolar As Boolean
    ''' <summary>
    ''' Angled grids: the angle in degrees of the grid's diagonals from the vertical (45 gives the
    ''' square diagonal grid).
    ''' </summary>
    Public Angle As Single
    Public DrawAngle As Integer
    ''' <summary>
    ''' Every BoldFreq-th grid line is drawn in HighlightColor.
    ''' </summary>
    Public BoldFreq As Integer
    Public ShowOnTop As Boolean
    Public ShowGuidelines As Boolean

    ''' <summary>
    ''' The built-in defaults, used when grid.xml is absent. XmlSerializer also runs this before
    ''' applying stored values, so fields missing from a file keep these values.
    ''' </summary>
    Public Sub New()
        Type = modEnums.GridType.Straight
        Corner = False
        DotColor = Color.Gray
        LineColor = Color.LightGray
        HighlightColor = Color.DarkGray
        BackgroundColor = Color.White
        GuidelineColor = Color.Blue
        Show = True
        Lines = modEnums.GridLineType.None
        Ground = modEnums.GridGround.Basic
        DotSize = modEnums.GridDotSize.Standard
        PRatio = 1
        Snap = True
        QtrPolar = False
        Angle = 45
        DrawAngle = 90
        BoldFreq = 10
        ShowOnTop = False
        ShowGuidelines = True
    End Sub

    <XmlElement("DotColor")>
    Public Property DotColorHtml As String
        Get
            Return ColorTranslator.ToHtml(DotColor)
        End Get
        Set(value As String)
            DotColor = ColorTranslator.FromHtml(value)
        End Set
    End Property

    <XmlElement("LineColor")>
    Public Property LineColorHtml As String
        Get
            Return ColorTranslator.ToHtml(LineColor)
        End Get
        Set(value As String)
            LineColor = ColorTranslator.FromHtml(value)
        End Set
    End Property

    <XmlElement("HighlightColor")>
    Public Property HighlightColorHtml As String
        Get
            Return ColorTranslator.ToHtml(HighlightColor)
        End Get
        Set(value As String)
            HighlightColor = ColorTranslator.FromHtml(value)
        End Set
    End Property

    <XmlElement("BackgroundColor")>
    Public Property BackgroundColorHtml As String
        Get
            Return ColorTranslator.ToHtml(BackgroundColor)
        End Get
        Set(value As String)
            BackgroundColor = ColorTranslator.FromHtml(value)
        End Set
    End Property

    <XmlElement("GuidelineColor")>
    Public Property GuidelineColorHtml As String
        Get
            Return ColorTranslator.ToHtml(GuidelineColor)
        End Get
        Set(value As String)
            GuidelineColor = ColorTranslator.FromHtml(value)
        End Set
    End Property

    ''' <summary>
    ''' Never Nothing: the saved defaults, or the built-in ones when the folder or file is missing,
    ''' empty or unreadable (no message, as for the ruler settings).
    ''' </summary>
    Public Shared Function LoadDefault() As clsGridParams
        Return If(LoadXml(Of clsGridParams)("grid.xml"), New clsGridParams)
    End Function

    ''' <summary>
    ''' grid.xml is overwritten in full. Errors are shown in a message box and give False.
    ''' </summary>
    Public Function SaveAsDefault() As Boolean
        Return SaveXml(Me, GetType(clsGridParams), "grid.xml", "Error saving grid settings file: ")
    End Function
End Class
