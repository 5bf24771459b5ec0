Imports System.Printing
Public Class frmShowPDF

    ''' <summary>
    ''' Set before showing the form; Load reads it only once.
    ''' </summary>
    Public pdffile As String

    Private Sub frmShowPDF_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        WebBrowser1.Navigate(pdffile)

    End Sub
End Class
