''' <summary>
''' Pairs a file name with a folder and a Pinned flag that both constructors set to False; the
''' parameterless one leaves both strings empty.
''' </summary>
Public Class MruItem
    Public FileName As String
    Public Folder As String
    Public Pinned As Boolean
    Public Sub New(ByVal fileName As String, folder As String)
        Me.FileName = fileName
        Me.Folder = folder
        Me.Pinned = False
    End Sub
    Public Sub New()
        Pinned = False
        FileName = ""
        Folder = ""
    End Sub


End Class
