Public Class clsLaceUser
    Public RegisteredUser As String = ""
    Public Serial As String = ""
    Public Hide As Boolean
    Public Shared Function LoadDefault() As clsLaceUser
        Return New clsLaceUser
    End Function
    Public Function SaveDefault() As Boolean
        Return True
    End Function
End Class

Public Class clsFontPrefs
    Public Def_FontName As String = "Arial"
    Public Def_FontSize As Single = 12
    Public Def_FontBold As Boolean
    Public Def_FontItalic As Boolean
    Public Shared Function LoadDefault() As clsFontPrefs
        Return New clsFontPrefs
    End Function
    Public Function SaveDefault() As Boolean
        Return True
    End Function
End Class
