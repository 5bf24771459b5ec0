' Holds one fill pattern, a dot grid with a name, ID and angled flag, written and read by
' BinaryFormatter at the current position of a caller-supplied FileStream; Read then copies the
' values into this instance.
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

<Serializable> Public Class clsUserFill
    Public ID As Integer
    Public IsAngled As Byte
    <VBFixedString(50)> Public Name As String
    Public Dots(120, 120) As Byte

    Public Sub New()
        Clear()
    End Sub

    Public Sub Clear()
        ID = -1
        For r = 0 To 119
            For c = 0 To 119
                ' The cleared grid has a dot every 12 rows and every 6 columns, rows 0 to 108 and
                ' columns 0 to 114, giving 10 by 20 = 200 dots.
                If r Mod 12 = 0 And c Mod 6 = 0 Then
                    Dots(r, c) = 1
                Else
                    Dots(r, c) = 0
                End If
            Next
        Next
        IsAngled = 1
        Name = ""
    End Sub

    Public Sub Read(ByVal fs As FileStream)
        Dim uf As New clsUserFill
        Dim bf As New BinaryFormatter
        bf.Binder = New UserFillBinder
        uf = CType(bf.Deserialize(fs), clsUserFill)
        ID = uf.ID
        IsAngled = uf.IsAngled
        Name = uf.Name
        Dots = uf.Dots
    End Sub

    Public Sub Save(ByVal fs As FileStream)
        Dim bf As New BinaryFormatter
        bf.Serialize(fs, Me)
    End Sub

    ' Only the user fill type itself may be read back from a file
    Private Class UserFillBinder
        Inherits SerializationBinder
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            If typeName = GetType(clsUserFill).FullName Then Return GetType(clsUserFill)
            If typeName = GetType(Byte(,)).FullName Then Return GetType(Byte(,))
            ' Any other type name, whatever its assembly name, stops Read with a
            ' SerializationException that reaches the caller.
            Throw New SerializationException("Unexpected type in user fill file: " & typeName)
        End Function
    End Class

End Class
