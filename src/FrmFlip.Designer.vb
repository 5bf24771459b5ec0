<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFlip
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFlip))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.chkLeaveOriginal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.swDirection = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.grpPlaceItems = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.rbBelowRight = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbOnTop = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbAboveLeft = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel1.SuspendLayout()
        Me.grpPlaceItems.SuspendLayout()
        Me.SuspendLayout()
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
        'chkLeaveOriginal
        '
        resources.ApplyResources(Me.chkLeaveOriginal, "chkLeaveOriginal")
        Me.chkLeaveOriginal.BackColor = System.Drawing.Color.Transparent
        Me.chkLeaveOriginal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkLeaveOriginal.Name = "chkLeaveOriginal"
        Me.chkLeaveOriginal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel1
        '
        resources.ApplyResources(Me.GroupPanel1, "GroupPanel1")
        '
        '
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.swDirection)
        Me.GroupPanel1.Controls.Add(Me.chkLeaveOriginal)
        Me.GroupPanel1.Name = "GroupPanel1"
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'swDirection
        '
        resources.ApplyResources(Me.swDirection, "swDirection")
        Me.swDirection.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swDirection.Name = "swDirection"
        Me.swDirection.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'grpPlaceItems
        '
        resources.ApplyResources(Me.grpPlaceItems, "grpPlaceItems")
        '
        '
        '
        Me.grpPlaceItems.CanvasColor = System.Drawing.SystemColors.Control
        Me.grpPlaceItems.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grpPlaceItems.Controls.Add(Me.rbBelowRight)
        Me.grpPlaceItems.Controls.Add(Me.rbOnTop)
        Me.grpPlaceItems.Controls.Add(Me.rbAboveLeft)
        Me.grpPlaceItems.Name = "grpPlaceItems"
        '
        '
        '
        Me.grpPlaceItems.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grpPlaceItems.Style.BackColorGradientAngle = 90
        Me.grpPlaceItems.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grpPlaceItems.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpPlaceItems.Style.BorderBottomWidth = 1
        Me.grpPlaceItems.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grpPlaceItems.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpPlaceItems.Style.BorderLeftWidth = 1
        Me.grpPlaceItems.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpPlaceItems.Style.BorderRightWidth = 1
        Me.grpPlaceItems.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpPlaceItems.Style.BorderTopWidth = 1
        Me.grpPlaceItems.Style.CornerDiameter = 4
        Me.grpPlaceItems.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grpPlaceItems.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.grpPlaceItems.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grpPlaceItems.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.grpPlaceItems.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.grpPlaceItems.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'rbBelowRight
        '
        resources.ApplyResources(Me.rbBelowRight, "rbBelowRight")
        Me.rbBelowRight.BackColor = System.Drawing.Color.Transparent
        Me.rbBelowRight.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbBelowRight.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbBelowRight.Name = "rbBelowRight"
        Me.rbBelowRight.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbOnTop
        '
        resources.ApplyResources(Me.rbOnTop, "rbOnTop")
        Me.rbOnTop.BackColor = System.Drawing.Color.Transparent
        Me.rbOnTop.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbOnTop.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbOnTop.Checked = True
        Me.rbOnTop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbOnTop.CheckValue = "Y"
        Me.rbOnTop.Name = "rbOnTop"
        Me.rbOnTop.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbAboveLeft
        '
        resources.ApplyResources(Me.rbAboveLeft, "rbAboveLeft")
        Me.rbAboveLeft.BackColor = System.Drawing.Color.Transparent
        Me.rbAboveLeft.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbAboveLeft.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbAboveLeft.Name = "rbAboveLeft"
        Me.rbAboveLeft.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'FrmFlip
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.grpPlaceItems)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmFlip"
        Me.GroupPanel1.ResumeLayout(False)
        Me.grpPlaceItems.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkLeaveOriginal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents swDirection As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents grpPlaceItems As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents rbBelowRight As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbOnTop As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbAboveLeft As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
