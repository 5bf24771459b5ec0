' Saves this settings object as XML to a fixed file under AppSettingsFolder and reads it back.
' LoadDefault returns a fresh default instance whenever that file is missing, empty or unreadable.
Imports System.IO

Public Class clsMiscSettings

    ''' <summary>
    ''' XmlSerializer writes and reads this public field, and it stays False whenever loading falls
    ''' back to a default instance.
    ''' </summary>
    Public FilePreviewLarge As Boolean = False

    Public Function SaveDefault() As Boolean
        If Not Directory.Exists(AppSettingsFolder) Then Directory.CreateDirectory(AppSettingsFolder)
        ' The folder string is joined without a separator, so it must already end with one.
        Dim sFile As String = AppSettingsFolder & "miscsettings.xml"
        Try
            Dim sw As New StreamWriter(sFile)
            Dim xmlSer As New System.Xml.Serialization.XmlSerializer(GetType(clsMiscSettings))
            xmlSer.Serialize(sw, Me)
            sw.Close()
            Return True
        Catch ex As Exception
            ' After the message the function ends without a Return, so it yields False.
            MsgBox("Error saving misc settings file: " & ex.Message)
        End Try
    End Function

    Public Shared Function LoadDefault() As clsMiscSettings

        If Not Directory.Exists(AppSettingsFolder) Then Return New clsMiscSettings
        Dim sFile As String = AppSettingsFolder & "miscsettings.xml"
        Try
            If File.Exists(sFile) Then
                Dim fi As New FileInfo(sFile)
                ' A zero-length file skips deserialization and reaches the final default return.
                If fi.Length > 0 Then
                    Dim xmlSer As New System.Xml.Serialization.XmlSerializer(GetType(clsMiscSettings))
                    Using sReader As New StreamReader(sFile)
                        Dim obj As clsMiscSettings = CType(xmlSer.Deserialize(sReader), clsMiscSettings)
                        Return obj
                    End Using
                End If
            Else
                Return New clsMiscSettings
            End If
        Catch ex As Exception
            ' Unlike SaveDefault, load errors are not shown to the user.
            Return New clsMiscSettings
        End Try

        Return New clsMiscSettings

    End Function


End Class
