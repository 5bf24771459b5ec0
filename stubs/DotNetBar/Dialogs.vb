' Stand-in for DevComponents DotNetBar: modal message dialogs, shown with the WinForms MessageBox.

Namespace DevComponents.DotNetBar

    Public NotInheritable Class MessageBoxEx

        Private Sub New()
        End Sub

        Public Shared Function Show(text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

    End Class

    ''' <summary>What a task dialog shows.</summary>
    Public Class TaskDialogInfo

        Public Sub New(title As String, icon As eTaskDialogIcon, header As String, text As String, buttons As eTaskDialogButton)
            Me.Title = title
            Me.Icon = icon
            Me.Header = header
            Me.Text = text
            Me.Buttons = buttons
        End Sub

        Friend ReadOnly Property Title As String
        Friend ReadOnly Property Icon As eTaskDialogIcon
        Friend ReadOnly Property Header As String
        Friend ReadOnly Property Text As String
        Friend ReadOnly Property Buttons As eTaskDialogButton

    End Class

    Public NotInheritable Class TaskDialog

        Private Sub New()
        End Sub

        ''' <summary>Shows the dialog modally and returns the button pressed (closing it counts as Cancel where there is one).</summary>
        Public Shared Function Show(info As TaskDialogInfo) As eTaskDialogResult
            Dim yesNo = (info.Buttons And (eTaskDialogButton.Yes Or eTaskDialogButton.No)) <> 0
            Dim cancel = (info.Buttons And eTaskDialogButton.Cancel) <> 0
            Dim buttons As MessageBoxButtons
            If yesNo AndAlso cancel Then
                buttons = MessageBoxButtons.YesNoCancel
            ElseIf yesNo Then
                buttons = MessageBoxButtons.YesNo
            ElseIf cancel Then
                buttons = MessageBoxButtons.OKCancel
            Else
                buttons = MessageBoxButtons.OK
            End If
            Dim icon = If(info.Icon = eTaskDialogIcon.Exclamation, MessageBoxIcon.Exclamation, MessageBoxIcon.Information)
            ' There is no separate heading here. A non-empty Header goes above Text, with a blank
            ' line between them, in one plain MessageBox. DotNetBar's TaskDialog shows the header
            ' as its own heading.
            Dim message = If(String.IsNullOrEmpty(info.Header), info.Text, info.Header & vbCrLf & vbCrLf & info.Text)
            Select Case MessageBox.Show(message, info.Title, buttons, icon)
                Case DialogResult.Yes : Return eTaskDialogResult.Yes
                Case DialogResult.No : Return eTaskDialogResult.No
                Case DialogResult.Cancel : Return eTaskDialogResult.Cancel
                Case Else : Return eTaskDialogResult.Ok
            End Select
        End Function

    End Class

End Namespace
