Public Class clsGridParams
    Public Type As modEnums.GridType
    Public Corner As Boolean
    Public DotColor As Color
    Public LineColor As Color
    Public HighlightColor As Color
    Public BackgroundColor As Color
    Public GuidelineColor As Color
    Public Show As Boolean
    Public Lines As modEnums.GridLineType
    Public Ground As modEnums.GridGround
    Public DotSize As modEnums.GridDotSize
    Public PRatio As Single
    Public Snap As Boolean
    Public QtrPolar As Boolean
    Public Angle As Single
    Public DrawAngle As Integer
    Public BoldFreq As Integer
    Public ShowOnTop As Boolean
    Public ShowGuidelines As Boolean
    Public Shared Function LoadDefault() As clsGridParams
        Return New clsGridParams
    End Function
    Public Function SaveAsDefault() As Boolean
        Return True
    End Function
End Class
