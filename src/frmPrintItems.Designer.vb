<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintItems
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintItems))
		Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
		Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
		Me.grpItems = New DevComponents.DotNetBar.Controls.GroupPanel()
		Me.chkItem11 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem10 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem9 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem8 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem7 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem6 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem5 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkItem0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.PictureBox9 = New System.Windows.Forms.PictureBox()
		Me.PictureBox8 = New System.Windows.Forms.PictureBox()
		Me.PictureBox7 = New System.Windows.Forms.PictureBox()
		Me.PictureBox6 = New System.Windows.Forms.PictureBox()
		Me.PictureBox5 = New System.Windows.Forms.PictureBox()
		Me.PictureBox4 = New System.Windows.Forms.PictureBox()
		Me.PictureBox3 = New System.Windows.Forms.PictureBox()
		Me.PictureBox2 = New System.Windows.Forms.PictureBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.PictureBox16 = New System.Windows.Forms.PictureBox()
		Me.PictureBox12 = New System.Windows.Forms.PictureBox()
		Me.PictureBox18 = New System.Windows.Forms.PictureBox()
		Me.grpLayers = New DevComponents.DotNetBar.Controls.GroupPanel()
		Me.chkLayer18 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer17 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer16 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer15 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer14 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer13 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer12 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer11 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer10 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer9 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer8 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer5 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer7 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer6 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer19 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkLayer0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.cmdSelectAllElements = New DevComponents.DotNetBar.ButtonX()
		Me.cmdSelectNoElements = New DevComponents.DotNetBar.ButtonX()
		Me.cmdSelectNoLayers = New DevComponents.DotNetBar.ButtonX()
		Me.cmdSelectAllLayers = New DevComponents.DotNetBar.ButtonX()
		Me.cmdMatchScreen = New DevComponents.DotNetBar.ButtonX()
		Me.grpItems.SuspendLayout()
		CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpLayers.SuspendLayout()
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
		'grpItems
		'
		resources.ApplyResources(Me.grpItems, "grpItems")
		Me.grpItems.BackColor = System.Drawing.Color.Transparent
		Me.grpItems.CanvasColor = System.Drawing.SystemColors.Control
		Me.grpItems.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.grpItems.Controls.Add(Me.chkItem11)
		Me.grpItems.Controls.Add(Me.chkItem10)
		Me.grpItems.Controls.Add(Me.chkItem9)
		Me.grpItems.Controls.Add(Me.chkItem8)
		Me.grpItems.Controls.Add(Me.chkItem7)
		Me.grpItems.Controls.Add(Me.chkItem6)
		Me.grpItems.Controls.Add(Me.chkItem5)
		Me.grpItems.Controls.Add(Me.chkItem4)
		Me.grpItems.Controls.Add(Me.chkItem3)
		Me.grpItems.Controls.Add(Me.chkItem2)
		Me.grpItems.Controls.Add(Me.chkItem1)
		Me.grpItems.Controls.Add(Me.chkItem0)
		Me.grpItems.Controls.Add(Me.PictureBox9)
		Me.grpItems.Controls.Add(Me.PictureBox8)
		Me.grpItems.Controls.Add(Me.PictureBox7)
		Me.grpItems.Controls.Add(Me.PictureBox6)
		Me.grpItems.Controls.Add(Me.PictureBox5)
		Me.grpItems.Controls.Add(Me.PictureBox4)
		Me.grpItems.Controls.Add(Me.PictureBox3)
		Me.grpItems.Controls.Add(Me.PictureBox2)
		Me.grpItems.Controls.Add(Me.PictureBox1)
		Me.grpItems.Controls.Add(Me.PictureBox16)
		Me.grpItems.Controls.Add(Me.PictureBox12)
		Me.grpItems.Controls.Add(Me.PictureBox18)
		Me.grpItems.Name = "grpItems"
		'
		'
		'
		Me.grpItems.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.grpItems.Style.BackColorGradientAngle = 90
		Me.grpItems.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.grpItems.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.grpItems.Style.BorderBottomWidth = 1
		Me.grpItems.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.grpItems.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.grpItems.Style.BorderLeftWidth = 1
		Me.grpItems.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.grpItems.Style.BorderRightWidth = 1
		Me.grpItems.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.grpItems.Style.BorderTopWidth = 1
		Me.grpItems.Style.CornerDiameter = 4
		Me.grpItems.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.grpItems.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
		Me.grpItems.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.grpItems.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
		'
		'
		'
		Me.grpItems.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
		'
		'
		'
		Me.grpItems.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
		'
		'chkItem11
		'
		resources.ApplyResources(Me.chkItem11, "chkItem11")
		'
		'
		'
		Me.chkItem11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem11.Checked = True
		Me.chkItem11.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem11.CheckValue = "Y"
		Me.chkItem11.Name = "chkItem11"
		Me.chkItem11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem10
		'
		resources.ApplyResources(Me.chkItem10, "chkItem10")
		'
		'
		'
		Me.chkItem10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem10.Checked = True
		Me.chkItem10.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem10.CheckValue = "Y"
		Me.chkItem10.Name = "chkItem10"
		Me.chkItem10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem9
		'
		resources.ApplyResources(Me.chkItem9, "chkItem9")
		'
		'
		'
		Me.chkItem9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem9.Checked = True
		Me.chkItem9.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem9.CheckValue = "Y"
		Me.chkItem9.Name = "chkItem9"
		Me.chkItem9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem8
		'
		resources.ApplyResources(Me.chkItem8, "chkItem8")
		'
		'
		'
		Me.chkItem8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem8.Checked = True
		Me.chkItem8.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem8.CheckValue = "Y"
		Me.chkItem8.Name = "chkItem8"
		Me.chkItem8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem7
		'
		resources.ApplyResources(Me.chkItem7, "chkItem7")
		'
		'
		'
		Me.chkItem7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem7.Checked = True
		Me.chkItem7.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem7.CheckValue = "Y"
		Me.chkItem7.Name = "chkItem7"
		Me.chkItem7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem6
		'
		resources.ApplyResources(Me.chkItem6, "chkItem6")
		'
		'
		'
		Me.chkItem6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem6.Checked = True
		Me.chkItem6.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem6.CheckValue = "Y"
		Me.chkItem6.Name = "chkItem6"
		Me.chkItem6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem5
		'
		resources.ApplyResources(Me.chkItem5, "chkItem5")
		'
		'
		'
		Me.chkItem5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem5.Checked = True
		Me.chkItem5.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem5.CheckValue = "Y"
		Me.chkItem5.Name = "chkItem5"
		Me.chkItem5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem4
		'
		resources.ApplyResources(Me.chkItem4, "chkItem4")
		'
		'
		'
		Me.chkItem4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem4.Checked = True
		Me.chkItem4.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem4.CheckValue = "Y"
		Me.chkItem4.Name = "chkItem4"
		Me.chkItem4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem3
		'
		resources.ApplyResources(Me.chkItem3, "chkItem3")
		'
		'
		'
		Me.chkItem3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem3.Checked = True
		Me.chkItem3.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem3.CheckValue = "Y"
		Me.chkItem3.Name = "chkItem3"
		Me.chkItem3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem2
		'
		resources.ApplyResources(Me.chkItem2, "chkItem2")
		'
		'
		'
		Me.chkItem2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem2.Checked = True
		Me.chkItem2.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem2.CheckValue = "Y"
		Me.chkItem2.Name = "chkItem2"
		Me.chkItem2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem1
		'
		resources.ApplyResources(Me.chkItem1, "chkItem1")
		'
		'
		'
		Me.chkItem1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem1.Checked = True
		Me.chkItem1.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem1.CheckValue = "Y"
		Me.chkItem1.Name = "chkItem1"
		Me.chkItem1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkItem0
		'
		resources.ApplyResources(Me.chkItem0, "chkItem0")
		'
		'
		'
		Me.chkItem0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkItem0.Checked = True
		Me.chkItem0.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItem0.CheckValue = "Y"
		Me.chkItem0.Name = "chkItem0"
		Me.chkItem0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
		'PictureBox16
		'
		resources.ApplyResources(Me.PictureBox16, "PictureBox16")
		Me.PictureBox16.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox16.Image = Global.Forms.My.Resources.LaceResources.bitmap
		Me.PictureBox16.Name = "PictureBox16"
		Me.PictureBox16.TabStop = False
		'
		'PictureBox12
		'
		resources.ApplyResources(Me.PictureBox12, "PictureBox12")
		Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox12.Image = Global.Forms.My.Resources.LaceResources.fan
		Me.PictureBox12.Name = "PictureBox12"
		Me.PictureBox12.TabStop = False
		'
		'PictureBox18
		'
		resources.ApplyResources(Me.PictureBox18, "PictureBox18")
		Me.PictureBox18.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox18.Image = Global.Forms.My.Resources.LaceResources.star
		Me.PictureBox18.Name = "PictureBox18"
		Me.PictureBox18.TabStop = False
		'
		'grpLayers
		'
		resources.ApplyResources(Me.grpLayers, "grpLayers")
		Me.grpLayers.CanvasColor = System.Drawing.SystemColors.Control
		Me.grpLayers.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
		Me.grpLayers.Controls.Add(Me.chkLayer18)
		Me.grpLayers.Controls.Add(Me.chkLayer17)
		Me.grpLayers.Controls.Add(Me.chkLayer16)
		Me.grpLayers.Controls.Add(Me.chkLayer15)
		Me.grpLayers.Controls.Add(Me.chkLayer14)
		Me.grpLayers.Controls.Add(Me.chkLayer13)
		Me.grpLayers.Controls.Add(Me.chkLayer12)
		Me.grpLayers.Controls.Add(Me.chkLayer11)
		Me.grpLayers.Controls.Add(Me.chkLayer10)
		Me.grpLayers.Controls.Add(Me.chkLayer9)
		Me.grpLayers.Controls.Add(Me.chkLayer8)
		Me.grpLayers.Controls.Add(Me.chkLayer5)
		Me.grpLayers.Controls.Add(Me.chkLayer7)
		Me.grpLayers.Controls.Add(Me.chkLayer6)
		Me.grpLayers.Controls.Add(Me.chkLayer4)
		Me.grpLayers.Controls.Add(Me.chkLayer3)
		Me.grpLayers.Controls.Add(Me.chkLayer2)
		Me.grpLayers.Controls.Add(Me.chkLayer1)
		Me.grpLayers.Controls.Add(Me.chkLayer19)
		Me.grpLayers.Controls.Add(Me.chkLayer0)
		Me.grpLayers.Name = "grpLayers"
		'
		'
		'
		Me.grpLayers.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.grpLayers.Style.BackColorGradientAngle = 90
		Me.grpLayers.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.grpLayers.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.grpLayers.Style.BorderBottomWidth = 1
		Me.grpLayers.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.grpLayers.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.grpLayers.Style.BorderLeftWidth = 1
		Me.grpLayers.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.grpLayers.Style.BorderRightWidth = 1
		Me.grpLayers.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.grpLayers.Style.BorderTopWidth = 1
		Me.grpLayers.Style.CornerDiameter = 4
		Me.grpLayers.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
		Me.grpLayers.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
		Me.grpLayers.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.grpLayers.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
		'
		'
		'
		Me.grpLayers.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
		'
		'
		'
		Me.grpLayers.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
		'
		'chkLayer18
		'
		resources.ApplyResources(Me.chkLayer18, "chkLayer18")
		Me.chkLayer18.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer18.Checked = True
		Me.chkLayer18.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer18.CheckValue = "Y"
		Me.chkLayer18.Name = "chkLayer18"
		Me.chkLayer18.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer17
		'
		resources.ApplyResources(Me.chkLayer17, "chkLayer17")
		Me.chkLayer17.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer17.Checked = True
		Me.chkLayer17.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer17.CheckValue = "Y"
		Me.chkLayer17.Name = "chkLayer17"
		Me.chkLayer17.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer16
		'
		resources.ApplyResources(Me.chkLayer16, "chkLayer16")
		Me.chkLayer16.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer16.Checked = True
		Me.chkLayer16.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer16.CheckValue = "Y"
		Me.chkLayer16.Name = "chkLayer16"
		Me.chkLayer16.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer15
		'
		resources.ApplyResources(Me.chkLayer15, "chkLayer15")
		Me.chkLayer15.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer15.Checked = True
		Me.chkLayer15.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer15.CheckValue = "Y"
		Me.chkLayer15.Name = "chkLayer15"
		Me.chkLayer15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer14
		'
		resources.ApplyResources(Me.chkLayer14, "chkLayer14")
		Me.chkLayer14.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer14.Checked = True
		Me.chkLayer14.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer14.CheckValue = "Y"
		Me.chkLayer14.Name = "chkLayer14"
		Me.chkLayer14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer13
		'
		resources.ApplyResources(Me.chkLayer13, "chkLayer13")
		Me.chkLayer13.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer13.Checked = True
		Me.chkLayer13.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer13.CheckValue = "Y"
		Me.chkLayer13.Name = "chkLayer13"
		Me.chkLayer13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer12
		'
		resources.ApplyResources(Me.chkLayer12, "chkLayer12")
		Me.chkLayer12.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer12.Checked = True
		Me.chkLayer12.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer12.CheckValue = "Y"
		Me.chkLayer12.Name = "chkLayer12"
		Me.chkLayer12.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer11
		'
		resources.ApplyResources(Me.chkLayer11, "chkLayer11")
		Me.chkLayer11.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer11.Checked = True
		Me.chkLayer11.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer11.CheckValue = "Y"
		Me.chkLayer11.Name = "chkLayer11"
		Me.chkLayer11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer10
		'
		resources.ApplyResources(Me.chkLayer10, "chkLayer10")
		Me.chkLayer10.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer10.Checked = True
		Me.chkLayer10.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer10.CheckValue = "Y"
		Me.chkLayer10.Name = "chkLayer10"
		Me.chkLayer10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer9
		'
		resources.ApplyResources(Me.chkLayer9, "chkLayer9")
		Me.chkLayer9.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer9.Checked = True
		Me.chkLayer9.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer9.CheckValue = "Y"
		Me.chkLayer9.Name = "chkLayer9"
		Me.chkLayer9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer8
		'
		resources.ApplyResources(Me.chkLayer8, "chkLayer8")
		Me.chkLayer8.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer8.Checked = True
		Me.chkLayer8.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer8.CheckValue = "Y"
		Me.chkLayer8.Name = "chkLayer8"
		Me.chkLayer8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer5
		'
		resources.ApplyResources(Me.chkLayer5, "chkLayer5")
		Me.chkLayer5.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer5.Checked = True
		Me.chkLayer5.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer5.CheckValue = "Y"
		Me.chkLayer5.Name = "chkLayer5"
		Me.chkLayer5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer7
		'
		resources.ApplyResources(Me.chkLayer7, "chkLayer7")
		Me.chkLayer7.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer7.Checked = True
		Me.chkLayer7.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer7.CheckValue = "Y"
		Me.chkLayer7.Name = "chkLayer7"
		Me.chkLayer7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer6
		'
		resources.ApplyResources(Me.chkLayer6, "chkLayer6")
		Me.chkLayer6.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer6.Checked = True
		Me.chkLayer6.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer6.CheckValue = "Y"
		Me.chkLayer6.Name = "chkLayer6"
		Me.chkLayer6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer4
		'
		resources.ApplyResources(Me.chkLayer4, "chkLayer4")
		Me.chkLayer4.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer4.Checked = True
		Me.chkLayer4.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer4.CheckValue = "Y"
		Me.chkLayer4.Name = "chkLayer4"
		Me.chkLayer4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer3
		'
		resources.ApplyResources(Me.chkLayer3, "chkLayer3")
		Me.chkLayer3.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer3.Checked = True
		Me.chkLayer3.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer3.CheckValue = "Y"
		Me.chkLayer3.Name = "chkLayer3"
		Me.chkLayer3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer2
		'
		resources.ApplyResources(Me.chkLayer2, "chkLayer2")
		Me.chkLayer2.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer2.Checked = True
		Me.chkLayer2.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer2.CheckValue = "Y"
		Me.chkLayer2.Name = "chkLayer2"
		Me.chkLayer2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer1
		'
		resources.ApplyResources(Me.chkLayer1, "chkLayer1")
		Me.chkLayer1.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer1.Checked = True
		Me.chkLayer1.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer1.CheckValue = "Y"
		Me.chkLayer1.Name = "chkLayer1"
		Me.chkLayer1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer19
		'
		resources.ApplyResources(Me.chkLayer19, "chkLayer19")
		Me.chkLayer19.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer19.Checked = True
		Me.chkLayer19.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer19.CheckValue = "Y"
		Me.chkLayer19.Name = "chkLayer19"
		Me.chkLayer19.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'chkLayer0
		'
		resources.ApplyResources(Me.chkLayer0, "chkLayer0")
		Me.chkLayer0.BackColor = System.Drawing.Color.Transparent
		'
		'
		'
		Me.chkLayer0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkLayer0.Checked = True
		Me.chkLayer0.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkLayer0.CheckValue = "Y"
		Me.chkLayer0.Name = "chkLayer0"
		Me.chkLayer0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'cmdSelectAllElements
		'
		resources.ApplyResources(Me.cmdSelectAllElements, "cmdSelectAllElements")
		Me.cmdSelectAllElements.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.cmdSelectAllElements.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.cmdSelectAllElements.Name = "cmdSelectAllElements"
		Me.cmdSelectAllElements.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'cmdSelectNoElements
		'
		resources.ApplyResources(Me.cmdSelectNoElements, "cmdSelectNoElements")
		Me.cmdSelectNoElements.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.cmdSelectNoElements.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.cmdSelectNoElements.Name = "cmdSelectNoElements"
		Me.cmdSelectNoElements.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'cmdSelectNoLayers
		'
		resources.ApplyResources(Me.cmdSelectNoLayers, "cmdSelectNoLayers")
		Me.cmdSelectNoLayers.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.cmdSelectNoLayers.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.cmdSelectNoLayers.Name = "cmdSelectNoLayers"
		Me.cmdSelectNoLayers.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'cmdSelectAllLayers
		'
		resources.ApplyResources(Me.cmdSelectAllLayers, "cmdSelectAllLayers")
		Me.cmdSelectAllLayers.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.cmdSelectAllLayers.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.cmdSelectAllLayers.Name = "cmdSelectAllLayers"
		Me.cmdSelectAllLayers.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'cmdMatchScreen
		'
		resources.ApplyResources(Me.cmdMatchScreen, "cmdMatchScreen")
		Me.cmdMatchScreen.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.cmdMatchScreen.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.cmdMatchScreen.Name = "cmdMatchScreen"
		Me.cmdMatchScreen.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		'
		'frmPrintItems
		'
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdMatchScreen)
		Me.Controls.Add(Me.cmdSelectNoLayers)
		Me.Controls.Add(Me.cmdSelectAllLayers)
		Me.Controls.Add(Me.cmdSelectNoElements)
		Me.Controls.Add(Me.cmdSelectAllElements)
		Me.Controls.Add(Me.grpLayers)
		Me.Controls.Add(Me.grpItems)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.DoubleBuffered = True
		Me.EnableGlass = False
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmPrintItems"
		Me.grpItems.ResumeLayout(False)
		CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpLayers.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
	Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
	Friend WithEvents grpItems As DevComponents.DotNetBar.Controls.GroupPanel
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents grpLayers As DevComponents.DotNetBar.Controls.GroupPanel
	Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
	Friend WithEvents chkItem0 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem11 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem10 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem9 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem8 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem7 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem6 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem5 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem4 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem3 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem2 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkItem1 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer10 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer9 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer8 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer5 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer7 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer6 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer4 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer3 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer2 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer1 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer19 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer18 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer17 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer16 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer15 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer14 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer13 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer12 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer11 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents chkLayer0 As DevComponents.DotNetBar.Controls.CheckBoxX
	Friend WithEvents cmdSelectAllElements As DevComponents.DotNetBar.ButtonX
	Friend WithEvents cmdSelectNoElements As DevComponents.DotNetBar.ButtonX
	Friend WithEvents cmdSelectNoLayers As DevComponents.DotNetBar.ButtonX
	Friend WithEvents cmdSelectAllLayers As DevComponents.DotNetBar.ButtonX
	Friend WithEvents cmdMatchScreen As DevComponents.DotNetBar.ButtonX
End Class
