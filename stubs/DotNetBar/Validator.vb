' Stand-in for DevComponents DotNetBar: the validation components of its Validator namespace.
' The program never asks for validation itself, and the messages are not in its sources, so these
' keep nothing and check nothing.

Namespace DevComponents.DotNetBar.Validator

    Public Class SuperValidator
        Inherits Component

        Public Property ContainerControl As ContainerControl
        Public Property ErrorProvider As ErrorProvider
        Public Property Highlighter As Highlighter
        Public Property LicenseKey As String = ""

        Public Sub SetValidator1(control As Control, validator As ValidatorBase)
        End Sub

        Public Sub SetValidator2(control As Control, validator As ValidatorBase)
        End Sub

        Public Sub SetValidator3(control As Control, validator As ValidatorBase)
        End Sub

    End Class

    Public MustInherit Class ValidatorBase
        Inherits Component

        Public Property HighlightColor As eHighlightColor

    End Class

    Public Class CustomValidator
        Inherits ValidatorBase

        Public Event ValidateValue As EventHandler(Of ValidateValueEventArgs)

    End Class

    Public Class RequiredFieldValidator
        Inherits ValidatorBase

        ''' <summary>
        ''' errorMessage is ignored. DotNetBar's RequiredFieldValidator keeps it as the message
        ''' shown for an empty field.
        ''' </summary>
        Public Sub New(errorMessage As String)
        End Sub

    End Class

    Public Class ValidateValueEventArgs
        Inherits EventArgs

        Public ReadOnly Property ControlToValidate As Control
        Public Property IsValid As Boolean

    End Class

    Public Class Highlighter
        Inherits Component

        Public Property ContainerControl As ContainerControl
        Public Property LicenseKey As String = ""

        Public Sub SetHighlightColor(control As Control, color As eHighlightColor)
        End Sub

        Public Sub SetHighlightOnFocus(control As Control, highlight As Boolean)
        End Sub

    End Class

End Namespace
