''' <summary>
''' A thread the user has added (frmSelectThread, frmAddThread): its name and its wraps per
''' centimetre, as in Globals.threads. The list is kept as List(Of Thread) in
''' AppSettingsFolder &amp; "Threads.xml".
''' </summary>
Public Class Thread
    Public Name As String = ""
    Public Wraps As Integer
End Class
