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
        Return If(LoadXml(Of clsLaceUser)("user.xml"), New clsLaceUser)
    End Function

    ''' <summary>
    ''' user.xml is overwritten in full. Errors are shown in a message box and give False.
    ''' </summary>
    Public Function SaveDefault() As Boolean
        Return SaveXml(Me, GetType(clsLaceUser), "user.xml", "Error saving user file: ")
    End Function
End Class
