Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' The registration details shown by frmAbout, kept in user.xml. RegisteredUser "" means nobody
''' has registered yet; Serial stays "" in the demo build; Hide stops the About box opening at
''' start-up.
''' </summary>
Public Class clsLaceUser
    Public RegisteredUser As String = ""
    Public Serial As String = ""
    Public Hide As Boolean = False

    ''' <summary>
    ''' Never Nothing: the saved details, or empty ones when user.xml is absent, empty or
    ''' unreadable.
    ''' </summary>
    Public Shared Function LoadDefault() As clsLaceUser
        Dim FName As String = AppSettingsFolder & "user.xml"
        Try
            If File.Exists(FName) AndAlso New FileInfo(FName).Length > 0 Then
                Dim x = New XmlSerializer(GetType(clsLaceUser))
                Dim sr = New StreamReader(FName)
                Dim l = CType(x.Deserialize(sr), clsLaceUser)
                sr.Close()
                Return l
            End If
        Catch ex As Exception
        End Try
        Return New clsLaceUser
    End Function

    ''' <summary>
    ''' user.xml is overwritten in full. Errors are shown in a message box and give False.
    ''' </summary>
    Public Function SaveDefault() As Boolean
        Dim FName As String = AppSettingsFolder & "user.xml"
        Try
            If Not Directory.Exists(AppSettingsFolder) Then
                Directory.CreateDirectory(AppSettingsFolder)
            End If
            Dim sw = New StreamWriter(FName)
            Dim x = New XmlSerializer(GetType(clsLaceUser))
            x.Serialize(sw, Me)
            sw.Close()
            Return True
        Catch ex As Exception
            MsgBox("Error saving user file: " & ex.Message)
            Return False
        End Try
    End Function
End Class
