Imports System.IO
Imports System.Xml.Serialization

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
        Dim FName As String = AppSettingsFolder & "font.xml"
        Try
            If File.Exists(FName) AndAlso New FileInfo(FName).Length > 0 Then
                Dim x = New XmlSerializer(GetType(clsFontPrefs))
                Dim sr = New StreamReader(FName)
                Dim l = CType(x.Deserialize(sr), clsFontPrefs)
                sr.Close()
                Return l
            End If
        Catch ex As Exception
        End Try
        Return New clsFontPrefs
    End Function

    ''' <summary>
    ''' font.xml is overwritten in full. Errors are shown in a message box and give False.
    ''' </summary>
    Public Function SaveDefault() As Boolean
        Dim FName As String = AppSettingsFolder & "font.xml"
        Try
            If Not Directory.Exists(AppSettingsFolder) Then
                Directory.CreateDirectory(AppSettingsFolder)
            End If
            Dim sw = New StreamWriter(FName)
            Dim x = New XmlSerializer(GetType(clsFontPrefs))
            x.Serialize(sw, Me)
            sw.Close()
            Return True
        Catch ex As Exception
            MsgBox("Error saving font file: " & ex.Message)
            Return False
        End Try
    End Function
End Class
