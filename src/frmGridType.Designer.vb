<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGridType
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGridType))
        Me.chkStraight = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkAngled = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkUserAngle = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkPolar = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmboAngle = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtUserAngle = New DevComponents.Editors.DoubleInput()
        Me.chkCorner = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtRatio = New DevComponents.Editors.DoubleInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.chkLimitAngle = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtLimitAngle = New DevComponents.Editors.IntegerInput()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.chkLogGrid = New DevComponents.DotNetBar.Controls.CheckBoxX()
        CType(Me.txtUserAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLimitAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkStraight
        '
        resources.ApplyResources(Me.chkStraight, "chkStraight")
        '
        '
        '
        Me.chkStraight.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkStraight.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkStraight.Checked = True
        Me.chkStraight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStraight.CheckValue = "Y"
        Me.chkStraight.FocusCuesEnabled = False
        Me.chkStraight.Name = "chkStraight"
        Me.chkStraight.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkAngled
        '
        resources.ApplyResources(Me.chkAngled, "chkAngled")
        '
        '
        '
        Me.chkAngled.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAngled.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkAngled.FocusCuesEnabled = False
        Me.chkAngled.Name = "chkAngled"
        Me.chkAngled.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkUserAngle
        '
        resources.ApplyResources(Me.chkUserAngle, "chkUserAngle")
        '
        '
        '
        Me.chkUserAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkUserAngle.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkUserAngle.FocusCuesEnabled = False
        Me.chkUserAngle.Name = "chkUserAngle"
        Me.chkUserAngle.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkPolar
        '
        resources.ApplyResources(Me.chkPolar, "chkPolar")
        Me.chkPolar.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkPolar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkPolar.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkPolar.FocusCuesEnabled = False
        Me.chkPolar.Name = "chkPolar"
        Me.chkPolar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmboAngle
        '
        resources.ApplyResources(Me.cmboAngle, "cmboAngle")
        Me.cmboAngle.DisplayMember = "Text"
        Me.cmboAngle.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmboAngle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboAngle.FocusCuesEnabled = False
        Me.cmboAngle.FormattingEnabled = True
        Me.cmboAngle.Name = "cmboAngle"
        Me.cmboAngle.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
        'txtUserAngle
        '
        resources.ApplyResources(Me.txtUserAngle, "txtUserAngle")
        '
        '
        '
        Me.txtUserAngle.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtUserAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtUserAngle.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtUserAngle.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtUserAngle.ButtonCalculator.Image = CType(resources.GetObject("txtUserAngle.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtUserAngle.ButtonCalculator.Text = resources.GetString("txtUserAngle.ButtonCalculator.Text")
        '
        '
        '
        Me.txtUserAngle.ButtonClear.DisplayPosition = CType(resources.GetObject("txtUserAngle.ButtonClear.DisplayPosition"), Integer)
        Me.txtUserAngle.ButtonClear.Image = CType(resources.GetObject("txtUserAngle.ButtonClear.Image"), System.Drawing.Image)
        Me.txtUserAngle.ButtonClear.Text = resources.GetString("txtUserAngle.ButtonClear.Text")
        '
        '
        '
        Me.txtUserAngle.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtUserAngle.ButtonCustom.DisplayPosition"), Integer)
        Me.txtUserAngle.ButtonCustom.Image = CType(resources.GetObject("txtUserAngle.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtUserAngle.ButtonCustom.Text = resources.GetString("txtUserAngle.ButtonCustom.Text")
        '
        '
        '
        Me.txtUserAngle.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtUserAngle.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtUserAngle.ButtonCustom2.Image = CType(resources.GetObject("txtUserAngle.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtUserAngle.ButtonCustom2.Text = resources.GetString("txtUserAngle.ButtonCustom2.Text")
        '
        '
        '
        Me.txtUserAngle.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtUserAngle.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtUserAngle.ButtonDropDown.Image = CType(resources.GetObject("txtUserAngle.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtUserAngle.ButtonDropDown.Text = resources.GetString("txtUserAngle.ButtonDropDown.Text")
        '
        '
        '
        Me.txtUserAngle.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtUserAngle.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtUserAngle.ButtonFreeText.Image = CType(resources.GetObject("txtUserAngle.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtUserAngle.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtUserAngle.ButtonFreeText.Text = resources.GetString("txtUserAngle.ButtonFreeText.Text")
        Me.txtUserAngle.Increment = 0.5R
        Me.txtUserAngle.MaxValue = 85.0R
        Me.txtUserAngle.MinValue = 5.0R
        Me.txtUserAngle.Name = "txtUserAngle"
        Me.txtUserAngle.ShowUpDown = True
        Me.txtUserAngle.Value = 45.0R
        '
        'chkCorner
        '
        resources.ApplyResources(Me.chkCorner, "chkCorner")
        '
        '
        '
        Me.chkCorner.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkCorner.FocusCuesEnabled = False
        Me.chkCorner.Name = "chkCorner"
        Me.chkCorner.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'txtRatio
        '
        resources.ApplyResources(Me.txtRatio, "txtRatio")
        '
        '
        '
        Me.txtRatio.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtRatio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtRatio.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtRatio.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtRatio.ButtonCalculator.Image = CType(resources.GetObject("txtRatio.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtRatio.ButtonCalculator.Text = resources.GetString("txtRatio.ButtonCalculator.Text")
        '
        '
        '
        Me.txtRatio.ButtonClear.DisplayPosition = CType(resources.GetObject("txtRatio.ButtonClear.DisplayPosition"), Integer)
        Me.txtRatio.ButtonClear.Image = CType(resources.GetObject("txtRatio.ButtonClear.Image"), System.Drawing.Image)
        Me.txtRatio.ButtonClear.Text = resources.GetString("txtRatio.ButtonClear.Text")
        '
        '
        '
        Me.txtRatio.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtRatio.ButtonCustom.DisplayPosition"), Integer)
        Me.txtRatio.ButtonCustom.Image = CType(resources.GetObject("txtRatio.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtRatio.ButtonCustom.Text = resources.GetString("txtRatio.ButtonCustom.Text")
        '
        '
        '
        Me.txtRatio.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtRatio.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtRatio.ButtonCustom2.Image = CType(resources.GetObject("txtRatio.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtRatio.ButtonCustom2.Text = resources.GetString("txtRatio.ButtonCustom2.Text")
        '
        '
        '
        Me.txtRatio.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtRatio.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtRatio.ButtonDropDown.Image = CType(resources.GetObject("txtRatio.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtRatio.ButtonDropDown.Text = resources.GetString("txtRatio.ButtonDropDown.Text")
        '
        '
        '
        Me.txtRatio.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtRatio.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtRatio.ButtonFreeText.Image = CType(resources.GetObject("txtRatio.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtRatio.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtRatio.ButtonFreeText.Text = resources.GetString("txtRatio.ButtonFreeText.Text")
        Me.txtRatio.Increment = 0.1R
        Me.txtRatio.MaxValue = 10.0R
        Me.txtRatio.MinValue = 0.1R
        Me.txtRatio.Name = "txtRatio"
        Me.txtRatio.ShowUpDown = True
        Me.txtRatio.Value = 1.0R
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
        'chkLimitAngle
        '
        resources.ApplyResources(Me.chkLimitAngle, "chkLimitAngle")
        '
        '
        '
        Me.chkLimitAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkLimitAngle.FocusCuesEnabled = False
        Me.chkLimitAngle.Name = "chkLimitAngle"
        Me.chkLimitAngle.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
        'txtLimitAngle
        '
        resources.ApplyResources(Me.txtLimitAngle, "txtLimitAngle")
        '
        '
        '
        Me.txtLimitAngle.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtLimitAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtLimitAngle.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtLimitAngle.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtLimitAngle.ButtonCalculator.Image = CType(resources.GetObject("txtLimitAngle.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtLimitAngle.ButtonCalculator.Text = resources.GetString("txtLimitAngle.ButtonCalculator.Text")
        '
        '
        '
        Me.txtLimitAngle.ButtonClear.DisplayPosition = CType(resources.GetObject("txtLimitAngle.ButtonClear.DisplayPosition"), Integer)
        Me.txtLimitAngle.ButtonClear.Image = CType(resources.GetObject("txtLimitAngle.ButtonClear.Image"), System.Drawing.Image)
        Me.txtLimitAngle.ButtonClear.Text = resources.GetString("txtLimitAngle.ButtonClear.Text")
        '
        '
        '
        Me.txtLimitAngle.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtLimitAngle.ButtonCustom.DisplayPosition"), Integer)
        Me.txtLimitAngle.ButtonCustom.Image = CType(resources.GetObject("txtLimitAngle.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtLimitAngle.ButtonCustom.Text = resources.GetString("txtLimitAngle.ButtonCustom.Text")
        '
        '
        '
        Me.txtLimitAngle.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtLimitAngle.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtLimitAngle.ButtonCustom2.Image = CType(resources.GetObject("txtLimitAngle.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtLimitAngle.ButtonCustom2.Text = resources.GetString("txtLimitAngle.ButtonCustom2.Text")
        '
        '
        '
        Me.txtLimitAngle.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtLimitAngle.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtLimitAngle.ButtonDropDown.Image = CType(resources.GetObject("txtLimitAngle.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtLimitAngle.ButtonDropDown.Text = resources.GetString("txtLimitAngle.ButtonDropDown.Text")
        '
        '
        '
        Me.txtLimitAngle.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtLimitAngle.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtLimitAngle.ButtonFreeText.Image = CType(resources.GetObject("txtLimitAngle.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtLimitAngle.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtLimitAngle.ButtonFreeText.Text = resources.GetString("txtLimitAngle.ButtonFreeText.Text")
        Me.txtLimitAngle.MaxValue = 360
        Me.txtLimitAngle.MinValue = 1
        Me.txtLimitAngle.Name = "txtLimitAngle"
        Me.txtLimitAngle.ShowUpDown = True
        Me.txtLimitAngle.Value = 1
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
        'chkLogGrid
        '
        resources.ApplyResources(Me.chkLogGrid, "chkLogGrid")
        '
        '
        '
        Me.chkLogGrid.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkLogGrid.FocusCuesEnabled = False
        Me.chkLogGrid.Name = "chkLogGrid"
        Me.chkLogGrid.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'frmGridType
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.chkLogGrid)
        Me.Controls.Add(Me.txtLimitAngle)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.chkLimitAngle)
        Me.Controls.Add(Me.chkPolar)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtRatio)
        Me.Controls.Add(Me.chkCorner)
        Me.Controls.Add(Me.txtUserAngle)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.cmboAngle)
        Me.Controls.Add(Me.chkUserAngle)
        Me.Controls.Add(Me.chkAngled)
        Me.Controls.Add(Me.chkStraight)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmGridType"
        CType(Me.txtUserAngle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRatio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLimitAngle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkStraight As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkAngled As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkUserAngle As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkPolar As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmboAngle As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtUserAngle As DevComponents.Editors.DoubleInput
    Friend WithEvents chkCorner As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtRatio As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkLimitAngle As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtLimitAngle As DevComponents.Editors.IntegerInput
    Friend WithEvents chkLogGrid As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
