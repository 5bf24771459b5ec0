<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportToPDF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportToPDF))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.rbChooseByGrid = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbChooseByThread = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.rbLandscape = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbPortrait = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupOptions = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.chkDrawCornerLocationMarkers = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkShowPagePosition = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.cmboPageSize = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.rbUseExactSize = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rbUsePageSize = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.cmboFixedSize = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.ComboItem19 = New DevComponents.Editors.ComboItem()
        Me.ComboItem20 = New DevComponents.Editors.ComboItem()
        Me.ComboItem21 = New DevComponents.Editors.ComboItem()
        Me.ComboItem22 = New DevComponents.Editors.ComboItem()
        Me.ComboItem23 = New DevComponents.Editors.ComboItem()
        Me.ComboItem24 = New DevComponents.Editors.ComboItem()
        Me.ComboItem25 = New DevComponents.Editors.ComboItem()
        Me.chkFixed = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkAutoScaled = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupOptions.SuspendLayout()
        Me.GroupPanel4.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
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
        'GroupPanel1
        '
        resources.ApplyResources(Me.GroupPanel1, "GroupPanel1")
        '
        '
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.rbChooseByGrid)
        Me.GroupPanel1.Controls.Add(Me.rbChooseByThread)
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
        'rbChooseByGrid
        '
        resources.ApplyResources(Me.rbChooseByGrid, "rbChooseByGrid")
        Me.rbChooseByGrid.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbChooseByGrid.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbChooseByGrid.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbChooseByGrid.FocusCuesEnabled = False
        Me.rbChooseByGrid.Name = "rbChooseByGrid"
        Me.rbChooseByGrid.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbChooseByThread
        '
        resources.ApplyResources(Me.rbChooseByThread, "rbChooseByThread")
        Me.rbChooseByThread.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbChooseByThread.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbChooseByThread.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbChooseByThread.Checked = True
        Me.rbChooseByThread.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbChooseByThread.CheckValue = "Y"
        Me.rbChooseByThread.FocusCuesEnabled = False
        Me.rbChooseByThread.Name = "rbChooseByThread"
        Me.rbChooseByThread.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel2
        '
        resources.ApplyResources(Me.GroupPanel2, "GroupPanel2")
        '
        '
        '
        Me.GroupPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.rbLandscape)
        Me.GroupPanel2.Controls.Add(Me.rbPortrait)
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
        'rbLandscape
        '
        resources.ApplyResources(Me.rbLandscape, "rbLandscape")
        Me.rbLandscape.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbLandscape.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbLandscape.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbLandscape.FocusCuesEnabled = False
        Me.rbLandscape.Name = "rbLandscape"
        Me.rbLandscape.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbPortrait
        '
        resources.ApplyResources(Me.rbPortrait, "rbPortrait")
        Me.rbPortrait.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbPortrait.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbPortrait.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbPortrait.Checked = True
        Me.rbPortrait.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbPortrait.CheckValue = "Y"
        Me.rbPortrait.FocusCuesEnabled = False
        Me.rbPortrait.Name = "rbPortrait"
        Me.rbPortrait.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupOptions
        '
        resources.ApplyResources(Me.GroupOptions, "GroupOptions")
        '
        '
        '
        Me.GroupOptions.BackColor = System.Drawing.Color.Transparent
        Me.GroupOptions.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupOptions.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupOptions.Controls.Add(Me.chkDrawCornerLocationMarkers)
        Me.GroupOptions.Controls.Add(Me.chkShowPagePosition)
        Me.GroupOptions.Name = "GroupOptions"
        '
        '
        '
        Me.GroupOptions.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupOptions.Style.BackColorGradientAngle = 90
        Me.GroupOptions.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupOptions.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupOptions.Style.BorderBottomWidth = 1
        Me.GroupOptions.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupOptions.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupOptions.Style.BorderLeftWidth = 1
        Me.GroupOptions.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupOptions.Style.BorderRightWidth = 1
        Me.GroupOptions.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupOptions.Style.BorderTopWidth = 1
        Me.GroupOptions.Style.CornerDiameter = 4
        Me.GroupOptions.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupOptions.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupOptions.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupOptions.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupOptions.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupOptions.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'chkDrawCornerLocationMarkers
        '
        resources.ApplyResources(Me.chkDrawCornerLocationMarkers, "chkDrawCornerLocationMarkers")
        Me.chkDrawCornerLocationMarkers.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkDrawCornerLocationMarkers.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkDrawCornerLocationMarkers.FocusCuesEnabled = False
        Me.chkDrawCornerLocationMarkers.Name = "chkDrawCornerLocationMarkers"
        Me.chkDrawCornerLocationMarkers.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkShowPagePosition
        '
        resources.ApplyResources(Me.chkShowPagePosition, "chkShowPagePosition")
        Me.chkShowPagePosition.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkShowPagePosition.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkShowPagePosition.FocusCuesEnabled = False
        Me.chkShowPagePosition.Name = "chkShowPagePosition"
        Me.chkShowPagePosition.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel4
        '
        resources.ApplyResources(Me.GroupPanel4, "GroupPanel4")
        '
        '
        '
        Me.GroupPanel4.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.cmboPageSize)
        Me.GroupPanel4.Controls.Add(Me.rbUseExactSize)
        Me.GroupPanel4.Controls.Add(Me.rbUsePageSize)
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
        'rbUseExactSize
        '
        resources.ApplyResources(Me.rbUseExactSize, "rbUseExactSize")
        Me.rbUseExactSize.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbUseExactSize.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbUseExactSize.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbUseExactSize.FocusCuesEnabled = False
        Me.rbUseExactSize.Name = "rbUseExactSize"
        Me.rbUseExactSize.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'rbUsePageSize
        '
        resources.ApplyResources(Me.rbUsePageSize, "rbUsePageSize")
        Me.rbUsePageSize.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.rbUsePageSize.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbUsePageSize.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rbUsePageSize.Checked = True
        Me.rbUsePageSize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbUsePageSize.CheckValue = "Y"
        Me.rbUsePageSize.FocusCuesEnabled = False
        Me.rbUsePageSize.Name = "rbUsePageSize"
        Me.rbUsePageSize.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupPanel3
        '
        resources.ApplyResources(Me.GroupPanel3, "GroupPanel3")
        '
        '
        '
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.cmboFixedSize)
        Me.GroupPanel3.Controls.Add(Me.chkFixed)
        Me.GroupPanel3.Controls.Add(Me.chkAutoScaled)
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
        'cmboFixedSize
        '
        resources.ApplyResources(Me.cmboFixedSize, "cmboFixedSize")
        Me.cmboFixedSize.DisplayMember = "Text"
        Me.cmboFixedSize.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmboFixedSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboFixedSize.FormattingEnabled = True
        Me.cmboFixedSize.Items.AddRange(New Object() {Me.ComboItem8, Me.ComboItem9, Me.ComboItem10, Me.ComboItem11, Me.ComboItem12, Me.ComboItem13, Me.ComboItem14, Me.ComboItem15, Me.ComboItem16, Me.ComboItem17, Me.ComboItem18, Me.ComboItem19, Me.ComboItem20, Me.ComboItem21, Me.ComboItem22, Me.ComboItem23, Me.ComboItem24, Me.ComboItem25})
        Me.cmboFixedSize.Name = "cmboFixedSize"
        Me.cmboFixedSize.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'ComboItem8
        '
        resources.ApplyResources(Me.ComboItem8, "ComboItem8")
        '
        'ComboItem9
        '
        resources.ApplyResources(Me.ComboItem9, "ComboItem9")
        '
        'ComboItem10
        '
        resources.ApplyResources(Me.ComboItem10, "ComboItem10")
        '
        'ComboItem11
        '
        resources.ApplyResources(Me.ComboItem11, "ComboItem11")
        '
        'ComboItem12
        '
        resources.ApplyResources(Me.ComboItem12, "ComboItem12")
        '
        'ComboItem13
        '
        resources.ApplyResources(Me.ComboItem13, "ComboItem13")
        '
        'ComboItem14
        '
        resources.ApplyResources(Me.ComboItem14, "ComboItem14")
        '
        'ComboItem15
        '
        resources.ApplyResources(Me.ComboItem15, "ComboItem15")
        '
        'ComboItem16
        '
        resources.ApplyResources(Me.ComboItem16, "ComboItem16")
        '
        'ComboItem17
        '
        resources.ApplyResources(Me.ComboItem17, "ComboItem17")
        '
        'ComboItem18
        '
        resources.ApplyResources(Me.ComboItem18, "ComboItem18")
        '
        'ComboItem19
        '
        resources.ApplyResources(Me.ComboItem19, "ComboItem19")
        '
        'ComboItem20
        '
        resources.ApplyResources(Me.ComboItem20, "ComboItem20")
        '
        'ComboItem21
        '
        resources.ApplyResources(Me.ComboItem21, "ComboItem21")
        '
        'ComboItem22
        '
        resources.ApplyResources(Me.ComboItem22, "ComboItem22")
        '
        'ComboItem23
        '
        resources.ApplyResources(Me.ComboItem23, "ComboItem23")
        '
        'ComboItem24
        '
        resources.ApplyResources(Me.ComboItem24, "ComboItem24")
        '
        'ComboItem25
        '
        resources.ApplyResources(Me.ComboItem25, "ComboItem25")
        '
        'chkFixed
        '
        resources.ApplyResources(Me.chkFixed, "chkFixed")
        Me.chkFixed.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkFixed.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkFixed.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkFixed.FocusCuesEnabled = False
        Me.chkFixed.Name = "chkFixed"
        Me.chkFixed.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'chkAutoScaled
        '
        resources.ApplyResources(Me.chkAutoScaled, "chkAutoScaled")
        Me.chkAutoScaled.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkAutoScaled.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAutoScaled.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkAutoScaled.Checked = True
        Me.chkAutoScaled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoScaled.CheckValue = "Y"
        Me.chkAutoScaled.FocusCuesEnabled = False
        Me.chkAutoScaled.Name = "chkAutoScaled"
        Me.chkAutoScaled.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'frmExportToPDF
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupPanel3)
        Me.Controls.Add(Me.GroupPanel4)
        Me.Controls.Add(Me.GroupOptions)
        Me.Controls.Add(Me.GroupPanel2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmExportToPDF"
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupOptions.ResumeLayout(False)
        Me.GroupPanel4.ResumeLayout(False)
        Me.GroupPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents rbChooseByGrid As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbChooseByThread As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents rbLandscape As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbPortrait As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupOptions As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents chkDrawCornerLocationMarkers As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkShowPagePosition As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents rbUseExactSize As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rbUsePageSize As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmboPageSize As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents chkFixed As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkAutoScaled As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmboFixedSize As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem13 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem15 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem16 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem17 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem18 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem19 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem20 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem21 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem22 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem23 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem24 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem25 As DevComponents.Editors.ComboItem
End Class
