<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColoursAndWidths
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColoursAndWidths))
        Me.cmdSaveAsDefault = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.colDot = New DevComponents.DotNetBar.ColorPickerButton()
        Me.colGimp = New DevComponents.DotNetBar.ColorPickerButton()
        Me.colCurvedGimp = New DevComponents.DotNetBar.ColorPickerButton()
        Me.colTally = New DevComponents.DotNetBar.ColorPickerButton()
        Me.colRoseground = New DevComponents.DotNetBar.ColorPickerButton()
        Me.colLeaf = New DevComponents.DotNetBar.ColorPickerButton()
        Me.colCurve = New DevComponents.DotNetBar.ColorPickerButton()
        Me.colText = New DevComponents.DotNetBar.ColorPickerButton()
        Me.colArrow = New DevComponents.DotNetBar.ColorPickerButton()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grpWidths = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.rosegroundWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.tallyWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.fanWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.arrowHeadWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.arrowLineWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.leafWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.smoothCurveWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.curvedGimpWidth = New DevComponents.Editors.IntegerInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.gimpWidth = New DevComponents.Editors.IntegerInput()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWidths.SuspendLayout()
        CType(Me.rosegroundWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tallyWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fanWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.arrowHeadWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.arrowLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.leafWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.smoothCurveWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.curvedGimpWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gimpWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'colDot
        '
        resources.ApplyResources(Me.colDot, "colDot")
        Me.colDot.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colDot.AutoExpandOnClick = True
        Me.colDot.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colDot.FocusCuesEnabled = False
        Me.colDot.Image = Global.Forms.My.Resources.LaceResources.sample32x32
        Me.colDot.ImageTextSpacing = 3
        Me.colDot.Name = "colDot"
        Me.colDot.SelectedColorImageRectangle = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.colDot.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.colDot.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'colGimp
        '
        resources.ApplyResources(Me.colGimp, "colGimp")
        Me.colGimp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colGimp.AutoExpandOnClick = True
        Me.colGimp.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colGimp.FocusCuesEnabled = False
        Me.colGimp.Image = Global.Forms.My.Resources.LaceResources.sample32x32
        Me.colGimp.ImageTextSpacing = 3
        Me.colGimp.Name = "colGimp"
        Me.colGimp.SelectedColorImageRectangle = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.colGimp.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.colGimp.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'colCurvedGimp
        '
        resources.ApplyResources(Me.colCurvedGimp, "colCurvedGimp")
        Me.colCurvedGimp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colCurvedGimp.AutoExpandOnClick = True
        Me.colCurvedGimp.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colCurvedGimp.FocusCuesEnabled = False
        Me.colCurvedGimp.Image = Global.Forms.My.Resources.LaceResources.sample32x32
        Me.colCurvedGimp.ImageTextSpacing = 3
        Me.colCurvedGimp.Name = "colCurvedGimp"
        Me.colCurvedGimp.SelectedColorImageRectangle = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.colCurvedGimp.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.colCurvedGimp.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'colTally
        '
        resources.ApplyResources(Me.colTally, "colTally")
        Me.colTally.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colTally.AutoExpandOnClick = True
        Me.colTally.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colTally.FocusCuesEnabled = False
        Me.colTally.Image = Global.Forms.My.Resources.LaceResources.sample32x32
        Me.colTally.ImageTextSpacing = 3
        Me.colTally.Name = "colTally"
        Me.colTally.SelectedColorImageRectangle = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.colTally.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.colTally.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'colRoseground
        '
        resources.ApplyResources(Me.colRoseground, "colRoseground")
        Me.colRoseground.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colRoseground.AutoExpandOnClick = True
        Me.colRoseground.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colRoseground.FocusCuesEnabled = False
        Me.colRoseground.Image = Global.Forms.My.Resources.LaceResources.sample32x32
        Me.colRoseground.ImageTextSpacing = 3
        Me.colRoseground.Name = "colRoseground"
        Me.colRoseground.SelectedColorImageRectangle = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.colRoseground.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.colRoseground.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'colLeaf
        '
        resources.ApplyResources(Me.colLeaf, "colLeaf")
        Me.colLeaf.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colLeaf.AutoExpandOnClick = True
        Me.colLeaf.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colLeaf.FocusCuesEnabled = False
        Me.colLeaf.Image = Global.Forms.My.Resources.LaceResources.sample32x32
        Me.colLeaf.ImageTextSpacing = 3
        Me.colLeaf.Name = "colLeaf"
        Me.colLeaf.SelectedColorImageRectangle = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.colLeaf.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.colLeaf.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'colCurve
        '
        resources.ApplyResources(Me.colCurve, "colCurve")
        Me.colCurve.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colCurve.AutoExpandOnClick = True
        Me.colCurve.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colCurve.FocusCuesEnabled = False
        Me.colCurve.Image = Global.Forms.My.Resources.LaceResources.sample32x32
        Me.colCurve.ImageTextSpacing = 3
        Me.colCurve.Name = "colCurve"
        Me.colCurve.SelectedColorImageRectangle = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.colCurve.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.colCurve.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'colText
        '
        resources.ApplyResources(Me.colText, "colText")
        Me.colText.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colText.AutoExpandOnClick = True
        Me.colText.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colText.FocusCuesEnabled = False
        Me.colText.Image = Global.Forms.My.Resources.LaceResources.sample32x32
        Me.colText.ImageTextSpacing = 3
        Me.colText.Name = "colText"
        Me.colText.SelectedColorImageRectangle = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.colText.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.colText.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'colArrow
        '
        resources.ApplyResources(Me.colArrow, "colArrow")
        Me.colArrow.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.colArrow.AutoExpandOnClick = True
        Me.colArrow.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.colArrow.FocusCuesEnabled = False
        Me.colArrow.Image = Global.Forms.My.Resources.LaceResources.sample32x32
        Me.colArrow.ImageTextSpacing = 3
        Me.colArrow.Name = "colArrow"
        Me.colArrow.SelectedColorImageRectangle = New System.Drawing.Rectangle(1, 1, 30, 30)
        Me.colArrow.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.colArrow.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'GroupPanel1
        '
        resources.ApplyResources(Me.GroupPanel1, "GroupPanel1")
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.PictureBox9)
        Me.GroupPanel1.Controls.Add(Me.PictureBox8)
        Me.GroupPanel1.Controls.Add(Me.PictureBox7)
        Me.GroupPanel1.Controls.Add(Me.PictureBox6)
        Me.GroupPanel1.Controls.Add(Me.PictureBox5)
        Me.GroupPanel1.Controls.Add(Me.PictureBox4)
        Me.GroupPanel1.Controls.Add(Me.PictureBox3)
        Me.GroupPanel1.Controls.Add(Me.PictureBox2)
        Me.GroupPanel1.Controls.Add(Me.PictureBox1)
        Me.GroupPanel1.Controls.Add(Me.colDot)
        Me.GroupPanel1.Controls.Add(Me.colArrow)
        Me.GroupPanel1.Controls.Add(Me.colGimp)
        Me.GroupPanel1.Controls.Add(Me.colText)
        Me.GroupPanel1.Controls.Add(Me.colCurvedGimp)
        Me.GroupPanel1.Controls.Add(Me.colCurve)
        Me.GroupPanel1.Controls.Add(Me.colTally)
        Me.GroupPanel1.Controls.Add(Me.colLeaf)
        Me.GroupPanel1.Controls.Add(Me.colRoseground)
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
        'PictureBox9
        '
        resources.ApplyResources(Me.PictureBox9, "PictureBox9")
        Me.PictureBox9.Image = Global.Forms.My.Resources.LaceResources.arrowline
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Image = Global.Forms.My.Resources.LaceResources.text
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Image = Global.Forms.My.Resources.LaceResources.smoothcurve
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Image = Global.Forms.My.Resources.LaceResources.leaf
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Image = Global.Forms.My.Resources.LaceResources.roseground
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Image = Global.Forms.My.Resources.LaceResources.tally
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Image = Global.Forms.My.Resources.LaceResources.curvedgimp
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Image = Global.Forms.My.Resources.LaceResources.straightgimp
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = Global.Forms.My.Resources.LaceResources.dots
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'grpWidths
        '
        resources.ApplyResources(Me.grpWidths, "grpWidths")
        '
        '
        '
        Me.grpWidths.CanvasColor = System.Drawing.SystemColors.Control
        Me.grpWidths.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grpWidths.Controls.Add(Me.rosegroundWidth)
        Me.grpWidths.Controls.Add(Me.LabelX9)
        Me.grpWidths.Controls.Add(Me.tallyWidth)
        Me.grpWidths.Controls.Add(Me.LabelX8)
        Me.grpWidths.Controls.Add(Me.fanWidth)
        Me.grpWidths.Controls.Add(Me.LabelX7)
        Me.grpWidths.Controls.Add(Me.arrowHeadWidth)
        Me.grpWidths.Controls.Add(Me.LabelX6)
        Me.grpWidths.Controls.Add(Me.arrowLineWidth)
        Me.grpWidths.Controls.Add(Me.LabelX5)
        Me.grpWidths.Controls.Add(Me.leafWidth)
        Me.grpWidths.Controls.Add(Me.LabelX4)
        Me.grpWidths.Controls.Add(Me.smoothCurveWidth)
        Me.grpWidths.Controls.Add(Me.LabelX3)
        Me.grpWidths.Controls.Add(Me.curvedGimpWidth)
        Me.grpWidths.Controls.Add(Me.LabelX2)
        Me.grpWidths.Controls.Add(Me.LabelX1)
        Me.grpWidths.Controls.Add(Me.gimpWidth)
        Me.grpWidths.Controls.Add(Me.PictureBox18)
        Me.grpWidths.Controls.Add(Me.PictureBox16)
        Me.grpWidths.Controls.Add(Me.PictureBox17)
        Me.grpWidths.Controls.Add(Me.PictureBox15)
        Me.grpWidths.Controls.Add(Me.PictureBox14)
        Me.grpWidths.Controls.Add(Me.PictureBox12)
        Me.grpWidths.Controls.Add(Me.PictureBox13)
        Me.grpWidths.Controls.Add(Me.PictureBox10)
        Me.grpWidths.Controls.Add(Me.PictureBox11)
        Me.grpWidths.Name = "grpWidths"
        '
        '
        '
        Me.grpWidths.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grpWidths.Style.BackColorGradientAngle = 90
        Me.grpWidths.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grpWidths.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpWidths.Style.BorderBottomWidth = 1
        Me.grpWidths.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grpWidths.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpWidths.Style.BorderLeftWidth = 1
        Me.grpWidths.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpWidths.Style.BorderRightWidth = 1
        Me.grpWidths.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpWidths.Style.BorderTopWidth = 1
        Me.grpWidths.Style.CornerDiameter = 4
        Me.grpWidths.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grpWidths.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.grpWidths.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grpWidths.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.grpWidths.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.grpWidths.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'rosegroundWidth
        '
        resources.ApplyResources(Me.rosegroundWidth, "rosegroundWidth")
        '
        '
        '
        Me.rosegroundWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.rosegroundWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.rosegroundWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("rosegroundWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.rosegroundWidth.ButtonCalculator.Image = CType(resources.GetObject("rosegroundWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.rosegroundWidth.ButtonCalculator.Text = resources.GetString("rosegroundWidth.ButtonCalculator.Text")
        '
        '
        '
        Me.rosegroundWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("rosegroundWidth.ButtonClear.DisplayPosition"), Integer)
        Me.rosegroundWidth.ButtonClear.Image = CType(resources.GetObject("rosegroundWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.rosegroundWidth.ButtonClear.Text = resources.GetString("rosegroundWidth.ButtonClear.Text")
        '
        '
        '
        Me.rosegroundWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("rosegroundWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.rosegroundWidth.ButtonCustom.Image = CType(resources.GetObject("rosegroundWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.rosegroundWidth.ButtonCustom.Text = resources.GetString("rosegroundWidth.ButtonCustom.Text")
        '
        '
        '
        Me.rosegroundWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("rosegroundWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.rosegroundWidth.ButtonCustom2.Image = CType(resources.GetObject("rosegroundWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.rosegroundWidth.ButtonCustom2.Text = resources.GetString("rosegroundWidth.ButtonCustom2.Text")
        '
        '
        '
        Me.rosegroundWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("rosegroundWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.rosegroundWidth.ButtonDropDown.Image = CType(resources.GetObject("rosegroundWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.rosegroundWidth.ButtonDropDown.Text = resources.GetString("rosegroundWidth.ButtonDropDown.Text")
        '
        '
        '
        Me.rosegroundWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("rosegroundWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.rosegroundWidth.ButtonFreeText.Image = CType(resources.GetObject("rosegroundWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.rosegroundWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.rosegroundWidth.ButtonFreeText.Text = resources.GetString("rosegroundWidth.ButtonFreeText.Text")
        Me.rosegroundWidth.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.rosegroundWidth.MaxValue = 10
        Me.rosegroundWidth.MinValue = 1
        Me.rosegroundWidth.Name = "rosegroundWidth"
        Me.rosegroundWidth.ShowUpDown = True
        Me.rosegroundWidth.Value = 1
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
        'tallyWidth
        '
        resources.ApplyResources(Me.tallyWidth, "tallyWidth")
        '
        '
        '
        Me.tallyWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.tallyWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.tallyWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("tallyWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.tallyWidth.ButtonCalculator.Image = CType(resources.GetObject("tallyWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.tallyWidth.ButtonCalculator.Text = resources.GetString("tallyWidth.ButtonCalculator.Text")
        '
        '
        '
        Me.tallyWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("tallyWidth.ButtonClear.DisplayPosition"), Integer)
        Me.tallyWidth.ButtonClear.Image = CType(resources.GetObject("tallyWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.tallyWidth.ButtonClear.Text = resources.GetString("tallyWidth.ButtonClear.Text")
        '
        '
        '
        Me.tallyWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("tallyWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.tallyWidth.ButtonCustom.Image = CType(resources.GetObject("tallyWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.tallyWidth.ButtonCustom.Text = resources.GetString("tallyWidth.ButtonCustom.Text")
        '
        '
        '
        Me.tallyWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("tallyWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.tallyWidth.ButtonCustom2.Image = CType(resources.GetObject("tallyWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.tallyWidth.ButtonCustom2.Text = resources.GetString("tallyWidth.ButtonCustom2.Text")
        '
        '
        '
        Me.tallyWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("tallyWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.tallyWidth.ButtonDropDown.Image = CType(resources.GetObject("tallyWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.tallyWidth.ButtonDropDown.Text = resources.GetString("tallyWidth.ButtonDropDown.Text")
        '
        '
        '
        Me.tallyWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("tallyWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.tallyWidth.ButtonFreeText.Image = CType(resources.GetObject("tallyWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.tallyWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.tallyWidth.ButtonFreeText.Text = resources.GetString("tallyWidth.ButtonFreeText.Text")
        Me.tallyWidth.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.tallyWidth.MaxValue = 10
        Me.tallyWidth.MinValue = 1
        Me.tallyWidth.Name = "tallyWidth"
        Me.tallyWidth.ShowUpDown = True
        Me.tallyWidth.Value = 1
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
        'fanWidth
        '
        resources.ApplyResources(Me.fanWidth, "fanWidth")
        '
        '
        '
        Me.fanWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.fanWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.fanWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("fanWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.fanWidth.ButtonCalculator.Image = CType(resources.GetObject("fanWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.fanWidth.ButtonCalculator.Text = resources.GetString("fanWidth.ButtonCalculator.Text")
        '
        '
        '
        Me.fanWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("fanWidth.ButtonClear.DisplayPosition"), Integer)
        Me.fanWidth.ButtonClear.Image = CType(resources.GetObject("fanWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.fanWidth.ButtonClear.Text = resources.GetString("fanWidth.ButtonClear.Text")
        '
        '
        '
        Me.fanWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("fanWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.fanWidth.ButtonCustom.Image = CType(resources.GetObject("fanWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.fanWidth.ButtonCustom.Text = resources.GetString("fanWidth.ButtonCustom.Text")
        '
        '
        '
        Me.fanWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("fanWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.fanWidth.ButtonCustom2.Image = CType(resources.GetObject("fanWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.fanWidth.ButtonCustom2.Text = resources.GetString("fanWidth.ButtonCustom2.Text")
        '
        '
        '
        Me.fanWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("fanWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.fanWidth.ButtonDropDown.Image = CType(resources.GetObject("fanWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.fanWidth.ButtonDropDown.Text = resources.GetString("fanWidth.ButtonDropDown.Text")
        '
        '
        '
        Me.fanWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("fanWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.fanWidth.ButtonFreeText.Image = CType(resources.GetObject("fanWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.fanWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.fanWidth.ButtonFreeText.Text = resources.GetString("fanWidth.ButtonFreeText.Text")
        Me.fanWidth.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.fanWidth.MaxValue = 10
        Me.fanWidth.MinValue = 1
        Me.fanWidth.Name = "fanWidth"
        Me.fanWidth.ShowUpDown = True
        Me.fanWidth.Value = 1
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
        'arrowHeadWidth
        '
        resources.ApplyResources(Me.arrowHeadWidth, "arrowHeadWidth")
        '
        '
        '
        Me.arrowHeadWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.arrowHeadWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.arrowHeadWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("arrowHeadWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.arrowHeadWidth.ButtonCalculator.Image = CType(resources.GetObject("arrowHeadWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.arrowHeadWidth.ButtonCalculator.Text = resources.GetString("arrowHeadWidth.ButtonCalculator.Text")
        '
        '
        '
        Me.arrowHeadWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("arrowHeadWidth.ButtonClear.DisplayPosition"), Integer)
        Me.arrowHeadWidth.ButtonClear.Image = CType(resources.GetObject("arrowHeadWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.arrowHeadWidth.ButtonClear.Text = resources.GetString("arrowHeadWidth.ButtonClear.Text")
        '
        '
        '
        Me.arrowHeadWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("arrowHeadWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.arrowHeadWidth.ButtonCustom.Image = CType(resources.GetObject("arrowHeadWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.arrowHeadWidth.ButtonCustom.Text = resources.GetString("arrowHeadWidth.ButtonCustom.Text")
        '
        '
        '
        Me.arrowHeadWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("arrowHeadWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.arrowHeadWidth.ButtonCustom2.Image = CType(resources.GetObject("arrowHeadWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.arrowHeadWidth.ButtonCustom2.Text = resources.GetString("arrowHeadWidth.ButtonCustom2.Text")
        '
        '
        '
        Me.arrowHeadWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("arrowHeadWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.arrowHeadWidth.ButtonDropDown.Image = CType(resources.GetObject("arrowHeadWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.arrowHeadWidth.ButtonDropDown.Text = resources.GetString("arrowHeadWidth.ButtonDropDown.Text")
        '
        '
        '
        Me.arrowHeadWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("arrowHeadWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.arrowHeadWidth.ButtonFreeText.Image = CType(resources.GetObject("arrowHeadWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.arrowHeadWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.arrowHeadWidth.ButtonFreeText.Text = resources.GetString("arrowHeadWidth.ButtonFreeText.Text")
        Me.arrowHeadWidth.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.arrowHeadWidth.MaxValue = 10
        Me.arrowHeadWidth.MinValue = 1
        Me.arrowHeadWidth.Name = "arrowHeadWidth"
        Me.arrowHeadWidth.ShowUpDown = True
        Me.arrowHeadWidth.Value = 1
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
        'arrowLineWidth
        '
        resources.ApplyResources(Me.arrowLineWidth, "arrowLineWidth")
        '
        '
        '
        Me.arrowLineWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.arrowLineWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.arrowLineWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("arrowLineWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.arrowLineWidth.ButtonCalculator.Image = CType(resources.GetObject("arrowLineWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.arrowLineWidth.ButtonCalculator.Text = resources.GetString("arrowLineWidth.ButtonCalculator.Text")
        '
        '
        '
        Me.arrowLineWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("arrowLineWidth.ButtonClear.DisplayPosition"), Integer)
        Me.arrowLineWidth.ButtonClear.Image = CType(resources.GetObject("arrowLineWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.arrowLineWidth.ButtonClear.Text = resources.GetString("arrowLineWidth.ButtonClear.Text")
        '
        '
        '
        Me.arrowLineWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("arrowLineWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.arrowLineWidth.ButtonCustom.Image = CType(resources.GetObject("arrowLineWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.arrowLineWidth.ButtonCustom.Text = resources.GetString("arrowLineWidth.ButtonCustom.Text")
        '
        '
        '
        Me.arrowLineWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("arrowLineWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.arrowLineWidth.ButtonCustom2.Image = CType(resources.GetObject("arrowLineWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.arrowLineWidth.ButtonCustom2.Text = resources.GetString("arrowLineWidth.ButtonCustom2.Text")
        '
        '
        '
        Me.arrowLineWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("arrowLineWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.arrowLineWidth.ButtonDropDown.Image = CType(resources.GetObject("arrowLineWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.arrowLineWidth.ButtonDropDown.Text = resources.GetString("arrowLineWidth.ButtonDropDown.Text")
        '
        '
        '
        Me.arrowLineWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("arrowLineWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.arrowLineWidth.ButtonFreeText.Image = CType(resources.GetObject("arrowLineWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.arrowLineWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.arrowLineWidth.ButtonFreeText.Text = resources.GetString("arrowLineWidth.ButtonFreeText.Text")
        Me.arrowLineWidth.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.arrowLineWidth.MaxValue = 10
        Me.arrowLineWidth.MinValue = 1
        Me.arrowLineWidth.Name = "arrowLineWidth"
        Me.arrowLineWidth.ShowUpDown = True
        Me.arrowLineWidth.Value = 1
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
        'leafWidth
        '
        resources.ApplyResources(Me.leafWidth, "leafWidth")
        '
        '
        '
        Me.leafWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.leafWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.leafWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("leafWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.leafWidth.ButtonCalculator.Image = CType(resources.GetObject("leafWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.leafWidth.ButtonCalculator.Text = resources.GetString("leafWidth.ButtonCalculator.Text")
        '
        '
        '
        Me.leafWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("leafWidth.ButtonClear.DisplayPosition"), Integer)
        Me.leafWidth.ButtonClear.Image = CType(resources.GetObject("leafWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.leafWidth.ButtonClear.Text = resources.GetString("leafWidth.ButtonClear.Text")
        '
        '
        '
        Me.leafWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("leafWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.leafWidth.ButtonCustom.Image = CType(resources.GetObject("leafWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.leafWidth.ButtonCustom.Text = resources.GetString("leafWidth.ButtonCustom.Text")
        '
        '
        '
        Me.leafWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("leafWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.leafWidth.ButtonCustom2.Image = CType(resources.GetObject("leafWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.leafWidth.ButtonCustom2.Text = resources.GetString("leafWidth.ButtonCustom2.Text")
        '
        '
        '
        Me.leafWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("leafWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.leafWidth.ButtonDropDown.Image = CType(resources.GetObject("leafWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.leafWidth.ButtonDropDown.Text = resources.GetString("leafWidth.ButtonDropDown.Text")
        '
        '
        '
        Me.leafWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("leafWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.leafWidth.ButtonFreeText.Image = CType(resources.GetObject("leafWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.leafWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.leafWidth.ButtonFreeText.Text = resources.GetString("leafWidth.ButtonFreeText.Text")
        Me.leafWidth.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.leafWidth.MaxValue = 10
        Me.leafWidth.MinValue = 1
        Me.leafWidth.Name = "leafWidth"
        Me.leafWidth.ShowUpDown = True
        Me.leafWidth.Value = 1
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
        'smoothCurveWidth
        '
        resources.ApplyResources(Me.smoothCurveWidth, "smoothCurveWidth")
        '
        '
        '
        Me.smoothCurveWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.smoothCurveWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.smoothCurveWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("smoothCurveWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.smoothCurveWidth.ButtonCalculator.Image = CType(resources.GetObject("smoothCurveWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.smoothCurveWidth.ButtonCalculator.Text = resources.GetString("smoothCurveWidth.ButtonCalculator.Text")
        '
        '
        '
        Me.smoothCurveWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("smoothCurveWidth.ButtonClear.DisplayPosition"), Integer)
        Me.smoothCurveWidth.ButtonClear.Image = CType(resources.GetObject("smoothCurveWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.smoothCurveWidth.ButtonClear.Text = resources.GetString("smoothCurveWidth.ButtonClear.Text")
        '
        '
        '
        Me.smoothCurveWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("smoothCurveWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.smoothCurveWidth.ButtonCustom.Image = CType(resources.GetObject("smoothCurveWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.smoothCurveWidth.ButtonCustom.Text = resources.GetString("smoothCurveWidth.ButtonCustom.Text")
        '
        '
        '
        Me.smoothCurveWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("smoothCurveWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.smoothCurveWidth.ButtonCustom2.Image = CType(resources.GetObject("smoothCurveWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.smoothCurveWidth.ButtonCustom2.Text = resources.GetString("smoothCurveWidth.ButtonCustom2.Text")
        '
        '
        '
        Me.smoothCurveWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("smoothCurveWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.smoothCurveWidth.ButtonDropDown.Image = CType(resources.GetObject("smoothCurveWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.smoothCurveWidth.ButtonDropDown.Text = resources.GetString("smoothCurveWidth.ButtonDropDown.Text")
        '
        '
        '
        Me.smoothCurveWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("smoothCurveWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.smoothCurveWidth.ButtonFreeText.Image = CType(resources.GetObject("smoothCurveWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.smoothCurveWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.smoothCurveWidth.ButtonFreeText.Text = resources.GetString("smoothCurveWidth.ButtonFreeText.Text")
        Me.smoothCurveWidth.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.smoothCurveWidth.MaxValue = 10
        Me.smoothCurveWidth.MinValue = 1
        Me.smoothCurveWidth.Name = "smoothCurveWidth"
        Me.smoothCurveWidth.ShowUpDown = True
        Me.smoothCurveWidth.Value = 1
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
        'curvedGimpWidth
        '
        resources.ApplyResources(Me.curvedGimpWidth, "curvedGimpWidth")
        '
        '
        '
        Me.curvedGimpWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.curvedGimpWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.curvedGimpWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("curvedGimpWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.curvedGimpWidth.ButtonCalculator.Image = CType(resources.GetObject("curvedGimpWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.curvedGimpWidth.ButtonCalculator.Text = resources.GetString("curvedGimpWidth.ButtonCalculator.Text")
        '
        '
        '
        Me.curvedGimpWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("curvedGimpWidth.ButtonClear.DisplayPosition"), Integer)
        Me.curvedGimpWidth.ButtonClear.Image = CType(resources.GetObject("curvedGimpWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.curvedGimpWidth.ButtonClear.Text = resources.GetString("curvedGimpWidth.ButtonClear.Text")
        '
        '
        '
        Me.curvedGimpWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("curvedGimpWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.curvedGimpWidth.ButtonCustom.Image = CType(resources.GetObject("curvedGimpWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.curvedGimpWidth.ButtonCustom.Text = resources.GetString("curvedGimpWidth.ButtonCustom.Text")
        '
        '
        '
        Me.curvedGimpWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("curvedGimpWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.curvedGimpWidth.ButtonCustom2.Image = CType(resources.GetObject("curvedGimpWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.curvedGimpWidth.ButtonCustom2.Text = resources.GetString("curvedGimpWidth.ButtonCustom2.Text")
        '
        '
        '
        Me.curvedGimpWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("curvedGimpWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.curvedGimpWidth.ButtonDropDown.Image = CType(resources.GetObject("curvedGimpWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.curvedGimpWidth.ButtonDropDown.Text = resources.GetString("curvedGimpWidth.ButtonDropDown.Text")
        '
        '
        '
        Me.curvedGimpWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("curvedGimpWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.curvedGimpWidth.ButtonFreeText.Image = CType(resources.GetObject("curvedGimpWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.curvedGimpWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.curvedGimpWidth.ButtonFreeText.Text = resources.GetString("curvedGimpWidth.ButtonFreeText.Text")
        Me.curvedGimpWidth.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.curvedGimpWidth.MaxValue = 10
        Me.curvedGimpWidth.MinValue = 1
        Me.curvedGimpWidth.Name = "curvedGimpWidth"
        Me.curvedGimpWidth.ShowUpDown = True
        Me.curvedGimpWidth.Value = 1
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
        'LabelX1
        '
        resources.ApplyResources(Me.LabelX1, "LabelX1")
        '
        '
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Name = "LabelX1"
        '
        'gimpWidth
        '
        resources.ApplyResources(Me.gimpWidth, "gimpWidth")
        '
        '
        '
        Me.gimpWidth.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.gimpWidth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.gimpWidth.ButtonCalculator.DisplayPosition = CType(resources.GetObject("gimpWidth.ButtonCalculator.DisplayPosition"), Integer)
        Me.gimpWidth.ButtonCalculator.Image = CType(resources.GetObject("gimpWidth.ButtonCalculator.Image"), System.Drawing.Image)
        Me.gimpWidth.ButtonCalculator.Text = resources.GetString("gimpWidth.ButtonCalculator.Text")
        '
        '
        '
        Me.gimpWidth.ButtonClear.DisplayPosition = CType(resources.GetObject("gimpWidth.ButtonClear.DisplayPosition"), Integer)
        Me.gimpWidth.ButtonClear.Image = CType(resources.GetObject("gimpWidth.ButtonClear.Image"), System.Drawing.Image)
        Me.gimpWidth.ButtonClear.Text = resources.GetString("gimpWidth.ButtonClear.Text")
        '
        '
        '
        Me.gimpWidth.ButtonCustom.DisplayPosition = CType(resources.GetObject("gimpWidth.ButtonCustom.DisplayPosition"), Integer)
        Me.gimpWidth.ButtonCustom.Image = CType(resources.GetObject("gimpWidth.ButtonCustom.Image"), System.Drawing.Image)
        Me.gimpWidth.ButtonCustom.Text = resources.GetString("gimpWidth.ButtonCustom.Text")
        '
        '
        '
        Me.gimpWidth.ButtonCustom2.DisplayPosition = CType(resources.GetObject("gimpWidth.ButtonCustom2.DisplayPosition"), Integer)
        Me.gimpWidth.ButtonCustom2.Image = CType(resources.GetObject("gimpWidth.ButtonCustom2.Image"), System.Drawing.Image)
        Me.gimpWidth.ButtonCustom2.Text = resources.GetString("gimpWidth.ButtonCustom2.Text")
        '
        '
        '
        Me.gimpWidth.ButtonDropDown.DisplayPosition = CType(resources.GetObject("gimpWidth.ButtonDropDown.DisplayPosition"), Integer)
        Me.gimpWidth.ButtonDropDown.Image = CType(resources.GetObject("gimpWidth.ButtonDropDown.Image"), System.Drawing.Image)
        Me.gimpWidth.ButtonDropDown.Text = resources.GetString("gimpWidth.ButtonDropDown.Text")
        '
        '
        '
        Me.gimpWidth.ButtonFreeText.DisplayPosition = CType(resources.GetObject("gimpWidth.ButtonFreeText.DisplayPosition"), Integer)
        Me.gimpWidth.ButtonFreeText.Image = CType(resources.GetObject("gimpWidth.ButtonFreeText.Image"), System.Drawing.Image)
        Me.gimpWidth.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.gimpWidth.ButtonFreeText.Text = resources.GetString("gimpWidth.ButtonFreeText.Text")
        Me.gimpWidth.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.gimpWidth.MaxValue = 10
        Me.gimpWidth.MinValue = 1
        Me.gimpWidth.Name = "gimpWidth"
        Me.gimpWidth.ShowUpDown = True
        Me.gimpWidth.Value = 1
        '
        'PictureBox18
        '
        resources.ApplyResources(Me.PictureBox18, "PictureBox18")
        Me.PictureBox18.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox18.Image = Global.Forms.My.Resources.LaceResources.fan
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.TabStop = False
        '
        'PictureBox16
        '
        resources.ApplyResources(Me.PictureBox16, "PictureBox16")
        Me.PictureBox16.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox16.Image = Global.Forms.My.Resources.LaceResources.roseground
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.TabStop = False
        '
        'PictureBox17
        '
        resources.ApplyResources(Me.PictureBox17, "PictureBox17")
        Me.PictureBox17.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox17.Image = Global.Forms.My.Resources.LaceResources.tally
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.TabStop = False
        '
        'PictureBox15
        '
        resources.ApplyResources(Me.PictureBox15, "PictureBox15")
        Me.PictureBox15.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox15.Image = Global.Forms.My.Resources.LaceResources.arrowline
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.TabStop = False
        '
        'PictureBox14
        '
        resources.ApplyResources(Me.PictureBox14, "PictureBox14")
        Me.PictureBox14.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox14.Image = Global.Forms.My.Resources.LaceResources.arrowline
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.TabStop = False
        '
        'PictureBox12
        '
        resources.ApplyResources(Me.PictureBox12, "PictureBox12")
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox12.Image = Global.Forms.My.Resources.LaceResources.smoothcurve
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.TabStop = False
        '
        'PictureBox13
        '
        resources.ApplyResources(Me.PictureBox13, "PictureBox13")
        Me.PictureBox13.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox13.Image = Global.Forms.My.Resources.LaceResources.leaf
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.TabStop = False
        '
        'PictureBox10
        '
        resources.ApplyResources(Me.PictureBox10, "PictureBox10")
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = Global.Forms.My.Resources.LaceResources.curvedgimp
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.TabStop = False
        '
        'PictureBox11
        '
        resources.ApplyResources(Me.PictureBox11, "PictureBox11")
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Image = Global.Forms.My.Resources.LaceResources.straightgimp
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.TabStop = False
        '
        'frmColoursAndWidths
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.grpWidths)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.cmdSaveAsDefault)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmColoursAndWidths"
        Me.GroupPanel1.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWidths.ResumeLayout(False)
        CType(Me.rosegroundWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tallyWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fanWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.arrowHeadWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.arrowLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.leafWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.smoothCurveWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.curvedGimpWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gimpWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSaveAsDefault As DevComponents.DotNetBar.ButtonX
    Friend WithEvents colDot As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents colGimp As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents colCurvedGimp As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents colTally As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents colRoseground As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents colLeaf As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents colCurve As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents colText As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents colArrow As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents grpWidths As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents curvedGimpWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents gimpWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents rosegroundWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tallyWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents fanWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents arrowHeadWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents arrowLineWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents leafWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents smoothCurveWidth As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX


End Class
