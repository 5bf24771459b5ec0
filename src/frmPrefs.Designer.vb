<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrefs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrefs))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.txtDupXOff = New DevComponents.Editors.IntegerInput()
        Me.chkPasteMotifsToOriginalLayer = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmdSaveAsDefault = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtDupYOff = New DevComponents.Editors.IntegerInput()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.txtPolarDupAngle = New DevComponents.Editors.DoubleInput()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtPolarDupRadial = New DevComponents.Editors.IntegerInput()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtAutoSaveMins = New DevComponents.Editors.IntegerInput()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.txtStarDepth = New DevComponents.Editors.IntegerInput()
        Me.txtStarPoints = New DevComponents.Editors.IntegerInput()
        Me.GroupPanel5 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.txtCurveSteps = New DevComponents.Editors.IntegerInput()
        Me.GroupPanel6 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GroupPanel7 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.chkShowCurveNodes = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkUseOldCurveDrawMethod = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel8 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.txtPrYOff = New DevComponents.Editors.IntegerInput()
        Me.txtPrXOff = New DevComponents.Editors.IntegerInput()
        Me.GroupPanel9 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.rbLeafWhite = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbLeafBlack = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel10 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.rbPrintAtBottom = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbPrintAtTop = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkPrintOverlaps = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkPrintThreadSize = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkPrintGridSize = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel11 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.chkAutoUpdate = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel12 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.txtPrintDotSize = New DevComponents.Editors.IntegerInput()
        Me.GroupPanel13 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.txtTwistWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.txtTwistSpacing = New DevComponents.Editors.IntegerInput()
        Me.lblTwistLength = New DevComponents.DotNetBar.LabelX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.txtTwistLength = New DevComponents.Editors.IntegerInput()
        Me.GroupPanel14 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.txtDefDir = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdBrowse = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel15 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.sliderArtistSpacing = New DevComponents.DotNetBar.Controls.Slider()
        Me.GroupPanel16 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.cmboPageSize = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        CType(Me.txtDupXOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.txtDupYOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.txtPolarDupAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPolarDupRadial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel3.SuspendLayout()
        CType(Me.txtAutoSaveMins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.txtStarDepth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStarPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel5.SuspendLayout()
        CType(Me.txtCurveSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel6.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        Me.GroupPanel8.SuspendLayout()
        CType(Me.txtPrYOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrXOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel9.SuspendLayout()
        Me.GroupPanel10.SuspendLayout()
        Me.GroupPanel11.SuspendLayout()
        Me.GroupPanel12.SuspendLayout()
        CType(Me.txtPrintDotSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel13.SuspendLayout()
        CType(Me.txtTwistWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTwistSpacing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTwistLength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel14.SuspendLayout()
        Me.GroupPanel15.SuspendLayout()
        Me.GroupPanel16.SuspendLayout()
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
        'txtDupXOff
        '
        resources.ApplyResources(Me.txtDupXOff, "txtDupXOff")
        '
        '
        '
        Me.txtDupXOff.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtDupXOff.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDupXOff.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtDupXOff.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtDupXOff.ButtonCalculator.Image = CType(resources.GetObject("txtDupXOff.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtDupXOff.ButtonCalculator.Text = resources.GetString("txtDupXOff.ButtonCalculator.Text")
        Me.txtDupXOff.ButtonClear.DisplayPosition = CType(resources.GetObject("txtDupXOff.ButtonClear.DisplayPosition"), Integer)
        Me.txtDupXOff.ButtonClear.Image = CType(resources.GetObject("txtDupXOff.ButtonClear.Image"), System.Drawing.Image)
        Me.txtDupXOff.ButtonClear.Text = resources.GetString("txtDupXOff.ButtonClear.Text")
        Me.txtDupXOff.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtDupXOff.ButtonCustom.DisplayPosition"), Integer)
        Me.txtDupXOff.ButtonCustom.Image = CType(resources.GetObject("txtDupXOff.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDupXOff.ButtonCustom.Text = resources.GetString("txtDupXOff.ButtonCustom.Text")
        Me.txtDupXOff.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtDupXOff.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtDupXOff.ButtonCustom2.Image = CType(resources.GetObject("txtDupXOff.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtDupXOff.ButtonCustom2.Text = resources.GetString("txtDupXOff.ButtonCustom2.Text")
        Me.txtDupXOff.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtDupXOff.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtDupXOff.ButtonDropDown.Image = CType(resources.GetObject("txtDupXOff.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtDupXOff.ButtonDropDown.Text = resources.GetString("txtDupXOff.ButtonDropDown.Text")
        Me.txtDupXOff.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtDupXOff.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtDupXOff.ButtonFreeText.Image = CType(resources.GetObject("txtDupXOff.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtDupXOff.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtDupXOff.ButtonFreeText.Text = resources.GetString("txtDupXOff.ButtonFreeText.Text")
        Me.txtDupXOff.MaxValue = 200
        Me.txtDupXOff.MinValue = -200
        Me.txtDupXOff.Name = "txtDupXOff"
        Me.txtDupXOff.ShowUpDown = True
        Me.txtDupXOff.Value = 10
        '
        'chkPasteMotifsToOriginalLayer
        '
        resources.ApplyResources(Me.chkPasteMotifsToOriginalLayer, "chkPasteMotifsToOriginalLayer")
        Me.chkPasteMotifsToOriginalLayer.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkPasteMotifsToOriginalLayer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkPasteMotifsToOriginalLayer.FocusCuesEnabled = False
        Me.chkPasteMotifsToOriginalLayer.Name = "chkPasteMotifsToOriginalLayer"
        Me.chkPasteMotifsToOriginalLayer.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdSaveAsDefault
        '
        resources.ApplyResources(Me.cmdSaveAsDefault, "cmdSaveAsDefault")
        Me.cmdSaveAsDefault.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSaveAsDefault.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSaveAsDefault.Image = Global.Forms.My.Resources.LaceResources.save_sm
        Me.cmdSaveAsDefault.ImageTextSpacing = 5
        Me.cmdSaveAsDefault.Name = "cmdSaveAsDefault"
        Me.cmdSaveAsDefault.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel1
        '
        resources.ApplyResources(Me.GroupPanel1, "GroupPanel1")
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelX5)
        Me.GroupPanel1.Controls.Add(Me.LabelX4)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.Controls.Add(Me.LabelX2)
        Me.GroupPanel1.Controls.Add(Me.txtDupYOff)
        Me.GroupPanel1.Controls.Add(Me.txtDupXOff)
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
        'LabelX5
        '
        resources.ApplyResources(Me.LabelX5, "LabelX5")
        '
        '
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Name = "LabelX5"
        '
        'LabelX4
        '
        resources.ApplyResources(Me.LabelX4, "LabelX4")
        '
        '
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Name = "LabelX4"
        '
        'LabelX3
        '
        resources.ApplyResources(Me.LabelX3, "LabelX3")
        '
        '
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Name = "LabelX3"
        '
        'LabelX2
        '
        resources.ApplyResources(Me.LabelX2, "LabelX2")
        '
        '
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Name = "LabelX2"
        '
        'txtDupYOff
        '
        resources.ApplyResources(Me.txtDupYOff, "txtDupYOff")
        '
        '
        '
        Me.txtDupYOff.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtDupYOff.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDupYOff.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtDupYOff.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtDupYOff.ButtonCalculator.Image = CType(resources.GetObject("txtDupYOff.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtDupYOff.ButtonCalculator.Text = resources.GetString("txtDupYOff.ButtonCalculator.Text")
        Me.txtDupYOff.ButtonClear.DisplayPosition = CType(resources.GetObject("txtDupYOff.ButtonClear.DisplayPosition"), Integer)
        Me.txtDupYOff.ButtonClear.Image = CType(resources.GetObject("txtDupYOff.ButtonClear.Image"), System.Drawing.Image)
        Me.txtDupYOff.ButtonClear.Text = resources.GetString("txtDupYOff.ButtonClear.Text")
        Me.txtDupYOff.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtDupYOff.ButtonCustom.DisplayPosition"), Integer)
        Me.txtDupYOff.ButtonCustom.Image = CType(resources.GetObject("txtDupYOff.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDupYOff.ButtonCustom.Text = resources.GetString("txtDupYOff.ButtonCustom.Text")
        Me.txtDupYOff.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtDupYOff.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtDupYOff.ButtonCustom2.Image = CType(resources.GetObject("txtDupYOff.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtDupYOff.ButtonCustom2.Text = resources.GetString("txtDupYOff.ButtonCustom2.Text")
        Me.txtDupYOff.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtDupYOff.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtDupYOff.ButtonDropDown.Image = CType(resources.GetObject("txtDupYOff.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtDupYOff.ButtonDropDown.Text = resources.GetString("txtDupYOff.ButtonDropDown.Text")
        Me.txtDupYOff.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtDupYOff.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtDupYOff.ButtonFreeText.Image = CType(resources.GetObject("txtDupYOff.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtDupYOff.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtDupYOff.ButtonFreeText.Text = resources.GetString("txtDupYOff.ButtonFreeText.Text")
        Me.txtDupYOff.MaxValue = 200
        Me.txtDupYOff.MinValue = -200
        Me.txtDupYOff.Name = "txtDupYOff"
        Me.txtDupYOff.ShowUpDown = True
        Me.txtDupYOff.Value = 10
        '
        'GroupPanel2
        '
        resources.ApplyResources(Me.GroupPanel2, "GroupPanel2")
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.txtPolarDupAngle)
        Me.GroupPanel2.Controls.Add(Me.LabelX6)
        Me.GroupPanel2.Controls.Add(Me.LabelX7)
        Me.GroupPanel2.Controls.Add(Me.LabelX8)
        Me.GroupPanel2.Controls.Add(Me.LabelX9)
        Me.GroupPanel2.Controls.Add(Me.txtPolarDupRadial)
        Me.GroupPanel2.Name = "GroupPanel2"
        '
        '
        '
        Me.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'txtPolarDupAngle
        '
        resources.ApplyResources(Me.txtPolarDupAngle, "txtPolarDupAngle")
        '
        '
        '
        Me.txtPolarDupAngle.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtPolarDupAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPolarDupAngle.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtPolarDupAngle.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtPolarDupAngle.ButtonCalculator.Image = CType(resources.GetObject("txtPolarDupAngle.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtPolarDupAngle.ButtonCalculator.Text = resources.GetString("txtPolarDupAngle.ButtonCalculator.Text")
        Me.txtPolarDupAngle.ButtonClear.DisplayPosition = CType(resources.GetObject("txtPolarDupAngle.ButtonClear.DisplayPosition"), Integer)
        Me.txtPolarDupAngle.ButtonClear.Image = CType(resources.GetObject("txtPolarDupAngle.ButtonClear.Image"), System.Drawing.Image)
        Me.txtPolarDupAngle.ButtonClear.Text = resources.GetString("txtPolarDupAngle.ButtonClear.Text")
        Me.txtPolarDupAngle.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtPolarDupAngle.ButtonCustom.DisplayPosition"), Integer)
        Me.txtPolarDupAngle.ButtonCustom.Image = CType(resources.GetObject("txtPolarDupAngle.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtPolarDupAngle.ButtonCustom.Text = resources.GetString("txtPolarDupAngle.ButtonCustom.Text")
        Me.txtPolarDupAngle.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtPolarDupAngle.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtPolarDupAngle.ButtonCustom2.Image = CType(resources.GetObject("txtPolarDupAngle.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtPolarDupAngle.ButtonCustom2.Text = resources.GetString("txtPolarDupAngle.ButtonCustom2.Text")
        Me.txtPolarDupAngle.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtPolarDupAngle.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtPolarDupAngle.ButtonDropDown.Image = CType(resources.GetObject("txtPolarDupAngle.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtPolarDupAngle.ButtonDropDown.Text = resources.GetString("txtPolarDupAngle.ButtonDropDown.Text")
        Me.txtPolarDupAngle.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtPolarDupAngle.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtPolarDupAngle.ButtonFreeText.Image = CType(resources.GetObject("txtPolarDupAngle.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtPolarDupAngle.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtPolarDupAngle.ButtonFreeText.Text = resources.GetString("txtPolarDupAngle.ButtonFreeText.Text")
        Me.txtPolarDupAngle.Increment = 1.0R
        Me.txtPolarDupAngle.MaxValue = 359.0R
        Me.txtPolarDupAngle.MinValue = 0.0R
        Me.txtPolarDupAngle.Name = "txtPolarDupAngle"
        Me.txtPolarDupAngle.ShowUpDown = True
        Me.txtPolarDupAngle.Value = 30.0R
        '
        'LabelX6
        '
        resources.ApplyResources(Me.LabelX6, "LabelX6")
        '
        '
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Name = "LabelX6"
        '
        'LabelX7
        '
        resources.ApplyResources(Me.LabelX7, "LabelX7")
        '
        '
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Name = "LabelX7"
        '
        'LabelX8
        '
        resources.ApplyResources(Me.LabelX8, "LabelX8")
        '
        '
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Name = "LabelX8"
        '
        'LabelX9
        '
        resources.ApplyResources(Me.LabelX9, "LabelX9")
        '
        '
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Name = "LabelX9"
        '
        'txtPolarDupRadial
        '
        resources.ApplyResources(Me.txtPolarDupRadial, "txtPolarDupRadial")
        '
        '
        '
        Me.txtPolarDupRadial.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtPolarDupRadial.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPolarDupRadial.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtPolarDupRadial.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtPolarDupRadial.ButtonCalculator.Image = CType(resources.GetObject("txtPolarDupRadial.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtPolarDupRadial.ButtonCalculator.Text = resources.GetString("txtPolarDupRadial.ButtonCalculator.Text")
        Me.txtPolarDupRadial.ButtonClear.DisplayPosition = CType(resources.GetObject("txtPolarDupRadial.ButtonClear.DisplayPosition"), Integer)
        Me.txtPolarDupRadial.ButtonClear.Image = CType(resources.GetObject("txtPolarDupRadial.ButtonClear.Image"), System.Drawing.Image)
        Me.txtPolarDupRadial.ButtonClear.Text = resources.GetString("txtPolarDupRadial.ButtonClear.Text")
        Me.txtPolarDupRadial.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtPolarDupRadial.ButtonCustom.DisplayPosition"), Integer)
        Me.txtPolarDupRadial.ButtonCustom.Image = CType(resources.GetObject("txtPolarDupRadial.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtPolarDupRadial.ButtonCustom.Text = resources.GetString("txtPolarDupRadial.ButtonCustom.Text")
        Me.txtPolarDupRadial.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtPolarDupRadial.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtPolarDupRadial.ButtonCustom2.Image = CType(resources.GetObject("txtPolarDupRadial.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtPolarDupRadial.ButtonCustom2.Text = resources.GetString("txtPolarDupRadial.ButtonCustom2.Text")
        Me.txtPolarDupRadial.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtPolarDupRadial.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtPolarDupRadial.ButtonDropDown.Image = CType(resources.GetObject("txtPolarDupRadial.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtPolarDupRadial.ButtonDropDown.Text = resources.GetString("txtPolarDupRadial.ButtonDropDown.Text")
        Me.txtPolarDupRadial.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtPolarDupRadial.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtPolarDupRadial.ButtonFreeText.Image = CType(resources.GetObject("txtPolarDupRadial.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtPolarDupRadial.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtPolarDupRadial.ButtonFreeText.Text = resources.GetString("txtPolarDupRadial.ButtonFreeText.Text")
        Me.txtPolarDupRadial.MaxValue = 200
        Me.txtPolarDupRadial.MinValue = -200
        Me.txtPolarDupRadial.Name = "txtPolarDupRadial"
        Me.txtPolarDupRadial.ShowUpDown = True
        Me.txtPolarDupRadial.Value = 1
        '
        'GroupPanel3
        '
        resources.ApplyResources(Me.GroupPanel3, "GroupPanel3")
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.LabelX10)
        Me.GroupPanel3.Controls.Add(Me.LabelX11)
        Me.GroupPanel3.Controls.Add(Me.txtAutoSaveMins)
        Me.GroupPanel3.Name = "GroupPanel3"
        '
        '
        '
        Me.GroupPanel3.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel3.Style.BackColorGradientAngle = 90
        Me.GroupPanel3.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderBottomWidth = 1
        Me.GroupPanel3.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderLeftWidth = 1
        Me.GroupPanel3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderRightWidth = 1
        Me.GroupPanel3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderTopWidth = 1
        Me.GroupPanel3.Style.CornerDiameter = 4
        Me.GroupPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel3.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel3.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelX10
        '
        resources.ApplyResources(Me.LabelX10, "LabelX10")
        '
        '
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.WordWrap = True
        '
        'LabelX11
        '
        resources.ApplyResources(Me.LabelX11, "LabelX11")
        '
        '
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Name = "LabelX11"
        '
        'txtAutoSaveMins
        '
        resources.ApplyResources(Me.txtAutoSaveMins, "txtAutoSaveMins")
        '
        '
        '
        Me.txtAutoSaveMins.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtAutoSaveMins.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAutoSaveMins.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtAutoSaveMins.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtAutoSaveMins.ButtonCalculator.Image = CType(resources.GetObject("txtAutoSaveMins.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtAutoSaveMins.ButtonCalculator.Text = resources.GetString("txtAutoSaveMins.ButtonCalculator.Text")
        Me.txtAutoSaveMins.ButtonClear.DisplayPosition = CType(resources.GetObject("txtAutoSaveMins.ButtonClear.DisplayPosition"), Integer)
        Me.txtAutoSaveMins.ButtonClear.Image = CType(resources.GetObject("txtAutoSaveMins.ButtonClear.Image"), System.Drawing.Image)
        Me.txtAutoSaveMins.ButtonClear.Text = resources.GetString("txtAutoSaveMins.ButtonClear.Text")
        Me.txtAutoSaveMins.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtAutoSaveMins.ButtonCustom.DisplayPosition"), Integer)
        Me.txtAutoSaveMins.ButtonCustom.Image = CType(resources.GetObject("txtAutoSaveMins.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtAutoSaveMins.ButtonCustom.Text = resources.GetString("txtAutoSaveMins.ButtonCustom.Text")
        Me.txtAutoSaveMins.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtAutoSaveMins.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtAutoSaveMins.ButtonCustom2.Image = CType(resources.GetObject("txtAutoSaveMins.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtAutoSaveMins.ButtonCustom2.Text = resources.GetString("txtAutoSaveMins.ButtonCustom2.Text")
        Me.txtAutoSaveMins.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtAutoSaveMins.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtAutoSaveMins.ButtonDropDown.Image = CType(resources.GetObject("txtAutoSaveMins.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtAutoSaveMins.ButtonDropDown.Text = resources.GetString("txtAutoSaveMins.ButtonDropDown.Text")
        Me.txtAutoSaveMins.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtAutoSaveMins.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtAutoSaveMins.ButtonFreeText.Image = CType(resources.GetObject("txtAutoSaveMins.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtAutoSaveMins.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtAutoSaveMins.ButtonFreeText.Text = resources.GetString("txtAutoSaveMins.ButtonFreeText.Text")
        Me.txtAutoSaveMins.MaxValue = 1000
        Me.txtAutoSaveMins.MinValue = 0
        Me.txtAutoSaveMins.Name = "txtAutoSaveMins"
        Me.txtAutoSaveMins.ShowUpDown = True
        Me.txtAutoSaveMins.Value = 10
        '
        'GroupPanel4
        '
        resources.ApplyResources(Me.GroupPanel4, "GroupPanel4")
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.LabelX12)
        Me.GroupPanel4.Controls.Add(Me.LabelX13)
        Me.GroupPanel4.Controls.Add(Me.LabelX14)
        Me.GroupPanel4.Controls.Add(Me.txtStarDepth)
        Me.GroupPanel4.Controls.Add(Me.txtStarPoints)
        Me.GroupPanel4.Name = "GroupPanel4"
        '
        '
        '
        Me.GroupPanel4.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel4.Style.BackColorGradientAngle = 90
        Me.GroupPanel4.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel4.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderBottomWidth = 1
        Me.GroupPanel4.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel4.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderLeftWidth = 1
        Me.GroupPanel4.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderRightWidth = 1
        Me.GroupPanel4.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderTopWidth = 1
        Me.GroupPanel4.Style.CornerDiameter = 4
        Me.GroupPanel4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel4.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel4.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel4.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel4.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel4.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelX12
        '
        resources.ApplyResources(Me.LabelX12, "LabelX12")
        '
        '
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Name = "LabelX12"
        '
        'LabelX13
        '
        resources.ApplyResources(Me.LabelX13, "LabelX13")
        '
        '
        '
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Name = "LabelX13"
        '
        'LabelX14
        '
        resources.ApplyResources(Me.LabelX14, "LabelX14")
        '
        '
        '
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Name = "LabelX14"
        '
        'txtStarDepth
        '
        resources.ApplyResources(Me.txtStarDepth, "txtStarDepth")
        '
        '
        '
        Me.txtStarDepth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtStarDepth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtStarDepth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtStarDepth.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtStarDepth.ButtonCalculator.Image = CType(resources.GetObject("txtStarDepth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtStarDepth.ButtonCalculator.Text = resources.GetString("txtStarDepth.ButtonCalculator.Text")
        Me.txtStarDepth.ButtonClear.DisplayPosition = CType(resources.GetObject("txtStarDepth.ButtonClear.DisplayPosition"), Integer)
        Me.txtStarDepth.ButtonClear.Image = CType(resources.GetObject("txtStarDepth.ButtonClear.Image"), System.Drawing.Image)
        Me.txtStarDepth.ButtonClear.Text = resources.GetString("txtStarDepth.ButtonClear.Text")
        Me.txtStarDepth.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtStarDepth.ButtonCustom.DisplayPosition"), Integer)
        Me.txtStarDepth.ButtonCustom.Image = CType(resources.GetObject("txtStarDepth.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtStarDepth.ButtonCustom.Text = resources.GetString("txtStarDepth.ButtonCustom.Text")
        Me.txtStarDepth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtStarDepth.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtStarDepth.ButtonCustom2.Image = CType(resources.GetObject("txtStarDepth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtStarDepth.ButtonCustom2.Text = resources.GetString("txtStarDepth.ButtonCustom2.Text")
        Me.txtStarDepth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtStarDepth.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtStarDepth.ButtonDropDown.Image = CType(resources.GetObject("txtStarDepth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtStarDepth.ButtonDropDown.Text = resources.GetString("txtStarDepth.ButtonDropDown.Text")
        Me.txtStarDepth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtStarDepth.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtStarDepth.ButtonFreeText.Image = CType(resources.GetObject("txtStarDepth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtStarDepth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtStarDepth.ButtonFreeText.Text = resources.GetString("txtStarDepth.ButtonFreeText.Text")
        Me.txtStarDepth.MaxValue = 90
        Me.txtStarDepth.MinValue = 5
        Me.txtStarDepth.Name = "txtStarDepth"
        Me.txtStarDepth.ShowUpDown = True
        Me.txtStarDepth.Value = 50
        '
        'txtStarPoints
        '
        resources.ApplyResources(Me.txtStarPoints, "txtStarPoints")
        '
        '
        '
        Me.txtStarPoints.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtStarPoints.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtStarPoints.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtStarPoints.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtStarPoints.ButtonCalculator.Image = CType(resources.GetObject("txtStarPoints.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtStarPoints.ButtonCalculator.Text = resources.GetString("txtStarPoints.ButtonCalculator.Text")
        Me.txtStarPoints.ButtonClear.DisplayPosition = CType(resources.GetObject("txtStarPoints.ButtonClear.DisplayPosition"), Integer)
        Me.txtStarPoints.ButtonClear.Image = CType(resources.GetObject("txtStarPoints.ButtonClear.Image"), System.Drawing.Image)
        Me.txtStarPoints.ButtonClear.Text = resources.GetString("txtStarPoints.ButtonClear.Text")
        Me.txtStarPoints.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtStarPoints.ButtonCustom.DisplayPosition"), Integer)
        Me.txtStarPoints.ButtonCustom.Image = CType(resources.GetObject("txtStarPoints.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtStarPoints.ButtonCustom.Text = resources.GetString("txtStarPoints.ButtonCustom.Text")
        Me.txtStarPoints.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtStarPoints.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtStarPoints.ButtonCustom2.Image = CType(resources.GetObject("txtStarPoints.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtStarPoints.ButtonCustom2.Text = resources.GetString("txtStarPoints.ButtonCustom2.Text")
        Me.txtStarPoints.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtStarPoints.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtStarPoints.ButtonDropDown.Image = CType(resources.GetObject("txtStarPoints.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtStarPoints.ButtonDropDown.Text = resources.GetString("txtStarPoints.ButtonDropDown.Text")
        Me.txtStarPoints.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtStarPoints.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtStarPoints.ButtonFreeText.Image = CType(resources.GetObject("txtStarPoints.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtStarPoints.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtStarPoints.ButtonFreeText.Text = resources.GetString("txtStarPoints.ButtonFreeText.Text")
        Me.txtStarPoints.MaxValue = 20
        Me.txtStarPoints.MinValue = 4
        Me.txtStarPoints.Name = "txtStarPoints"
        Me.txtStarPoints.ShowUpDown = True
        Me.txtStarPoints.Value = 8
        '
        'GroupPanel5
        '
        resources.ApplyResources(Me.GroupPanel5, "GroupPanel5")
        Me.GroupPanel5.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel5.Controls.Add(Me.LabelX15)
        Me.GroupPanel5.Controls.Add(Me.LabelX16)
        Me.GroupPanel5.Controls.Add(Me.txtCurveSteps)
        Me.GroupPanel5.Name = "GroupPanel5"
        '
        '
        '
        Me.GroupPanel5.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel5.Style.BackColorGradientAngle = 90
        Me.GroupPanel5.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel5.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderBottomWidth = 1
        Me.GroupPanel5.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel5.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderLeftWidth = 1
        Me.GroupPanel5.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderRightWidth = 1
        Me.GroupPanel5.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel5.Style.BorderTopWidth = 1
        Me.GroupPanel5.Style.CornerDiameter = 4
        Me.GroupPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel5.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel5.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel5.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel5.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel5.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelX15
        '
        resources.ApplyResources(Me.LabelX15, "LabelX15")
        '
        '
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.WordWrap = True
        '
        'LabelX16
        '
        resources.ApplyResources(Me.LabelX16, "LabelX16")
        '
        '
        '
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Name = "LabelX16"
        '
        'txtCurveSteps
        '
        resources.ApplyResources(Me.txtCurveSteps, "txtCurveSteps")
        '
        '
        '
        Me.txtCurveSteps.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCurveSteps.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCurveSteps.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtCurveSteps.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtCurveSteps.ButtonCalculator.Image = CType(resources.GetObject("txtCurveSteps.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtCurveSteps.ButtonCalculator.Text = resources.GetString("txtCurveSteps.ButtonCalculator.Text")
        Me.txtCurveSteps.ButtonClear.DisplayPosition = CType(resources.GetObject("txtCurveSteps.ButtonClear.DisplayPosition"), Integer)
        Me.txtCurveSteps.ButtonClear.Image = CType(resources.GetObject("txtCurveSteps.ButtonClear.Image"), System.Drawing.Image)
        Me.txtCurveSteps.ButtonClear.Text = resources.GetString("txtCurveSteps.ButtonClear.Text")
        Me.txtCurveSteps.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtCurveSteps.ButtonCustom.DisplayPosition"), Integer)
        Me.txtCurveSteps.ButtonCustom.Image = CType(resources.GetObject("txtCurveSteps.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtCurveSteps.ButtonCustom.Text = resources.GetString("txtCurveSteps.ButtonCustom.Text")
        Me.txtCurveSteps.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtCurveSteps.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtCurveSteps.ButtonCustom2.Image = CType(resources.GetObject("txtCurveSteps.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtCurveSteps.ButtonCustom2.Text = resources.GetString("txtCurveSteps.ButtonCustom2.Text")
        Me.txtCurveSteps.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtCurveSteps.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtCurveSteps.ButtonDropDown.Image = CType(resources.GetObject("txtCurveSteps.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtCurveSteps.ButtonDropDown.Text = resources.GetString("txtCurveSteps.ButtonDropDown.Text")
        Me.txtCurveSteps.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtCurveSteps.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtCurveSteps.ButtonFreeText.Image = CType(resources.GetObject("txtCurveSteps.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtCurveSteps.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtCurveSteps.ButtonFreeText.Text = resources.GetString("txtCurveSteps.ButtonFreeText.Text")
        Me.txtCurveSteps.Increment = 10
        Me.txtCurveSteps.MaxValue = 1000
        Me.txtCurveSteps.MinValue = 10
        Me.txtCurveSteps.Name = "txtCurveSteps"
        Me.txtCurveSteps.ShowUpDown = True
        Me.txtCurveSteps.Value = 200
        '
        'GroupPanel6
        '
        resources.ApplyResources(Me.GroupPanel6, "GroupPanel6")
        Me.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel6.Controls.Add(Me.chkPasteMotifsToOriginalLayer)
        Me.GroupPanel6.Name = "GroupPanel6"
        '
        '
        '
        Me.GroupPanel6.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel6.Style.BackColorGradientAngle = 90
        Me.GroupPanel6.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel6.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderBottomWidth = 1
        Me.GroupPanel6.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel6.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderLeftWidth = 1
        Me.GroupPanel6.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderRightWidth = 1
        Me.GroupPanel6.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel6.Style.BorderTopWidth = 1
        Me.GroupPanel6.Style.CornerDiameter = 4
        Me.GroupPanel6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel6.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel6.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel6.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel6.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel6.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'GroupPanel7
        '
        resources.ApplyResources(Me.GroupPanel7, "GroupPanel7")
        Me.GroupPanel7.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel7.Controls.Add(Me.chkShowCurveNodes)
        Me.GroupPanel7.Controls.Add(Me.chkUseOldCurveDrawMethod)
        Me.GroupPanel7.Name = "GroupPanel7"
        '
        '
        '
        Me.GroupPanel7.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel7.Style.BackColorGradientAngle = 90
        Me.GroupPanel7.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel7.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderBottomWidth = 1
        Me.GroupPanel7.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel7.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderLeftWidth = 1
        Me.GroupPanel7.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderRightWidth = 1
        Me.GroupPanel7.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel7.Style.BorderTopWidth = 1
        Me.GroupPanel7.Style.CornerDiameter = 4
        Me.GroupPanel7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel7.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel7.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel7.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel7.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel7.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'chkShowCurveNodes
        '
        resources.ApplyResources(Me.chkShowCurveNodes, "chkShowCurveNodes")
        Me.chkShowCurveNodes.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkShowCurveNodes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkShowCurveNodes.FocusCuesEnabled = False
        Me.chkShowCurveNodes.Name = "chkShowCurveNodes"
        Me.chkShowCurveNodes.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkUseOldCurveDrawMethod
        '
        resources.ApplyResources(Me.chkUseOldCurveDrawMethod, "chkUseOldCurveDrawMethod")
        Me.chkUseOldCurveDrawMethod.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkUseOldCurveDrawMethod.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkUseOldCurveDrawMethod.FocusCuesEnabled = False
        Me.chkUseOldCurveDrawMethod.Name = "chkUseOldCurveDrawMethod"
        Me.chkUseOldCurveDrawMethod.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel8
        '
        resources.ApplyResources(Me.GroupPanel8, "GroupPanel8")
        Me.GroupPanel8.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel8.Controls.Add(Me.LabelX17)
        Me.GroupPanel8.Controls.Add(Me.LabelX18)
        Me.GroupPanel8.Controls.Add(Me.LabelX19)
        Me.GroupPanel8.Controls.Add(Me.LabelX20)
        Me.GroupPanel8.Controls.Add(Me.txtPrYOff)
        Me.GroupPanel8.Controls.Add(Me.txtPrXOff)
        Me.GroupPanel8.Name = "GroupPanel8"
        '
        '
        '
        Me.GroupPanel8.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel8.Style.BackColorGradientAngle = 90
        Me.GroupPanel8.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel8.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderBottomWidth = 1
        Me.GroupPanel8.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel8.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderLeftWidth = 1
        Me.GroupPanel8.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderRightWidth = 1
        Me.GroupPanel8.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel8.Style.BorderTopWidth = 1
        Me.GroupPanel8.Style.CornerDiameter = 4
        Me.GroupPanel8.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel8.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel8.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel8.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel8.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel8.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelX17
        '
        resources.ApplyResources(Me.LabelX17, "LabelX17")
        '
        '
        '
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Name = "LabelX17"
        '
        'LabelX18
        '
        resources.ApplyResources(Me.LabelX18, "LabelX18")
        '
        '
        '
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Name = "LabelX18"
        '
        'LabelX19
        '
        resources.ApplyResources(Me.LabelX19, "LabelX19")
        '
        '
        '
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Name = "LabelX19"
        '
        'LabelX20
        '
        resources.ApplyResources(Me.LabelX20, "LabelX20")
        '
        '
        '
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Name = "LabelX20"
        '
        'txtPrYOff
        '
        resources.ApplyResources(Me.txtPrYOff, "txtPrYOff")
        '
        '
        '
        Me.txtPrYOff.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtPrYOff.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPrYOff.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtPrYOff.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtPrYOff.ButtonCalculator.Image = CType(resources.GetObject("txtPrYOff.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtPrYOff.ButtonCalculator.Text = resources.GetString("txtPrYOff.ButtonCalculator.Text")
        Me.txtPrYOff.ButtonClear.DisplayPosition = CType(resources.GetObject("txtPrYOff.ButtonClear.DisplayPosition"), Integer)
        Me.txtPrYOff.ButtonClear.Image = CType(resources.GetObject("txtPrYOff.ButtonClear.Image"), System.Drawing.Image)
        Me.txtPrYOff.ButtonClear.Text = resources.GetString("txtPrYOff.ButtonClear.Text")
        Me.txtPrYOff.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtPrYOff.ButtonCustom.DisplayPosition"), Integer)
        Me.txtPrYOff.ButtonCustom.Image = CType(resources.GetObject("txtPrYOff.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtPrYOff.ButtonCustom.Text = resources.GetString("txtPrYOff.ButtonCustom.Text")
        Me.txtPrYOff.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtPrYOff.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtPrYOff.ButtonCustom2.Image = CType(resources.GetObject("txtPrYOff.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtPrYOff.ButtonCustom2.Text = resources.GetString("txtPrYOff.ButtonCustom2.Text")
        Me.txtPrYOff.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtPrYOff.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtPrYOff.ButtonDropDown.Image = CType(resources.GetObject("txtPrYOff.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtPrYOff.ButtonDropDown.Text = resources.GetString("txtPrYOff.ButtonDropDown.Text")
        Me.txtPrYOff.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtPrYOff.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtPrYOff.ButtonFreeText.Image = CType(resources.GetObject("txtPrYOff.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtPrYOff.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtPrYOff.ButtonFreeText.Text = resources.GetString("txtPrYOff.ButtonFreeText.Text")
        Me.txtPrYOff.MaxValue = 200
        Me.txtPrYOff.MinValue = 0
        Me.txtPrYOff.Name = "txtPrYOff"
        Me.txtPrYOff.ShowUpDown = True
        '
        'txtPrXOff
        '
        resources.ApplyResources(Me.txtPrXOff, "txtPrXOff")
        '
        '
        '
        Me.txtPrXOff.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtPrXOff.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPrXOff.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtPrXOff.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtPrXOff.ButtonCalculator.Image = CType(resources.GetObject("txtPrXOff.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtPrXOff.ButtonCalculator.Text = resources.GetString("txtPrXOff.ButtonCalculator.Text")
        Me.txtPrXOff.ButtonClear.DisplayPosition = CType(resources.GetObject("txtPrXOff.ButtonClear.DisplayPosition"), Integer)
        Me.txtPrXOff.ButtonClear.Image = CType(resources.GetObject("txtPrXOff.ButtonClear.Image"), System.Drawing.Image)
        Me.txtPrXOff.ButtonClear.Text = resources.GetString("txtPrXOff.ButtonClear.Text")
        Me.txtPrXOff.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtPrXOff.ButtonCustom.DisplayPosition"), Integer)
        Me.txtPrXOff.ButtonCustom.Image = CType(resources.GetObject("txtPrXOff.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtPrXOff.ButtonCustom.Text = resources.GetString("txtPrXOff.ButtonCustom.Text")
        Me.txtPrXOff.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtPrXOff.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtPrXOff.ButtonCustom2.Image = CType(resources.GetObject("txtPrXOff.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtPrXOff.ButtonCustom2.Text = resources.GetString("txtPrXOff.ButtonCustom2.Text")
        Me.txtPrXOff.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtPrXOff.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtPrXOff.ButtonDropDown.Image = CType(resources.GetObject("txtPrXOff.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtPrXOff.ButtonDropDown.Text = resources.GetString("txtPrXOff.ButtonDropDown.Text")
        Me.txtPrXOff.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtPrXOff.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtPrXOff.ButtonFreeText.Image = CType(resources.GetObject("txtPrXOff.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtPrXOff.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtPrXOff.ButtonFreeText.Text = resources.GetString("txtPrXOff.ButtonFreeText.Text")
        Me.txtPrXOff.MaxValue = 200
        Me.txtPrXOff.MinValue = 0
        Me.txtPrXOff.Name = "txtPrXOff"
        Me.txtPrXOff.ShowUpDown = True
        '
        'GroupPanel9
        '
        resources.ApplyResources(Me.GroupPanel9, "GroupPanel9")
        Me.GroupPanel9.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel9.Controls.Add(Me.rbLeafWhite)
        Me.GroupPanel9.Controls.Add(Me.rbLeafBlack)
        Me.GroupPanel9.Name = "GroupPanel9"
        '
        '
        '
        Me.GroupPanel9.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel9.Style.BackColorGradientAngle = 90
        Me.GroupPanel9.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel9.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderBottomWidth = 1
        Me.GroupPanel9.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel9.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderLeftWidth = 1
        Me.GroupPanel9.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderRightWidth = 1
        Me.GroupPanel9.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel9.Style.BorderTopWidth = 1
        Me.GroupPanel9.Style.CornerDiameter = 4
        Me.GroupPanel9.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel9.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel9.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel9.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel9.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel9.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'rbLeafWhite
        '
        resources.ApplyResources(Me.rbLeafWhite, "rbLeafWhite")
        Me.rbLeafWhite.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbLeafWhite.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbLeafWhite.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbLeafWhite.FocusCuesEnabled = False
        Me.rbLeafWhite.Name = "rbLeafWhite"
        Me.rbLeafWhite.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbLeafBlack
        '
        resources.ApplyResources(Me.rbLeafBlack, "rbLeafBlack")
        Me.rbLeafBlack.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbLeafBlack.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbLeafBlack.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbLeafBlack.Checked = True
        Me.rbLeafBlack.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbLeafBlack.CheckValue = "Y"
        Me.rbLeafBlack.FocusCuesEnabled = False
        Me.rbLeafBlack.Name = "rbLeafBlack"
        Me.rbLeafBlack.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel10
        '
        resources.ApplyResources(Me.GroupPanel10, "GroupPanel10")
        Me.GroupPanel10.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel10.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel10.Controls.Add(Me.rbPrintAtBottom)
        Me.GroupPanel10.Controls.Add(Me.rbPrintAtTop)
        Me.GroupPanel10.Controls.Add(Me.chkPrintOverlaps)
        Me.GroupPanel10.Controls.Add(Me.chkPrintThreadSize)
        Me.GroupPanel10.Controls.Add(Me.chkPrintGridSize)
        Me.GroupPanel10.Name = "GroupPanel10"
        '
        '
        '
        Me.GroupPanel10.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel10.Style.BackColorGradientAngle = 90
        Me.GroupPanel10.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel10.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel10.Style.BorderBottomWidth = 1
        Me.GroupPanel10.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel10.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel10.Style.BorderLeftWidth = 1
        Me.GroupPanel10.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel10.Style.BorderRightWidth = 1
        Me.GroupPanel10.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel10.Style.BorderTopWidth = 1
        Me.GroupPanel10.Style.CornerDiameter = 4
        Me.GroupPanel10.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel10.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel10.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel10.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel10.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel10.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'rbPrintAtBottom
        '
        resources.ApplyResources(Me.rbPrintAtBottom, "rbPrintAtBottom")
        Me.rbPrintAtBottom.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbPrintAtBottom.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbPrintAtBottom.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbPrintAtBottom.FocusCuesEnabled = False
        Me.rbPrintAtBottom.Name = "rbPrintAtBottom"
        Me.rbPrintAtBottom.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbPrintAtTop
        '
        resources.ApplyResources(Me.rbPrintAtTop, "rbPrintAtTop")
        Me.rbPrintAtTop.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbPrintAtTop.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbPrintAtTop.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbPrintAtTop.Checked = True
        Me.rbPrintAtTop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbPrintAtTop.CheckValue = "Y"
        Me.rbPrintAtTop.FocusCuesEnabled = False
        Me.rbPrintAtTop.Name = "rbPrintAtTop"
        Me.rbPrintAtTop.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkPrintOverlaps
        '
        resources.ApplyResources(Me.chkPrintOverlaps, "chkPrintOverlaps")
        Me.chkPrintOverlaps.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkPrintOverlaps.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkPrintOverlaps.FocusCuesEnabled = False
        Me.chkPrintOverlaps.Name = "chkPrintOverlaps"
        Me.chkPrintOverlaps.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkPrintThreadSize
        '
        resources.ApplyResources(Me.chkPrintThreadSize, "chkPrintThreadSize")
        Me.chkPrintThreadSize.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkPrintThreadSize.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkPrintThreadSize.FocusCuesEnabled = False
        Me.chkPrintThreadSize.Name = "chkPrintThreadSize"
        Me.chkPrintThreadSize.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkPrintGridSize
        '
        resources.ApplyResources(Me.chkPrintGridSize, "chkPrintGridSize")
        Me.chkPrintGridSize.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkPrintGridSize.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkPrintGridSize.FocusCuesEnabled = False
        Me.chkPrintGridSize.Name = "chkPrintGridSize"
        Me.chkPrintGridSize.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel11
        '
        resources.ApplyResources(Me.GroupPanel11, "GroupPanel11")
        Me.GroupPanel11.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel11.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel11.Controls.Add(Me.chkAutoUpdate)
        Me.GroupPanel11.Name = "GroupPanel11"
        '
        '
        '
        Me.GroupPanel11.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel11.Style.BackColorGradientAngle = 90
        Me.GroupPanel11.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel11.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel11.Style.BorderBottomWidth = 1
        Me.GroupPanel11.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel11.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel11.Style.BorderLeftWidth = 1
        Me.GroupPanel11.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel11.Style.BorderRightWidth = 1
        Me.GroupPanel11.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel11.Style.BorderTopWidth = 1
        Me.GroupPanel11.Style.CornerDiameter = 4
        Me.GroupPanel11.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel11.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel11.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel11.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel11.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel11.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'chkAutoUpdate
        '
        resources.ApplyResources(Me.chkAutoUpdate, "chkAutoUpdate")
        Me.chkAutoUpdate.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkAutoUpdate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAutoUpdate.FocusCuesEnabled = False
        Me.chkAutoUpdate.Name = "chkAutoUpdate"
        Me.chkAutoUpdate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel12
        '
        resources.ApplyResources(Me.GroupPanel12, "GroupPanel12")
        Me.GroupPanel12.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel12.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel12.Controls.Add(Me.LabelX21)
        Me.GroupPanel12.Controls.Add(Me.txtPrintDotSize)
        Me.GroupPanel12.Name = "GroupPanel12"
        '
        '
        '
        Me.GroupPanel12.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel12.Style.BackColorGradientAngle = 90
        Me.GroupPanel12.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel12.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel12.Style.BorderBottomWidth = 1
        Me.GroupPanel12.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel12.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel12.Style.BorderLeftWidth = 1
        Me.GroupPanel12.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel12.Style.BorderRightWidth = 1
        Me.GroupPanel12.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel12.Style.BorderTopWidth = 1
        Me.GroupPanel12.Style.CornerDiameter = 4
        Me.GroupPanel12.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel12.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel12.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel12.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel12.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel12.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelX21
        '
        resources.ApplyResources(Me.LabelX21, "LabelX21")
        '
        '
        '
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.WordWrap = True
        '
        'txtPrintDotSize
        '
        resources.ApplyResources(Me.txtPrintDotSize, "txtPrintDotSize")
        '
        '
        '
        Me.txtPrintDotSize.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtPrintDotSize.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPrintDotSize.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtPrintDotSize.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtPrintDotSize.ButtonCalculator.Image = CType(resources.GetObject("txtPrintDotSize.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtPrintDotSize.ButtonCalculator.Text = resources.GetString("txtPrintDotSize.ButtonCalculator.Text")
        Me.txtPrintDotSize.ButtonClear.DisplayPosition = CType(resources.GetObject("txtPrintDotSize.ButtonClear.DisplayPosition"), Integer)
        Me.txtPrintDotSize.ButtonClear.Image = CType(resources.GetObject("txtPrintDotSize.ButtonClear.Image"), System.Drawing.Image)
        Me.txtPrintDotSize.ButtonClear.Text = resources.GetString("txtPrintDotSize.ButtonClear.Text")
        Me.txtPrintDotSize.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtPrintDotSize.ButtonCustom.DisplayPosition"), Integer)
        Me.txtPrintDotSize.ButtonCustom.Image = CType(resources.GetObject("txtPrintDotSize.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtPrintDotSize.ButtonCustom.Text = resources.GetString("txtPrintDotSize.ButtonCustom.Text")
        Me.txtPrintDotSize.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtPrintDotSize.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtPrintDotSize.ButtonCustom2.Image = CType(resources.GetObject("txtPrintDotSize.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtPrintDotSize.ButtonCustom2.Text = resources.GetString("txtPrintDotSize.ButtonCustom2.Text")
        Me.txtPrintDotSize.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtPrintDotSize.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtPrintDotSize.ButtonDropDown.Image = CType(resources.GetObject("txtPrintDotSize.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtPrintDotSize.ButtonDropDown.Text = resources.GetString("txtPrintDotSize.ButtonDropDown.Text")
        Me.txtPrintDotSize.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtPrintDotSize.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtPrintDotSize.ButtonFreeText.Image = CType(resources.GetObject("txtPrintDotSize.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtPrintDotSize.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtPrintDotSize.ButtonFreeText.Text = resources.GetString("txtPrintDotSize.ButtonFreeText.Text")
        Me.txtPrintDotSize.MaxValue = 10
        Me.txtPrintDotSize.MinValue = 1
        Me.txtPrintDotSize.Name = "txtPrintDotSize"
        Me.txtPrintDotSize.ShowUpDown = True
        Me.txtPrintDotSize.Value = 1
        '
        'GroupPanel13
        '
        resources.ApplyResources(Me.GroupPanel13, "GroupPanel13")
        Me.GroupPanel13.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel13.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel13.Controls.Add(Me.LabelX24)
        Me.GroupPanel13.Controls.Add(Me.LabelX25)
        Me.GroupPanel13.Controls.Add(Me.txtTwistWidth)
        Me.GroupPanel13.Controls.Add(Me.LabelX1)
        Me.GroupPanel13.Controls.Add(Me.LabelX23)
        Me.GroupPanel13.Controls.Add(Me.txtTwistSpacing)
        Me.GroupPanel13.Controls.Add(Me.lblTwistLength)
        Me.GroupPanel13.Controls.Add(Me.LabelX22)
        Me.GroupPanel13.Controls.Add(Me.txtTwistLength)
        Me.GroupPanel13.Name = "GroupPanel13"
        '
        '
        '
        Me.GroupPanel13.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel13.Style.BackColorGradientAngle = 90
        Me.GroupPanel13.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel13.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel13.Style.BorderBottomWidth = 1
        Me.GroupPanel13.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel13.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel13.Style.BorderLeftWidth = 1
        Me.GroupPanel13.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel13.Style.BorderRightWidth = 1
        Me.GroupPanel13.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel13.Style.BorderTopWidth = 1
        Me.GroupPanel13.Style.CornerDiameter = 4
        Me.GroupPanel13.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel13.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel13.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel13.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel13.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel13.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelX24
        '
        resources.ApplyResources(Me.LabelX24, "LabelX24")
        '
        '
        '
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Name = "LabelX24"
        '
        'LabelX25
        '
        resources.ApplyResources(Me.LabelX25, "LabelX25")
        '
        '
        '
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Name = "LabelX25"
        '
        'txtTwistWidth
        '
        resources.ApplyResources(Me.txtTwistWidth, "txtTwistWidth")
        '
        '
        '
        Me.txtTwistWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtTwistWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTwistWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtTwistWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtTwistWidth.ButtonCalculator.Image = CType(resources.GetObject("txtTwistWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtTwistWidth.ButtonCalculator.Text = resources.GetString("txtTwistWidth.ButtonCalculator.Text")
        Me.txtTwistWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("txtTwistWidth.ButtonClear.DisplayPosition"), Integer)
        Me.txtTwistWidth.ButtonClear.Image = CType(resources.GetObject("txtTwistWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.txtTwistWidth.ButtonClear.Text = resources.GetString("txtTwistWidth.ButtonClear.Text")
        Me.txtTwistWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtTwistWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.txtTwistWidth.ButtonCustom.Image = CType(resources.GetObject("txtTwistWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtTwistWidth.ButtonCustom.Text = resources.GetString("txtTwistWidth.ButtonCustom.Text")
        Me.txtTwistWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtTwistWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtTwistWidth.ButtonCustom2.Image = CType(resources.GetObject("txtTwistWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtTwistWidth.ButtonCustom2.Text = resources.GetString("txtTwistWidth.ButtonCustom2.Text")
        Me.txtTwistWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtTwistWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtTwistWidth.ButtonDropDown.Image = CType(resources.GetObject("txtTwistWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtTwistWidth.ButtonDropDown.Text = resources.GetString("txtTwistWidth.ButtonDropDown.Text")
        Me.txtTwistWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtTwistWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtTwistWidth.ButtonFreeText.Image = CType(resources.GetObject("txtTwistWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtTwistWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtTwistWidth.ButtonFreeText.Text = resources.GetString("txtTwistWidth.ButtonFreeText.Text")
        Me.txtTwistWidth.MaxValue = 10
        Me.txtTwistWidth.MinValue = 1
        Me.txtTwistWidth.Name = "txtTwistWidth"
        Me.txtTwistWidth.ShowUpDown = True
        Me.txtTwistWidth.Value = 1
        '
        'LabelX1
        '
        resources.ApplyResources(Me.LabelX1, "LabelX1")
        '
        '
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.WordWrap = True
        '
        'LabelX23
        '
        resources.ApplyResources(Me.LabelX23, "LabelX23")
        '
        '
        '
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Name = "LabelX23"
        '
        'txtTwistSpacing
        '
        resources.ApplyResources(Me.txtTwistSpacing, "txtTwistSpacing")
        '
        '
        '
        Me.txtTwistSpacing.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtTwistSpacing.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTwistSpacing.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtTwistSpacing.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtTwistSpacing.ButtonCalculator.Image = CType(resources.GetObject("txtTwistSpacing.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtTwistSpacing.ButtonCalculator.Text = resources.GetString("txtTwistSpacing.ButtonCalculator.Text")
        Me.txtTwistSpacing.ButtonClear.DisplayPosition = CType(resources.GetObject("txtTwistSpacing.ButtonClear.DisplayPosition"), Integer)
        Me.txtTwistSpacing.ButtonClear.Image = CType(resources.GetObject("txtTwistSpacing.ButtonClear.Image"), System.Drawing.Image)
        Me.txtTwistSpacing.ButtonClear.Text = resources.GetString("txtTwistSpacing.ButtonClear.Text")
        Me.txtTwistSpacing.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtTwistSpacing.ButtonCustom.DisplayPosition"), Integer)
        Me.txtTwistSpacing.ButtonCustom.Image = CType(resources.GetObject("txtTwistSpacing.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtTwistSpacing.ButtonCustom.Text = resources.GetString("txtTwistSpacing.ButtonCustom.Text")
        Me.txtTwistSpacing.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtTwistSpacing.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtTwistSpacing.ButtonCustom2.Image = CType(resources.GetObject("txtTwistSpacing.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtTwistSpacing.ButtonCustom2.Text = resources.GetString("txtTwistSpacing.ButtonCustom2.Text")
        Me.txtTwistSpacing.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtTwistSpacing.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtTwistSpacing.ButtonDropDown.Image = CType(resources.GetObject("txtTwistSpacing.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtTwistSpacing.ButtonDropDown.Text = resources.GetString("txtTwistSpacing.ButtonDropDown.Text")
        Me.txtTwistSpacing.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtTwistSpacing.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtTwistSpacing.ButtonFreeText.Image = CType(resources.GetObject("txtTwistSpacing.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtTwistSpacing.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtTwistSpacing.ButtonFreeText.Text = resources.GetString("txtTwistSpacing.ButtonFreeText.Text")
        Me.txtTwistSpacing.MaxValue = 300
        Me.txtTwistSpacing.MinValue = 5
        Me.txtTwistSpacing.Name = "txtTwistSpacing"
        Me.txtTwistSpacing.ShowUpDown = True
        Me.txtTwistSpacing.Value = 100
        '
        'lblTwistLength
        '
        resources.ApplyResources(Me.lblTwistLength, "lblTwistLength")
        '
        '
        '
        Me.lblTwistLength.BackColor = System.Drawing.Color.Transparent
        Me.lblTwistLength.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTwistLength.Name = "lblTwistLength"
        Me.lblTwistLength.WordWrap = True
        '
        'LabelX22
        '
        resources.ApplyResources(Me.LabelX22, "LabelX22")
        '
        '
        '
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.Name = "LabelX22"
        '
        'txtTwistLength
        '
        resources.ApplyResources(Me.txtTwistLength, "txtTwistLength")
        '
        '
        '
        Me.txtTwistLength.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtTwistLength.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTwistLength.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtTwistLength.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtTwistLength.ButtonCalculator.Image = CType(resources.GetObject("txtTwistLength.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtTwistLength.ButtonCalculator.Text = resources.GetString("txtTwistLength.ButtonCalculator.Text")
        Me.txtTwistLength.ButtonClear.DisplayPosition = CType(resources.GetObject("txtTwistLength.ButtonClear.DisplayPosition"), Integer)
        Me.txtTwistLength.ButtonClear.Image = CType(resources.GetObject("txtTwistLength.ButtonClear.Image"), System.Drawing.Image)
        Me.txtTwistLength.ButtonClear.Text = resources.GetString("txtTwistLength.ButtonClear.Text")
        Me.txtTwistLength.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtTwistLength.ButtonCustom.DisplayPosition"), Integer)
        Me.txtTwistLength.ButtonCustom.Image = CType(resources.GetObject("txtTwistLength.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtTwistLength.ButtonCustom.Text = resources.GetString("txtTwistLength.ButtonCustom.Text")
        Me.txtTwistLength.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtTwistLength.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtTwistLength.ButtonCustom2.Image = CType(resources.GetObject("txtTwistLength.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtTwistLength.ButtonCustom2.Text = resources.GetString("txtTwistLength.ButtonCustom2.Text")
        Me.txtTwistLength.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtTwistLength.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtTwistLength.ButtonDropDown.Image = CType(resources.GetObject("txtTwistLength.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtTwistLength.ButtonDropDown.Text = resources.GetString("txtTwistLength.ButtonDropDown.Text")
        Me.txtTwistLength.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtTwistLength.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtTwistLength.ButtonFreeText.Image = CType(resources.GetObject("txtTwistLength.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtTwistLength.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtTwistLength.ButtonFreeText.Text = resources.GetString("txtTwistLength.ButtonFreeText.Text")
        Me.txtTwistLength.MaxValue = 300
        Me.txtTwistLength.MinValue = 5
        Me.txtTwistLength.Name = "txtTwistLength"
        Me.txtTwistLength.ShowUpDown = True
        Me.txtTwistLength.Value = 100
        '
        'GroupPanel14
        '
        resources.ApplyResources(Me.GroupPanel14, "GroupPanel14")
        Me.GroupPanel14.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel14.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel14.Controls.Add(Me.txtDefDir)
        Me.GroupPanel14.Controls.Add(Me.cmdBrowse)
        Me.GroupPanel14.Name = "GroupPanel14"
        '
        '
        '
        Me.GroupPanel14.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel14.Style.BackColorGradientAngle = 90
        Me.GroupPanel14.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel14.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel14.Style.BorderBottomWidth = 1
        Me.GroupPanel14.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel14.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel14.Style.BorderLeftWidth = 1
        Me.GroupPanel14.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel14.Style.BorderRightWidth = 1
        Me.GroupPanel14.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel14.Style.BorderTopWidth = 1
        Me.GroupPanel14.Style.CornerDiameter = 4
        Me.GroupPanel14.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel14.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel14.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel14.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel14.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel14.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'txtDefDir
        '
        resources.ApplyResources(Me.txtDefDir, "txtDefDir")
        '
        '
        '
        Me.txtDefDir.Border.Class = "TextBoxBorder"
        Me.txtDefDir.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDefDir.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtDefDir.ButtonCustom.DisplayPosition"), Integer)
        Me.txtDefDir.ButtonCustom.Image = CType(resources.GetObject("txtDefDir.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDefDir.ButtonCustom.Text = resources.GetString("txtDefDir.ButtonCustom.Text")
        Me.txtDefDir.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtDefDir.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtDefDir.ButtonCustom2.Image = CType(resources.GetObject("txtDefDir.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtDefDir.ButtonCustom2.Text = resources.GetString("txtDefDir.ButtonCustom2.Text")
        Me.txtDefDir.Name = "txtDefDir"
        '
        'cmdBrowse
        '
        resources.ApplyResources(Me.cmdBrowse, "cmdBrowse")
        Me.cmdBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdBrowse.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdBrowse.ImageTextSpacing = 5
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel15
        '
        resources.ApplyResources(Me.GroupPanel15, "GroupPanel15")
        Me.GroupPanel15.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel15.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel15.Controls.Add(Me.sliderArtistSpacing)
        Me.GroupPanel15.Name = "GroupPanel15"
        '
        '
        '
        Me.GroupPanel15.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel15.Style.BackColorGradientAngle = 90
        Me.GroupPanel15.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel15.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel15.Style.BorderBottomWidth = 1
        Me.GroupPanel15.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel15.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel15.Style.BorderLeftWidth = 1
        Me.GroupPanel15.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel15.Style.BorderRightWidth = 1
        Me.GroupPanel15.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel15.Style.BorderTopWidth = 1
        Me.GroupPanel15.Style.CornerDiameter = 4
        Me.GroupPanel15.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel15.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel15.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel15.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel15.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel15.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'sliderArtistSpacing
        '
        resources.ApplyResources(Me.sliderArtistSpacing, "sliderArtistSpacing")
        Me.sliderArtistSpacing.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.sliderArtistSpacing.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.sliderArtistSpacing.LabelPosition = DevComponents.DotNetBar.eSliderLabelPosition.Bottom
        Me.sliderArtistSpacing.Maximum = 40
        Me.sliderArtistSpacing.Name = "sliderArtistSpacing"
        Me.sliderArtistSpacing.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.sliderArtistSpacing.Value = 20
        '
        'GroupPanel16
        '
        resources.ApplyResources(Me.GroupPanel16, "GroupPanel16")
        Me.GroupPanel16.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel16.Controls.Add(Me.cmboPageSize)
        Me.GroupPanel16.Name = "GroupPanel16"
        '
        '
        '
        Me.GroupPanel16.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel16.Style.BackColorGradientAngle = 90
        Me.GroupPanel16.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel16.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel16.Style.BorderBottomWidth = 1
        Me.GroupPanel16.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel16.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel16.Style.BorderLeftWidth = 1
        Me.GroupPanel16.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel16.Style.BorderRightWidth = 1
        Me.GroupPanel16.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel16.Style.BorderTopWidth = 1
        Me.GroupPanel16.Style.CornerDiameter = 4
        Me.GroupPanel16.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel16.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel16.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel16.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel16.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel16.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'cmboPageSize
        '
        resources.ApplyResources(Me.cmboPageSize, "cmboPageSize")
        Me.cmboPageSize.DisplayMember = "Text"
        Me.cmboPageSize.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmboPageSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboPageSize.FormattingEnabled = True
        Me.cmboPageSize.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4, Me.ComboItem5, Me.ComboItem6, Me.ComboItem7})
        Me.cmboPageSize.Name = "cmboPageSize"
        Me.cmboPageSize.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'ComboItem1
        '
        resources.ApplyResources(Me.ComboItem1, "ComboItem1")
        Me.ComboItem1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ComboItem2
        '
        resources.ApplyResources(Me.ComboItem2, "ComboItem2")
        Me.ComboItem2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ComboItem3
        '
        resources.ApplyResources(Me.ComboItem3, "ComboItem3")
        Me.ComboItem3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ComboItem4
        '
        resources.ApplyResources(Me.ComboItem4, "ComboItem4")
        Me.ComboItem4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ComboItem5
        '
        resources.ApplyResources(Me.ComboItem5, "ComboItem5")
        Me.ComboItem5.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ComboItem6
        '
        resources.ApplyResources(Me.ComboItem6, "ComboItem6")
        Me.ComboItem6.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ComboItem7
        '
        resources.ApplyResources(Me.ComboItem7, "ComboItem7")
        Me.ComboItem7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'frmPrefs
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupPanel16)
        Me.Controls.Add(Me.GroupPanel15)
        Me.Controls.Add(Me.GroupPanel14)
        Me.Controls.Add(Me.GroupPanel13)
        Me.Controls.Add(Me.GroupPanel12)
        Me.Controls.Add(Me.GroupPanel11)
        Me.Controls.Add(Me.GroupPanel10)
        Me.Controls.Add(Me.GroupPanel9)
        Me.Controls.Add(Me.GroupPanel8)
        Me.Controls.Add(Me.GroupPanel7)
        Me.Controls.Add(Me.GroupPanel6)
        Me.Controls.Add(Me.GroupPanel5)
        Me.Controls.Add(Me.GroupPanel4)
        Me.Controls.Add(Me.GroupPanel3)
        Me.Controls.Add(Me.GroupPanel2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.cmdSaveAsDefault)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmPrefs"
        CType(Me.txtDupXOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        CType(Me.txtDupYOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel2.ResumeLayout(False)
        CType(Me.txtPolarDupAngle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPolarDupRadial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel3.ResumeLayout(False)
        CType(Me.txtAutoSaveMins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel4.ResumeLayout(False)
        CType(Me.txtStarDepth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStarPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel5.ResumeLayout(False)
        CType(Me.txtCurveSteps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel7.ResumeLayout(False)
        Me.GroupPanel8.ResumeLayout(False)
        CType(Me.txtPrYOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrXOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel9.ResumeLayout(False)
        Me.GroupPanel10.ResumeLayout(False)
        Me.GroupPanel11.ResumeLayout(False)
        Me.GroupPanel12.ResumeLayout(False)
        CType(Me.txtPrintDotSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel13.ResumeLayout(False)
        CType(Me.txtTwistWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTwistSpacing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTwistLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel14.ResumeLayout(False)
        Me.GroupPanel15.ResumeLayout(False)
        Me.GroupPanel16.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtDupXOff As DevComponents.Editors.IntegerInput
    Friend WithEvents chkPasteMotifsToOriginalLayer As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmdSaveAsDefault As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDupYOff As DevComponents.Editors.IntegerInput
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPolarDupRadial As DevComponents.Editors.IntegerInput
    Friend WithEvents txtPolarDupAngle As DevComponents.Editors.DoubleInput
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAutoSaveMins As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtStarDepth As DevComponents.Editors.IntegerInput
    Friend WithEvents txtStarPoints As DevComponents.Editors.IntegerInput
    Friend WithEvents txtCurveSteps As DevComponents.Editors.IntegerInput
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel6 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel7 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents chkUseOldCurveDrawMethod As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtPrYOff As DevComponents.Editors.IntegerInput
    Friend WithEvents txtPrXOff As DevComponents.Editors.IntegerInput
    Friend WithEvents GroupPanel8 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents rbLeafBlack As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel9 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents rbLeafWhite As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel10 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents chkPrintGridSize As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkPrintThreadSize As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkPrintOverlaps As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbPrintAtBottom As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbPrintAtTop As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkAutoUpdate As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel11 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel12 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPrintDotSize As DevComponents.Editors.IntegerInput
    Friend WithEvents GroupPanel13 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel14 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txtTwistLength As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTwistWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTwistSpacing As DevComponents.Editors.IntegerInput
    Friend WithEvents lblTwistLength As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDefDir As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmdBrowse As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel15 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents sliderArtistSpacing As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents chkShowCurveNodes As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel16 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents cmboPageSize As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
End Class
