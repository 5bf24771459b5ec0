' Stand-in for DevComponents DotNetBar: rich tooltips. The tooltip texts are not in the program's
' sources, so these show nothing.

Namespace DevComponents.DotNetBar

    Public Class SuperTooltip
        Inherits Component

        Public Property LicenseKey As String = ""

        Public Sub SetSuperTooltip(target As Component, info As SuperTooltipInfo)
        End Sub

    End Class

    Public Class SuperTooltipInfo
    End Class

End Namespace
