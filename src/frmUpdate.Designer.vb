<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdate))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdDownload = New DevComponents.DotNetBar.ButtonX()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.lblCurrentVersion = New DevComponents.DotNetBar.LabelX()
        Me.lblNewVersion = New DevComponents.DotNetBar.LabelX()
        Me.panelWhatsNew = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.txtWhatsNew = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx1.SuspendLayout()
        Me.panelWhatsNew.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Image = My.Resources.LaceResources.cross
        Me.cmdCancel.ImageTextSpacing = 5
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdDownload
        '
        resources.ApplyResources(Me.cmdDownload, "cmdDownload")
        Me.cmdDownload.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDownload.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'ProgressBarX1
        '
        resources.ApplyResources(Me.ProgressBarX1, "ProgressBarX1")
        '
        '
        '
        Me.ProgressBarX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarX1.Name = "ProgressBarX1"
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
        'PanelEx1
        '
        resources.ApplyResources(Me.PanelEx1, "PanelEx1")
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.Color = System.Drawing.SystemColors.ControlDark
        Me.PanelEx1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.PanelEx1.Style.ForeColor.Color = System.Drawing.SystemColors.ControlText
        Me.PanelEx1.Style.GradientAngle = 90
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
        'LabelX4
        '
        resources.ApplyResources(Me.LabelX4, "LabelX4")
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Name = "LabelX4"
        '
        'lblCurrentVersion
        '
        resources.ApplyResources(Me.lblCurrentVersion, "lblCurrentVersion")
        Me.lblCurrentVersion.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblCurrentVersion.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblCurrentVersion.BackgroundStyle.BorderBottomWidth = 1
        Me.lblCurrentVersion.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblCurrentVersion.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblCurrentVersion.BackgroundStyle.BorderLeftWidth = 1
        Me.lblCurrentVersion.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblCurrentVersion.BackgroundStyle.BorderRightWidth = 1
        Me.lblCurrentVersion.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblCurrentVersion.BackgroundStyle.BorderTopWidth = 1
        Me.lblCurrentVersion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCurrentVersion.Name = "lblCurrentVersion"
        Me.lblCurrentVersion.PaddingBottom = 2
        Me.lblCurrentVersion.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'lblNewVersion
        '
        resources.ApplyResources(Me.lblNewVersion, "lblNewVersion")
        Me.lblNewVersion.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblNewVersion.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblNewVersion.BackgroundStyle.BorderBottomWidth = 1
        Me.lblNewVersion.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblNewVersion.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblNewVersion.BackgroundStyle.BorderLeftWidth = 1
        Me.lblNewVersion.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblNewVersion.BackgroundStyle.BorderRightWidth = 1
        Me.lblNewVersion.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblNewVersion.BackgroundStyle.BorderTopWidth = 1
        Me.lblNewVersion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNewVersion.Name = "lblNewVersion"
        Me.lblNewVersion.PaddingBottom = 2
        Me.lblNewVersion.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'panelWhatsNew
        '
        resources.ApplyResources(Me.panelWhatsNew, "panelWhatsNew")
        Me.panelWhatsNew.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelWhatsNew.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.panelWhatsNew.Controls.Add(Me.txtWhatsNew)
        Me.panelWhatsNew.Name = "panelWhatsNew"
        Me.panelWhatsNew.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.panelWhatsNew.Style.BackColorGradientAngle = 90
        Me.panelWhatsNew.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.panelWhatsNew.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.panelWhatsNew.Style.BorderBottomWidth = 1
        Me.panelWhatsNew.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelWhatsNew.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.panelWhatsNew.Style.BorderLeftWidth = 1
        Me.panelWhatsNew.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.panelWhatsNew.Style.BorderRightWidth = 1
        Me.panelWhatsNew.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.panelWhatsNew.Style.BorderTopWidth = 1
        Me.panelWhatsNew.Style.CornerDiameter = 4
        Me.panelWhatsNew.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.panelWhatsNew.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.panelWhatsNew.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelWhatsNew.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.panelWhatsNew.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.panelWhatsNew.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'txtWhatsNew
        '
        resources.ApplyResources(Me.txtWhatsNew, "txtWhatsNew")
        '
        '
        '
        Me.txtWhatsNew.BackColor = System.Drawing.SystemColors.Window
        Me.txtWhatsNew.Border.Class = "TextBoxBorder"
        Me.txtWhatsNew.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWhatsNew.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtWhatsNew.ButtonCustom.DisplayPosition"), Integer)
        Me.txtWhatsNew.ButtonCustom.Image = CType(resources.GetObject("txtWhatsNew.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtWhatsNew.ButtonCustom.Text = resources.GetString("txtWhatsNew.ButtonCustom.Text")
        Me.txtWhatsNew.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtWhatsNew.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtWhatsNew.ButtonCustom2.Image = CType(resources.GetObject("txtWhatsNew.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtWhatsNew.ButtonCustom2.Text = resources.GetString("txtWhatsNew.ButtonCustom2.Text")
        Me.txtWhatsNew.Name = "txtWhatsNew"
        Me.txtWhatsNew.ReadOnly = True
        '
        'frmUpdate
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.panelWhatsNew)
        Me.Controls.Add(Me.lblNewVersion)
        Me.Controls.Add(Me.lblCurrentVersion)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.ProgressBarX1)
        Me.Controls.Add(Me.cmdDownload)
        Me.Controls.Add(Me.cmdCancel)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmUpdate"
        Me.PanelEx1.ResumeLayout(False)
        Me.panelWhatsNew.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdDownload As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblCurrentVersion As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblNewVersion As DevComponents.DotNetBar.LabelX
    Friend WithEvents panelWhatsNew As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txtWhatsNew As DevComponents.DotNetBar.Controls.TextBoxX
End Class
