Imports ABCpdf
Imports DevComponents.DotNetBar
Imports System.Math

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

End Class
