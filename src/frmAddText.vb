''' <summary>
''' A dialog for entering or editing a text item with its font, colour, alignment and watermark
''' flag. The caller fills Doc, Fmain and the public Sel* fields before showing it. Load builds the
''' size list and sets the controls, from the global defaults when Seltext is empty and from the
''' Sel* values otherwise. Each control event ends in SetTextFont or Setcolours, which restyle
''' txtText1 as a live preview. OK copies the preview back into the Sel* fields and sets
''' DialogResult, so the caller reads the results from those fields.
''' </summary>
Public Class FrmAddText
    ''' <summary>
    ''' Applies this form's French resources to the form and to each control directly in
    ''' Me.Controls; controls nested inside containers are not reached. Location is saved and
    ''' restored because applying the "$this" resources can also set the form's position.
    ''' </summary>
    Private Sub ChangeLang()
        Dim l As Globalization.CultureInfo = New Globalization.CultureInfo("fr")
        Dim fr As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.[GetType])

        Dim loc As Point = Me.Location ' store current location (top left)
        fr.ApplyResources(Me, "$this", l)
        Me.Location = loc
        For Each ctr As Control In Me.Controls
            fr.ApplyResources(ctr, ctr.Name, l)
        Next
    End Sub

#Region "Properties"
    Public Seltext As String
    Public Selfontname As String
    Public Selfontsize As Integer
    Public Selfontbold As Boolean
    Public Selfontitalic As Boolean
    Public Selwatermark As Boolean
    Public Selalign As Integer
    Public Doc As frmDocument
    Public Selcolour As Color
    ''' <summary>
    ''' Each entry is listed as the number, a space and the trimmed _point resource text, so 12
    ''' becomes "12 " followed by that text.
    ''' </summary>
    Private ReadOnly _fontsizes() As Integer = {8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72}
    Public Fmain As frmMain
#End Region

    ''' <summary>
    ''' True while Load sets the lists, so that their SelectedIndexChanged events do not build a
    ''' preview font from half-set controls.
    ''' </summary>
    Private _loading As Boolean
    Private Sub frm_AddText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            _loading = True
            'set up the font size list

            Dim st As String = My.Resources._point.Trim
            ' This leading space is the separator that SetTextFont and cmdSaveAsDefault_Click look
            ' for to cut the number back out of an item.
            st = " " & st

            For i = 0 To _fontsizes.GetUpperBound(0)
                ddlSize.Items.Add(_fontsizes(i).ToString & st)
            Next

            'set the text text defaults
            ddlFont.Populate(True)
            ' An empty Seltext means a new item. In that branch the alignment buttons keep the
            ' state they had in the designer.
            If Seltext = "" Then
                'no text yet, use all global defaults with standard colour

                ddlSize.SelectedItem = Fmain.gFont.Def_FontSize.ToString & st
                cmdBold.Checked = Fmain.gFont.Def_FontBold
                cmdItalic.Checked = Fmain.gFont.Def_FontItalic
                ddlFont.SelectedItem = Fmain.gFont.Def_FontName
                chkWatermark.Checked = False
                colpickTextColour.SelectedColor = Doc.Colours.Text
            Else
                ' The item is matched as text, so Selfontsize 14 selects "14 " plus the suffix
                ' only if 14 is one of _fontsizes.
                ddlSize.SelectedItem = Selfontsize.ToString & st
                cmdBold.Checked = Selfontbold
                cmdItalic.Checked = Selfontitalic
                ddlFont.SelectedItem = Selfontname
                chkWatermark.Checked = Selwatermark
                colpickTextColour.SelectedColor = Selcolour
                cmdLeft.Checked = (Selalign = 0)
                cmdCenter.Checked = (Selalign = 1)
                cmdRight.Checked = (Selalign = 2)
                txtText1.Text = Seltext
            End If

            ' The preview background matches the document grid, but Setcolours may replace it with
            ' white.
            txtText1.BackColor = Doc.Grid.BackgroundColor
            _loading = False
            ' Called once, after _loading is cleared, so the preview is built a single time with
            ' every setting in place.
            SetTextFont()

        Catch ex As Exception
            MsgBox(My.Resources.Problem_Loading_Fonts__ & ex.Message)
        End Try
    End Sub

    Private Sub cmdCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCenter.Click
        cmdLeft.Checked = False
        cmdRight.Checked = False
        cmdCenter.Checked = True
        ' All text is selected so the alignment reaches every paragraph. The selection is then
        ' cleared.
        txtText1.SelectAll()
        txtText1.SelectionAlignment = HorizontalAlignment.Center
        txtText1.DeselectAll()
    End Sub

    Private Sub cmdLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeft.Click
        cmdLeft.Checked = True
        cmdRight.Checked = False
        cmdCenter.Checked = False
        txtText1.SelectAll()
        txtText1.SelectionAlignment = HorizontalAlignment.Left
        txtText1.DeselectAll()
    End Sub

    Private Sub cmdRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRight.Click
        cmdLeft.Checked = False
        cmdRight.Checked = True
        cmdCenter.Checked = False
        txtText1.SelectAll()
        txtText1.SelectionAlignment = HorizontalAlignment.Right
        txtText1.DeselectAll()
    End Sub

    Private Sub cmdCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyright.Click
        ' A symbol is added only while the text is shorter than 500 characters, so these buttons
        ' can raise the length to at most 500.
        If txtText1.Text.Length < 500 Then txtText1.Text &= "©"
    End Sub

    Private Sub cmdRegMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegMark.Click
        If txtText1.Text.Length < 500 Then txtText1.Text &= "®"
    End Sub

    Private Sub cmdTM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTM.Click
        If txtText1.Text.Length < 500 Then txtText1.Text &= "™"
    End Sub

#Region "Change Font"
    Private Sub SetTextFont()
        ' Exits while loading or while either list is empty. Any exception is swallowed, so
        ' txtText1 keeps its previous font.
        If _loading Then Exit Sub
        Try
            If ddlSize.Items.Count = 0 Then Exit Sub
            If ddlFont.Items.Count = 0 Then Exit Sub
            Dim s As String = ddlSize.SelectedItem
            ' For "24 " plus the suffix, IndexOf finds the space at 2, Substring gives "24", and
            ' the implicit conversion makes 24.0.
            Dim n As Single = s.Substring(0, s.IndexOf(" ", StringComparison.Ordinal))
            Dim fs As FontStyle = FontStyle.Regular
            If cmdBold.Checked Then fs = fs Or FontStyle.Bold
            If cmdItalic.Checked Then fs = fs Or FontStyle.Italic
            txtText1.Font = New Font(ddlFont.SelectedItem.ToString, n, fs)
            Setcolours()

        Catch ex As Exception
        End Try
    End Sub


    Private Sub ddlSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlSize.SelectedIndexChanged
        SetTextFont()
    End Sub

    Private Sub ddlFont_SelectedIndexChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFont.SelectedIndexChanged
        SetTextFont()
    End Sub

    Private Sub cmdBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBold.Click
        ' Flips Checked on each click, then rebuilds the preview with the new style.
        If cmdBold.Checked Then
            cmdBold.Checked = False
        Else
            cmdBold.Checked = True
        End If
        SetTextFont()
    End Sub

    Private Sub cmdItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItalic.Click
        If cmdItalic.Checked Then
            cmdItalic.Checked = False
        Else
            cmdItalic.Checked = True
        End If
        SetTextFont()
    End Sub

#End Region

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' The values are read from the preview font, so they reflect the last successful
        ' SetTextFont and not the raw control states.
        Selfontname = txtText1.Font.Name
        ' Size is a Single stored into an Integer. The listed sizes are whole numbers, so no
        ' rounding occurs for them.
        Selfontsize = txtText1.Font.Size
        Selfontbold = txtText1.Font.Bold
        Selfontitalic = txtText1.Font.Italic
        Selcolour = colpickTextColour.SelectedColor
        Seltext = txtText1.Text
        Selwatermark = chkWatermark.Checked
        ' Starts at left. The click handlers keep only one alignment button checked, so at most
        ' one of the checks below applies.
        Selalign = 0 'left
        If cmdCenter.Checked Then Selalign = 1
        If cmdRight.Checked Then Selalign = 2
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdSaveAsDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveAsDefault.Click
        'save the default text font settings
        Dim s As String = ddlSize.SelectedItem
        Dim n As Single = s.Substring(0, s.IndexOf(" ", StringComparison.Ordinal))

        ' These become the defaults that Load uses for new text. SaveDefault persists them.
        Fmain.gFont.Def_FontName = ddlFont.SelectedItem.ToString
        Fmain.gFont.Def_FontSize = n
        Fmain.gFont.Def_FontBold = cmdBold.Checked
        Fmain.gFont.Def_FontItalic = cmdItalic.Checked
        Fmain.gFont.SaveDefault()

        'Save Text Colour as Default
        Doc.Colours.Text = colpickTextColour.SelectedColor

        DevComponents.DotNetBar.MessageBoxEx.Show(My.Resources.Font_settings_saved_as_default, My.Resources.Save_Font_As_Default__, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub chkBlackOnWhite_CheckedChanged(sender As Object, e As EventArgs) Handles chkBlackOnWhite.CheckedChanged
        Setcolours()
    End Sub

    ''' <summary>
    ''' Black on white changes only the preview. cmdOK_Click still saves the colour picker's value.
    ''' </summary>
    Private Sub Setcolours()
        If chkBlackOnWhite.Checked Then
            txtText1.BackColor = Color.White
            txtText1.ForeColor = Color.Black
        Else
            txtText1.BackColor = Doc.Grid.BackgroundColor
            txtText1.ForeColor = colpickTextColour.SelectedColor
        End If
    End Sub

    Private Sub colpickTextColour_SelectedColorChanged(sender As Object, e As EventArgs) Handles colpickTextColour.SelectedColorChanged
        Setcolours()
    End Sub

End Class
