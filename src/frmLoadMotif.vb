Public Class frmLoadMotif
    Inherits Form
    Public doc As frmDocument
    Public mdi As frmMain
    Public SelectedMotif As String = ""
End Class
