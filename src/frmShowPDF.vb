Imports System.Printing
Public Class frmShowPDF

    ''' <summary>
    ''' Set before showing the form; Load reads it only once.
    ''' </summary>
    Public pdffile As String

    Private Sub frmShowPDF_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Mono's WebBrowser shows no PDF, so there the desktop's viewer opens it (when there is one).
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Try
                Process.Start("xdg-open", """" & pdffile & """")
            Catch ex As System.ComponentModel.Win32Exception
            End Try
        End If
        WebBrowser1.Navigate(pdffile)

    End Sub
End Class
