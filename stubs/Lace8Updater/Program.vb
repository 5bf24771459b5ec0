' Stand-in for Lace8Updater.exe, the separate updater program that frmUpdate starts once the
' update has been downloaded and decoded. It replaces the file to update with the downloaded one
' and starts the updated program again.
' Called as: Lace8Updater.exe "/filetoupdate=<file>" "/downloadfile=<file>"
Imports System.IO

Module Program

    Function Main(args As String()) As Integer
        Dim filetoupdate As String = ""
        Dim downloadfile As String = ""
        For Each arg As String In args
            ' frmUpdate joins its paths with "\"; they are taken with this system's separator.
            Dim a As String = arg.Replace("\"c, Path.DirectorySeparatorChar)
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
        ' copy is retried for up to 30 seconds. Where the running program's file can be deleted it
        ' is, so the copy is a new file and the old one stays whole until the program has exited.
        For i As Integer = 1 To 60
            Try
                If File.Exists(filetoupdate) Then File.Delete(filetoupdate)
                File.Copy(downloadfile, filetoupdate, True)
                Console.WriteLine("Lace8Updater: " & filetoupdate & " updated")
                Return Restart(filetoupdate)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Threading.Thread.Sleep(500)
            End Try
        Next
        Console.Error.WriteLine("Lace8Updater: could not replace " & filetoupdate)
        Return 1
    End Function

    Function Restart(program As String) As Integer
        Try
            Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(program) With {.UseShellExecute = False})
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine("Lace8Updater: could not start " & program & ": " & ex.Message)
            Return 1
        End Try
    End Function

End Module
