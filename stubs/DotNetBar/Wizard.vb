' Stand-in for DevComponents DotNetBar: a wizard that shows its pages one at a time, with Back,
' Next, Finish and Cancel buttons below them.

Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' Next raises NextButtonClick on the current page and moves on unless it was cancelled; Finish
    ''' raises FinishButtonClick; Cancel closes the form the wizard is on.
    ''' </summary>
    Public Class Wizard
        Inherits UserControl

        Private ReadOnly _pages As New List(Of WizardPage)
        Private ReadOnly _buttonBar As New FlowLayoutPanel()
        Private ReadOnly _header As New Label()
        Private ReadOnly _backButton As Button
        Private ReadOnly _nextButton As Button
        Private ReadOnly _finishButton As Button
        Private _index As Integer = -1

        Public Sub New()
            WizardPages = New WizardPageCollection(Me)
            _buttonBar.Dock = DockStyle.Bottom
            _buttonBar.FlowDirection = FlowDirection.RightToLeft
            _buttonBar.Height = 36
            _buttonBar.Padding = New Padding(4)
            AddButton("Cancel", AddressOf CancelClick)
            _finishButton = AddButton("Finish", AddressOf FinishClick)
            _nextButton = AddButton("Next >", AddressOf NextClick)
            _backButton = AddButton("< Back", AddressOf BackClick)
            Controls.Add(_buttonBar)
            _header.Dock = DockStyle.Top
            _header.Height = 48
            _header.Padding = New Padding(8, 4, 8, 4)
            Controls.Add(_header)
        End Sub

        Public ReadOnly Property WizardPages As WizardPageCollection
        Public Property LicenseKey As String = ""
        Public Property ButtonStyle As eWizardStyle
        Public Property FinishButtonTabIndex As Integer
        ''' <summary>
        ''' HelpButtonVisible is only stored, and no Help button is made. DotNetBar's Wizard shows
        ''' one when this is True.
        ''' </summary>
        Public Property HelpButtonVisible As Boolean
        Public Property HeaderCaptionFont As Font
        Public Property HeaderDescriptionFont As Font
        Public Property HeaderDescriptionIndent As Integer
        ''' <summary>
        ''' The header fonts, indent and image are only stored. The header is a plain label with the
        ''' page title and description on two lines, where DotNetBar draws all of these.
        ''' </summary>
        Public Property HeaderImage As Image
        Public ReadOnly Property FooterStyle As New ElementStyle()
        Public ReadOnly Property HeaderStyle As New ElementStyle()

        Friend Sub AddPage(page As WizardPage)
            _pages.Add(page)
            page.Dock = DockStyle.Fill
            page.Visible = False
            Controls.Add(page)
            page.BringToFront()
            If _index < 0 Then ShowPage(0) Else UpdateButtons()
        End Sub

        ''' <summary>Enables the buttons for the current page and its button states.</summary>
        Friend Sub UpdateButtons()
            If _index < 0 Then Return
            Dim page = _pages(_index)
            Dim last = _pages.Count - 1
            _header.Text = page.PageTitle & vbCrLf & page.PageDescription
            _backButton.Enabled = _index > 0 AndAlso page.BackButtonEnabled <> eWizardButtonState.False
            _nextButton.Enabled = _index < last AndAlso page.NextButtonEnabled <> eWizardButtonState.False
            _finishButton.Enabled = page.FinishButtonEnabled = eWizardButtonState.True OrElse
                (_index = last AndAlso page.FinishButtonEnabled <> eWizardButtonState.False)
        End Sub

        Private Function AddButton(text As String, handler As EventHandler) As Button
            Dim button As New Button()
            button.Text = text
            AddHandler button.Click, handler
            _buttonBar.Controls.Add(button)
            Return button
        End Function

        Private Sub ShowPage(index As Integer)
            If _index >= 0 Then _pages(_index).Visible = False
            _index = index
            _pages(_index).Visible = True
            UpdateButtons()
        End Sub

        ''' <summary>
        ''' No event is raised on Back here. DotNetBar's Wizard raises BackButtonClick, which can
        ''' cancel the move.
        ''' </summary>
        Private Sub BackClick(sender As Object, e As EventArgs)
            If _index > 0 Then ShowPage(_index - 1)
        End Sub

        Private Sub NextClick(sender As Object, e As EventArgs)
            Dim args As New CancelEventArgs()
            _pages(_index).RaiseNextButtonClick(args)
            If Not args.Cancel AndAlso _index < _pages.Count - 1 Then ShowPage(_index + 1)
        End Sub

        Private Sub FinishClick(sender As Object, e As EventArgs)
            _pages(_index).RaiseFinishButtonClick(New CancelEventArgs())
        End Sub

        ''' <summary>
        ''' The form is closed directly. DotNetBar's Wizard instead raises CancelButtonClick and
        ''' leaves closing to its handlers; this stub has no such event.
        ''' </summary>
        Private Sub CancelClick(sender As Object, e As EventArgs)
            Dim form = FindForm()
            If form IsNot Nothing Then form.Close()
        End Sub

    End Class

    ''' <summary>The pages of a Wizard.</summary>
    Public Class WizardPageCollection

        Private ReadOnly _owner As Wizard

        Friend Sub New(owner As Wizard)
            _owner = owner
        End Sub

        Public Sub AddRange(pages As WizardPage())
            For Each page In pages
                _owner.AddPage(page)
            Next
        End Sub

    End Class

    ''' <summary>A page of a Wizard. Its button states enable or disable the wizard's buttons.</summary>
    Public Class WizardPage
        Inherits Panel

        Private _nextButtonEnabled As eWizardButtonState
        Private _backButtonEnabled As eWizardButtonState
        Private _finishButtonEnabled As eWizardButtonState

        Public Event NextButtonClick As CancelEventHandler
        Public Event FinishButtonClick As CancelEventHandler

        Private _pageTitle As String = ""
        Private _pageDescription As String = ""

        Public Property AntiAlias As Boolean
        Public Property InteriorPage As Boolean

        Public Property PageTitle As String
            Get
                Return _pageTitle
            End Get
            Set(value As String)
                _pageTitle = value
                UpdateWizard()
            End Set
        End Property

        Public Property PageDescription As String
            Get
                Return _pageDescription
            End Get
            Set(value As String)
                _pageDescription = value
                UpdateWizard()
            End Set
        End Property
        Public ReadOnly Property Style As New ElementStyle()
        Public ReadOnly Property StyleMouseDown As New ElementStyle()
        Public ReadOnly Property StyleMouseOver As New ElementStyle()

        Public Property NextButtonEnabled As eWizardButtonState
            Get
                Return _nextButtonEnabled
            End Get
            Set(value As eWizardButtonState)
                _nextButtonEnabled = value
                UpdateWizard()
            End Set
        End Property

        Public Property BackButtonEnabled As eWizardButtonState
            Get
                Return _backButtonEnabled
            End Get
            Set(value As eWizardButtonState)
                _backButtonEnabled = value
                UpdateWizard()
            End Set
        End Property

        Public Property FinishButtonEnabled As eWizardButtonState
            Get
                Return _finishButtonEnabled
            End Get
            Set(value As eWizardButtonState)
                _finishButtonEnabled = value
                UpdateWizard()
            End Set
        End Property

        Friend Sub RaiseNextButtonClick(e As CancelEventArgs)
            RaiseEvent NextButtonClick(Me, e)
        End Sub

        Friend Sub RaiseFinishButtonClick(e As CancelEventArgs)
            RaiseEvent FinishButtonClick(Me, e)
        End Sub

        Private Sub UpdateWizard()
            Dim owner = TryCast(Parent, Wizard)
            If owner IsNot Nothing Then owner.UpdateButtons()
        End Sub

    End Class

End Namespace
