Public Class frmAddThread
    Inherits Form
End Class
