' Stand-in for Lace8Updater.exe, the separate updater program that frmUpdate starts once the
' update has been downloaded and decoded. It replaces the file to update with the downloaded one.
' Called as: Lace8Updater.exe "/filetoupdate=<file>" "/downloadfile=<file>"
Imports System.IO

Module Program

    Function Main(args As String()) As Integer
        Dim filetoupdate As String = ""
        Dim downloadfile As String = ""
        For Each a As String In args
            If a.StartsWith("/filetoupdate=", StringComparison.OrdinalIgnoreCase) Then
                filetoupdate = a.Substring("/filetoupdate=".Length)
            ElseIf a.StartsWith("/downloadfile=", StringComparison.OrdinalIgnoreCase) Then
                downloadfile = a.Substring("/downloadfile=".Length)
            End If
        Next
        If filetoupdate = "" OrElse Not File.Exists(downloadfile) Then
            Console.Error.WriteLine("Lace8Updater: needs /filetoupdate=<file> and an existing /downloadfile=<file>")
            Return 1
        End If

        ' The calling program is still exiting and may hold the file for a short while, so the
        ' copy is retried for up to 30 seconds.
        For i As Integer = 1 To 60
            Try
                File.Copy(downloadfile, filetoupdate, True)
                Console.WriteLine("Lace8Updater: " & filetoupdate & " updated")
                Return 0
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Threading.Thread.Sleep(500)
            End Try
        Next
        Console.Error.WriteLine("Lace8Updater: could not replace " & filetoupdate)
        Return 1
    End Function

End Module
