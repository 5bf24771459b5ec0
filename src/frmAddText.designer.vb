<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddText
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddText))
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.chkWatermark = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ddlSize = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cmdItalic = New DevComponents.DotNetBar.ButtonX()
        Me.cmdBold = New DevComponents.DotNetBar.ButtonX()
        Me.cmdTM = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCopyright = New DevComponents.DotNetBar.ButtonX()
        Me.cmdRegMark = New DevComponents.DotNetBar.ButtonX()
        Me.cmdRight = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCenter = New DevComponents.DotNetBar.ButtonX()
        Me.cmdLeft = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSaveAsDefault = New DevComponents.DotNetBar.ButtonX()
        Me.chkBlackOnWhite = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.colpickTextColour = New DevComponents.DotNetBar.ColorPickerButton()
        Me.txtText1 = New System.Windows.Forms.RichTextBox()
        Me.ddlFont = New Forms.FontCombo()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        resources.ApplyResources(Me.LabelX1, "LabelX1")
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Name = "LabelX1"
        '
        'chkWatermark
        '
        resources.ApplyResources(Me.chkWatermark, "chkWatermark")
        '
        '
        '
        Me.chkWatermark.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkWatermark.FocusCuesEnabled = False
        Me.chkWatermark.Name = "chkWatermark"
        Me.chkWatermark.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'ddlSize
        '
        resources.ApplyResources(Me.ddlSize, "ddlSize")
        Me.ddlSize.DisplayMember = "Text"
        Me.ddlSize.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddlSize.FormattingEnabled = True
        Me.ddlSize.Name = "ddlSize"
        Me.ddlSize.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX2
        '
        resources.ApplyResources(Me.LabelX2, "LabelX2")
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Name = "LabelX2"
        '
        'LabelX3
        '
        resources.ApplyResources(Me.LabelX3, "LabelX3")
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Name = "LabelX3"
        '
        'cmdItalic
        '
        resources.ApplyResources(Me.cmdItalic, "cmdItalic")
        Me.cmdItalic.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdItalic.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdItalic.FocusCuesEnabled = False
        Me.cmdItalic.Image = Global.Forms.My.Resources.LaceResources.italic
        Me.cmdItalic.Name = "cmdItalic"
        Me.cmdItalic.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdBold
        '
        resources.ApplyResources(Me.cmdBold, "cmdBold")
        Me.cmdBold.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdBold.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdBold.FocusCuesEnabled = False
        Me.cmdBold.Image = Global.Forms.My.Resources.LaceResources.bold
        Me.cmdBold.Name = "cmdBold"
        Me.cmdBold.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdTM
        '
        resources.ApplyResources(Me.cmdTM, "cmdTM")
        Me.cmdTM.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdTM.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdTM.FocusCuesEnabled = False
        Me.cmdTM.Image = Global.Forms.My.Resources.LaceResources.tm
        Me.cmdTM.Name = "cmdTM"
        Me.cmdTM.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdCopyright
        '
        resources.ApplyResources(Me.cmdCopyright, "cmdCopyright")
        Me.cmdCopyright.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCopyright.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCopyright.FocusCuesEnabled = False
        Me.cmdCopyright.Image = Global.Forms.My.Resources.LaceResources.copyright
        Me.cmdCopyright.Name = "cmdCopyright"
        Me.cmdCopyright.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdRegMark
        '
        resources.ApplyResources(Me.cmdRegMark, "cmdRegMark")
        Me.cmdRegMark.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdRegMark.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdRegMark.FocusCuesEnabled = False
        Me.cmdRegMark.Image = Global.Forms.My.Resources.LaceResources.regtrademark
        Me.cmdRegMark.Name = "cmdRegMark"
        Me.cmdRegMark.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdRight
        '
        resources.ApplyResources(Me.cmdRight, "cmdRight")
        Me.cmdRight.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdRight.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdRight.FocusCuesEnabled = False
        Me.cmdRight.Image = Global.Forms.My.Resources.LaceResources.TextRight
        Me.cmdRight.Name = "cmdRight"
        Me.cmdRight.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdCenter
        '
        resources.ApplyResources(Me.cmdCenter, "cmdCenter")
        Me.cmdCenter.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCenter.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCenter.FocusCuesEnabled = False
        Me.cmdCenter.Image = Global.Forms.My.Resources.LaceResources.TextCenter
        Me.cmdCenter.Name = "cmdCenter"
        Me.cmdCenter.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdLeft
        '
        resources.ApplyResources(Me.cmdLeft, "cmdLeft")
        Me.cmdLeft.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdLeft.Checked = True
        Me.cmdLeft.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdLeft.FocusCuesEnabled = False
        Me.cmdLeft.Image = Global.Forms.My.Resources.LaceResources.TextLeft
        Me.cmdLeft.Name = "cmdLeft"
        Me.cmdLeft.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Image = Global.Forms.My.Resources.LaceResources.cross
        Me.cmdCancel.ImageTextSpacing = 5
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdOK.Image = Global.Forms.My.Resources.LaceResources.tick
        Me.cmdOK.ImageTextSpacing = 5
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdSaveAsDefault
        '
        resources.ApplyResources(Me.cmdSaveAsDefault, "cmdSaveAsDefault")
        Me.cmdSaveAsDefault.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSaveAsDefault.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSaveAsDefault.ImageTextSpacing = 5
        Me.cmdSaveAsDefault.Name = "cmdSaveAsDefault"
        Me.cmdSaveAsDefault.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkBlackOnWhite
        '
        resources.ApplyResources(Me.chkBlackOnWhite, "chkBlackOnWhite")
        '
        '
        '
        Me.chkBlackOnWhite.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkBlackOnWhite.FocusCuesEnabled = False
        Me.chkBlackOnWhite.Name = "chkBlackOnWhite"
        Me.chkBlackOnWhite.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'colpickTextColour
        '
        resources.ApplyResources(Me.colpickTextColour, "colpickTextColour")
        Me.colpickTextColour.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colpickTextColour.AutoExpandOnClick = True
        Me.colpickTextColour.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colpickTextColour.FocusCuesEnabled = False
        Me.colpickTextColour.Image = CType(resources.GetObject("colpickTextColour.Image"), System.Drawing.Image)
        Me.colpickTextColour.Name = "colpickTextColour"
        Me.colpickTextColour.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 20, 20)
        Me.colpickTextColour.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'txtText1
        '
        resources.ApplyResources(Me.txtText1, "txtText1")
        Me.txtText1.Name = "txtText1"
        '
        'ddlFont
        '
        resources.ApplyResources(Me.ddlFont, "ddlFont")
        Me.ddlFont.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ddlFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlFont.FontSize = 12
        Me.ddlFont.FormattingEnabled = True
        Me.ddlFont.Name = "ddlFont"
        '
        'FrmAddText
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.txtText1)
        Me.Controls.Add(Me.colpickTextColour)
        Me.Controls.Add(Me.chkBlackOnWhite)
        Me.Controls.Add(Me.cmdSaveAsDefault)
        Me.Controls.Add(Me.ddlFont)
        Me.Controls.Add(Me.cmdItalic)
        Me.Controls.Add(Me.cmdBold)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.ddlSize)
        Me.Controls.Add(Me.cmdTM)
        Me.Controls.Add(Me.cmdCopyright)
        Me.Controls.Add(Me.cmdRegMark)
        Me.Controls.Add(Me.chkWatermark)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.cmdRight)
        Me.Controls.Add(Me.cmdCenter)
        Me.Controls.Add(Me.cmdLeft)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmAddText"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdLeft As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdCenter As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdRight As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkWatermark As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmdRegMark As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdCopyright As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdTM As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ddlSize As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdBold As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdItalic As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ddlFont As FontCombo
    Friend WithEvents cmdSaveAsDefault As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkBlackOnWhite As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents colpickTextColour As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents txtText1 As System.Windows.Forms.RichTextBox
End Class
