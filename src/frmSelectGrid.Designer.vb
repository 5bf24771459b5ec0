<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectGrid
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectGrid))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.lvGrids = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.grpUserDefined = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.txtUserMM = New DevComponents.Editors.DoubleInput()
        Me.txtUserInch = New DevComponents.Editors.DoubleInput()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbInch = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbMM = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbDiagonal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbStraight = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.grpUserDefined.SuspendLayout()
        CType(Me.txtUserMM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserInch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Image = Global.Forms.My.Resources.LaceResources.cross
        Me.cmdCancel.ImageTextSpacing = 5
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdOK.Image = Global.Forms.My.Resources.LaceResources.tick
        Me.cmdOK.ImageTextSpacing = 5
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'lvGrids
        '
        '
        '
        '
        Me.lvGrids.Border.Class = "ListViewBorder"
        Me.lvGrids.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lvGrids.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3})
        Me.lvGrids.FullRowSelect = True
        Me.lvGrids.HideSelection = False
        Me.lvGrids.Items.AddRange(New System.Windows.Forms.ListViewItem() {CType(resources.GetObject("lvGrids.Items"), System.Windows.Forms.ListViewItem)})
        resources.ApplyResources(Me.lvGrids, "lvGrids")
        Me.lvGrids.MultiSelect = False
        Me.lvGrids.Name = "lvGrids"
        Me.lvGrids.UseCompatibleStateImageBehavior = False
        Me.lvGrids.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'grpUserDefined
        '
        '
        '
        '
        Me.grpUserDefined.CanvasColor = System.Drawing.SystemColors.Control
        Me.grpUserDefined.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grpUserDefined.Controls.Add(Me.txtUserMM)
        Me.grpUserDefined.Controls.Add(Me.txtUserInch)
        Me.grpUserDefined.Controls.Add(Me.LabelX4)
        Me.grpUserDefined.Controls.Add(Me.Panel1)
        Me.grpUserDefined.Controls.Add(Me.rbDiagonal)
        Me.grpUserDefined.Controls.Add(Me.rbStraight)
        resources.ApplyResources(Me.grpUserDefined, "grpUserDefined")
        Me.grpUserDefined.Name = "grpUserDefined"
        '
        '
        '
        Me.grpUserDefined.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grpUserDefined.Style.BackColorGradientAngle = 90
        Me.grpUserDefined.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grpUserDefined.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpUserDefined.Style.BorderBottomWidth = 1
        Me.grpUserDefined.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grpUserDefined.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpUserDefined.Style.BorderLeftWidth = 1
        Me.grpUserDefined.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpUserDefined.Style.BorderRightWidth = 1
        Me.grpUserDefined.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpUserDefined.Style.BorderTopWidth = 1
        Me.grpUserDefined.Style.CornerDiameter = 4
        Me.grpUserDefined.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grpUserDefined.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.grpUserDefined.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grpUserDefined.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.[Near]
        '
        '
        '
        Me.grpUserDefined.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.grpUserDefined.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'txtUserMM
        '
        '
        '
        '
        Me.txtUserMM.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtUserMM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUserMM.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        resources.ApplyResources(Me.txtUserMM, "txtUserMM")
        Me.txtUserMM.Increment = 0.01R
        Me.txtUserMM.MaxValue = 20.0R
        Me.txtUserMM.MinValue = 0.5R
        Me.txtUserMM.Name = "txtUserMM"
        Me.txtUserMM.ShowUpDown = True
        Me.txtUserMM.Value = 1.0R
        '
        'txtUserInch
        '
        '
        '
        '
        Me.txtUserInch.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtUserInch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUserInch.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtUserInch.Increment = 0.01R
        resources.ApplyResources(Me.txtUserInch, "txtUserInch")
        Me.txtUserInch.MaxValue = 30.0R
        Me.txtUserInch.MinValue = 2.0R
        Me.txtUserInch.Name = "txtUserInch"
        Me.txtUserInch.ShowUpDown = True
        Me.txtUserInch.Value = 10.0R
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.LabelX4, "LabelX4")
        Me.LabelX4.Name = "LabelX4"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.rbInch)
        Me.Panel1.Controls.Add(Me.rbMM)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'rbInch
        '
        Me.rbInch.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbInch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbInch.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbInch.Checked = True
        Me.rbInch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbInch.CheckValue = "Y"
        Me.rbInch.FocusCuesEnabled = False
        resources.ApplyResources(Me.rbInch, "rbInch")
        Me.rbInch.Name = "rbInch"
        Me.rbInch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbMM
        '
        Me.rbMM.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbMM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbMM.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbMM.FocusCuesEnabled = False
        resources.ApplyResources(Me.rbMM, "rbMM")
        Me.rbMM.Name = "rbMM"
        Me.rbMM.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbDiagonal
        '
        Me.rbDiagonal.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbDiagonal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbDiagonal.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbDiagonal.FocusCuesEnabled = False
        resources.ApplyResources(Me.rbDiagonal, "rbDiagonal")
        Me.rbDiagonal.Name = "rbDiagonal"
        Me.rbDiagonal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbStraight
        '
        Me.rbStraight.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbStraight.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbStraight.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbStraight.Checked = True
        Me.rbStraight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbStraight.CheckValue = "Y"
        Me.rbStraight.FocusCuesEnabled = False
        resources.ApplyResources(Me.rbStraight, "rbStraight")
        Me.rbStraight.Name = "rbStraight"
        Me.rbStraight.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'frmSelectGrid
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.grpUserDefined)
        Me.Controls.Add(Me.lvGrids)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSelectGrid"
        Me.grpUserDefined.ResumeLayout(False)
        CType(Me.txtUserMM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserInch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lvGrids As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents grpUserDefined As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txtUserMM As DevComponents.Editors.DoubleInput
    Friend WithEvents txtUserInch As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbInch As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbMM As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbDiagonal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbStraight As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
