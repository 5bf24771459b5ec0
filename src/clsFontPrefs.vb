''' <summary>
''' The default font for new text (frmMain.gFont), kept in font.xml and written by frmAddText's
''' "Save as default". Def_FontSize is a whole number of points, because frmAddText finds it in
''' its size list by its text.
''' </summary>
Public Class clsFontPrefs
    Public Def_FontName As String = "Arial"
    Public Def_FontSize As Integer = 12
    Public Def_FontBold As Boolean = False
    Public Def_FontItalic As Boolean = False

    ''' <summary>
    ''' Never Nothing: the saved font, or Arial 12 when font.xml is absent, empty or unreadable.
    ''' </summary>
    Public Shared Function LoadDefault() As clsFontPrefs
        Return If(LoadXml(Of clsFontPrefs)("font.xml"), New clsFontPrefs)
    End Function

    ''' <summary>
    ''' font.xml is overwritten in full. Errors are shown in a message box and give False.
    ''' </summary>
    Public Function SaveDefault() As Boolean
        Return SaveXml(Me, GetType(clsFontPrefs), "font.xml", "Error saving font file: ")
    End Function
End Class
