<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLayers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLayers))
        Me.swv1 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swl1 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.li1 = New DevComponents.DotNetBar.LabelX()
        Me.name1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.name2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li2 = New DevComponents.DotNetBar.LabelX()
        Me.swl2 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv2 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.name3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li3 = New DevComponents.DotNetBar.LabelX()
        Me.swl3 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv3 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.name4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li4 = New DevComponents.DotNetBar.LabelX()
        Me.swl4 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv4 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.name5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li5 = New DevComponents.DotNetBar.LabelX()
        Me.swl5 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv5 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.name6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li6 = New DevComponents.DotNetBar.LabelX()
        Me.swl6 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv6 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.name7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li7 = New DevComponents.DotNetBar.LabelX()
        Me.swl7 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv7 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.name8 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li8 = New DevComponents.DotNetBar.LabelX()
        Me.swl8 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv8 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.name9 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li9 = New DevComponents.DotNetBar.LabelX()
        Me.swl9 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv9 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.name10 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li10 = New DevComponents.DotNetBar.LabelX()
        Me.swl10 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv10 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.name11 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li11 = New DevComponents.DotNetBar.LabelX()
        Me.swl11 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv11 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.name12 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li12 = New DevComponents.DotNetBar.LabelX()
        Me.swl12 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv12 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.name13 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li13 = New DevComponents.DotNetBar.LabelX()
        Me.swl13 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv13 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.name14 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li14 = New DevComponents.DotNetBar.LabelX()
        Me.swl14 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv14 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.name15 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li15 = New DevComponents.DotNetBar.LabelX()
        Me.swl15 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv15 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.name16 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li16 = New DevComponents.DotNetBar.LabelX()
        Me.swl16 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv16 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX()
        Me.name17 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li17 = New DevComponents.DotNetBar.LabelX()
        Me.swl17 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv17 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX41 = New DevComponents.DotNetBar.LabelX()
        Me.name18 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li18 = New DevComponents.DotNetBar.LabelX()
        Me.swl18 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv18 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX43 = New DevComponents.DotNetBar.LabelX()
        Me.name19 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li19 = New DevComponents.DotNetBar.LabelX()
        Me.swl19 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv19 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LabelX45 = New DevComponents.DotNetBar.LabelX()
        Me.name20 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.li20 = New DevComponents.DotNetBar.LabelX()
        Me.swl20 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.swv20 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdUnlockAll = New DevComponents.DotNetBar.ButtonX()
        Me.cmdLockAll = New DevComponents.DotNetBar.ButtonX()
        Me.col20 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col19 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col18 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col17 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col16 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col15 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col14 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col13 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col12 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col11 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col10 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col9 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col8 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col7 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col6 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col5 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col4 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col3 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col2 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.col1 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSaveAsDefault = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'swv1
        '
        resources.ApplyResources(Me.swv1, "swv1")
        '
        '
        '
        Me.swv1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv1.FocusCuesEnabled = False
        Me.swv1.Name = "swv1"
        Me.swv1.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv1.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swl1
        '
        resources.ApplyResources(Me.swl1, "swl1")
        '
        '
        '
        Me.swl1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl1.FocusCuesEnabled = False
        Me.swl1.Name = "swl1"
        Me.swl1.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl1.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX1
        '
        resources.ApplyResources(Me.LabelX1, "LabelX1")
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX2
        '
        resources.ApplyResources(Me.LabelX2, "LabelX2")
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX3
        '
        resources.ApplyResources(Me.LabelX3, "LabelX3")
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX4
        '
        resources.ApplyResources(Me.LabelX4, "LabelX4")
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX5
        '
        resources.ApplyResources(Me.LabelX5, "LabelX5")
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX6
        '
        resources.ApplyResources(Me.LabelX6, "LabelX6")
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'li1
        '
        resources.ApplyResources(Me.li1, "li1")
        '
        '
        '
        Me.li1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li1.Name = "li1"
        Me.li1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name1
        '
        resources.ApplyResources(Me.name1, "name1")
        '
        '
        '
        Me.name1.Border.Class = "TextBoxBorder"
        Me.name1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name1.ButtonCustom.DisplayPosition = CType(resources.GetObject("name1.ButtonCustom.DisplayPosition"), Integer)
        Me.name1.ButtonCustom.Image = CType(resources.GetObject("name1.ButtonCustom.Image"), System.Drawing.Image)
        Me.name1.ButtonCustom.Text = resources.GetString("name1.ButtonCustom.Text")
        Me.name1.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name1.ButtonCustom2.DisplayPosition"), Integer)
        Me.name1.ButtonCustom2.Image = CType(resources.GetObject("name1.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name1.ButtonCustom2.Text = resources.GetString("name1.ButtonCustom2.Text")
        Me.name1.Name = "name1"
        '
        'LabelX8
        '
        resources.ApplyResources(Me.LabelX8, "LabelX8")
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'LabelX9
        '
        resources.ApplyResources(Me.LabelX9, "LabelX9")
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name2
        '
        resources.ApplyResources(Me.name2, "name2")
        '
        '
        '
        Me.name2.Border.Class = "TextBoxBorder"
        Me.name2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name2.ButtonCustom.DisplayPosition = CType(resources.GetObject("name2.ButtonCustom.DisplayPosition"), Integer)
        Me.name2.ButtonCustom.Image = CType(resources.GetObject("name2.ButtonCustom.Image"), System.Drawing.Image)
        Me.name2.ButtonCustom.Text = resources.GetString("name2.ButtonCustom.Text")
        Me.name2.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name2.ButtonCustom2.DisplayPosition"), Integer)
        Me.name2.ButtonCustom2.Image = CType(resources.GetObject("name2.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name2.ButtonCustom2.Text = resources.GetString("name2.ButtonCustom2.Text")
        Me.name2.Name = "name2"
        '
        'li2
        '
        resources.ApplyResources(Me.li2, "li2")
        '
        '
        '
        Me.li2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li2.Name = "li2"
        Me.li2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl2
        '
        resources.ApplyResources(Me.swl2, "swl2")
        '
        '
        '
        Me.swl2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl2.FocusCuesEnabled = False
        Me.swl2.Name = "swl2"
        Me.swl2.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl2.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv2
        '
        resources.ApplyResources(Me.swv2, "swv2")
        '
        '
        '
        Me.swv2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv2.FocusCuesEnabled = False
        Me.swv2.Name = "swv2"
        Me.swv2.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv2.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX11
        '
        resources.ApplyResources(Me.LabelX11, "LabelX11")
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name3
        '
        resources.ApplyResources(Me.name3, "name3")
        '
        '
        '
        Me.name3.Border.Class = "TextBoxBorder"
        Me.name3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name3.ButtonCustom.DisplayPosition = CType(resources.GetObject("name3.ButtonCustom.DisplayPosition"), Integer)
        Me.name3.ButtonCustom.Image = CType(resources.GetObject("name3.ButtonCustom.Image"), System.Drawing.Image)
        Me.name3.ButtonCustom.Text = resources.GetString("name3.ButtonCustom.Text")
        Me.name3.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name3.ButtonCustom2.DisplayPosition"), Integer)
        Me.name3.ButtonCustom2.Image = CType(resources.GetObject("name3.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name3.ButtonCustom2.Text = resources.GetString("name3.ButtonCustom2.Text")
        Me.name3.Name = "name3"
        '
        'li3
        '
        resources.ApplyResources(Me.li3, "li3")
        '
        '
        '
        Me.li3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li3.Name = "li3"
        Me.li3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl3
        '
        resources.ApplyResources(Me.swl3, "swl3")
        '
        '
        '
        Me.swl3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl3.FocusCuesEnabled = False
        Me.swl3.Name = "swl3"
        Me.swl3.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl3.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv3
        '
        resources.ApplyResources(Me.swv3, "swv3")
        '
        '
        '
        Me.swv3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv3.FocusCuesEnabled = False
        Me.swv3.Name = "swv3"
        Me.swv3.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv3.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX13
        '
        resources.ApplyResources(Me.LabelX13, "LabelX13")
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name4
        '
        resources.ApplyResources(Me.name4, "name4")
        '
        '
        '
        Me.name4.Border.Class = "TextBoxBorder"
        Me.name4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name4.ButtonCustom.DisplayPosition = CType(resources.GetObject("name4.ButtonCustom.DisplayPosition"), Integer)
        Me.name4.ButtonCustom.Image = CType(resources.GetObject("name4.ButtonCustom.Image"), System.Drawing.Image)
        Me.name4.ButtonCustom.Text = resources.GetString("name4.ButtonCustom.Text")
        Me.name4.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name4.ButtonCustom2.DisplayPosition"), Integer)
        Me.name4.ButtonCustom2.Image = CType(resources.GetObject("name4.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name4.ButtonCustom2.Text = resources.GetString("name4.ButtonCustom2.Text")
        Me.name4.Name = "name4"
        '
        'li4
        '
        resources.ApplyResources(Me.li4, "li4")
        '
        '
        '
        Me.li4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li4.Name = "li4"
        Me.li4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl4
        '
        resources.ApplyResources(Me.swl4, "swl4")
        '
        '
        '
        Me.swl4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl4.FocusCuesEnabled = False
        Me.swl4.Name = "swl4"
        Me.swl4.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl4.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv4
        '
        resources.ApplyResources(Me.swv4, "swv4")
        '
        '
        '
        Me.swv4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv4.FocusCuesEnabled = False
        Me.swv4.Name = "swv4"
        Me.swv4.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv4.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX15
        '
        resources.ApplyResources(Me.LabelX15, "LabelX15")
        '
        '
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name5
        '
        resources.ApplyResources(Me.name5, "name5")
        '
        '
        '
        Me.name5.Border.Class = "TextBoxBorder"
        Me.name5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name5.ButtonCustom.DisplayPosition = CType(resources.GetObject("name5.ButtonCustom.DisplayPosition"), Integer)
        Me.name5.ButtonCustom.Image = CType(resources.GetObject("name5.ButtonCustom.Image"), System.Drawing.Image)
        Me.name5.ButtonCustom.Text = resources.GetString("name5.ButtonCustom.Text")
        Me.name5.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name5.ButtonCustom2.DisplayPosition"), Integer)
        Me.name5.ButtonCustom2.Image = CType(resources.GetObject("name5.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name5.ButtonCustom2.Text = resources.GetString("name5.ButtonCustom2.Text")
        Me.name5.Name = "name5"
        '
        'li5
        '
        resources.ApplyResources(Me.li5, "li5")
        '
        '
        '
        Me.li5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li5.Name = "li5"
        Me.li5.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl5
        '
        resources.ApplyResources(Me.swl5, "swl5")
        '
        '
        '
        Me.swl5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl5.FocusCuesEnabled = False
        Me.swl5.Name = "swl5"
        Me.swl5.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl5.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv5
        '
        resources.ApplyResources(Me.swv5, "swv5")
        '
        '
        '
        Me.swv5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv5.FocusCuesEnabled = False
        Me.swv5.Name = "swv5"
        Me.swv5.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv5.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX17
        '
        resources.ApplyResources(Me.LabelX17, "LabelX17")
        '
        '
        '
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name6
        '
        resources.ApplyResources(Me.name6, "name6")
        '
        '
        '
        Me.name6.Border.Class = "TextBoxBorder"
        Me.name6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name6.ButtonCustom.DisplayPosition = CType(resources.GetObject("name6.ButtonCustom.DisplayPosition"), Integer)
        Me.name6.ButtonCustom.Image = CType(resources.GetObject("name6.ButtonCustom.Image"), System.Drawing.Image)
        Me.name6.ButtonCustom.Text = resources.GetString("name6.ButtonCustom.Text")
        Me.name6.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name6.ButtonCustom2.DisplayPosition"), Integer)
        Me.name6.ButtonCustom2.Image = CType(resources.GetObject("name6.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name6.ButtonCustom2.Text = resources.GetString("name6.ButtonCustom2.Text")
        Me.name6.Name = "name6"
        '
        'li6
        '
        resources.ApplyResources(Me.li6, "li6")
        '
        '
        '
        Me.li6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li6.Name = "li6"
        Me.li6.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl6
        '
        resources.ApplyResources(Me.swl6, "swl6")
        '
        '
        '
        Me.swl6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl6.FocusCuesEnabled = False
        Me.swl6.Name = "swl6"
        Me.swl6.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl6.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv6
        '
        resources.ApplyResources(Me.swv6, "swv6")
        '
        '
        '
        Me.swv6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv6.FocusCuesEnabled = False
        Me.swv6.Name = "swv6"
        Me.swv6.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv6.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX19
        '
        resources.ApplyResources(Me.LabelX19, "LabelX19")
        '
        '
        '
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name7
        '
        resources.ApplyResources(Me.name7, "name7")
        '
        '
        '
        Me.name7.Border.Class = "TextBoxBorder"
        Me.name7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name7.ButtonCustom.DisplayPosition = CType(resources.GetObject("name7.ButtonCustom.DisplayPosition"), Integer)
        Me.name7.ButtonCustom.Image = CType(resources.GetObject("name7.ButtonCustom.Image"), System.Drawing.Image)
        Me.name7.ButtonCustom.Text = resources.GetString("name7.ButtonCustom.Text")
        Me.name7.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name7.ButtonCustom2.DisplayPosition"), Integer)
        Me.name7.ButtonCustom2.Image = CType(resources.GetObject("name7.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name7.ButtonCustom2.Text = resources.GetString("name7.ButtonCustom2.Text")
        Me.name7.Name = "name7"
        '
        'li7
        '
        resources.ApplyResources(Me.li7, "li7")
        '
        '
        '
        Me.li7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li7.Name = "li7"
        Me.li7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl7
        '
        resources.ApplyResources(Me.swl7, "swl7")
        '
        '
        '
        Me.swl7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl7.FocusCuesEnabled = False
        Me.swl7.Name = "swl7"
        Me.swl7.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl7.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv7
        '
        resources.ApplyResources(Me.swv7, "swv7")
        '
        '
        '
        Me.swv7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv7.FocusCuesEnabled = False
        Me.swv7.Name = "swv7"
        Me.swv7.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv7.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX21
        '
        resources.ApplyResources(Me.LabelX21, "LabelX21")
        '
        '
        '
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name8
        '
        resources.ApplyResources(Me.name8, "name8")
        '
        '
        '
        Me.name8.Border.Class = "TextBoxBorder"
        Me.name8.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name8.ButtonCustom.DisplayPosition = CType(resources.GetObject("name8.ButtonCustom.DisplayPosition"), Integer)
        Me.name8.ButtonCustom.Image = CType(resources.GetObject("name8.ButtonCustom.Image"), System.Drawing.Image)
        Me.name8.ButtonCustom.Text = resources.GetString("name8.ButtonCustom.Text")
        Me.name8.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name8.ButtonCustom2.DisplayPosition"), Integer)
        Me.name8.ButtonCustom2.Image = CType(resources.GetObject("name8.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name8.ButtonCustom2.Text = resources.GetString("name8.ButtonCustom2.Text")
        Me.name8.Name = "name8"
        '
        'li8
        '
        resources.ApplyResources(Me.li8, "li8")
        '
        '
        '
        Me.li8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li8.Name = "li8"
        Me.li8.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl8
        '
        resources.ApplyResources(Me.swl8, "swl8")
        '
        '
        '
        Me.swl8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl8.FocusCuesEnabled = False
        Me.swl8.Name = "swl8"
        Me.swl8.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl8.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv8
        '
        resources.ApplyResources(Me.swv8, "swv8")
        '
        '
        '
        Me.swv8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv8.FocusCuesEnabled = False
        Me.swv8.Name = "swv8"
        Me.swv8.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv8.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX23
        '
        resources.ApplyResources(Me.LabelX23, "LabelX23")
        '
        '
        '
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name9
        '
        resources.ApplyResources(Me.name9, "name9")
        '
        '
        '
        Me.name9.Border.Class = "TextBoxBorder"
        Me.name9.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name9.ButtonCustom.DisplayPosition = CType(resources.GetObject("name9.ButtonCustom.DisplayPosition"), Integer)
        Me.name9.ButtonCustom.Image = CType(resources.GetObject("name9.ButtonCustom.Image"), System.Drawing.Image)
        Me.name9.ButtonCustom.Text = resources.GetString("name9.ButtonCustom.Text")
        Me.name9.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name9.ButtonCustom2.DisplayPosition"), Integer)
        Me.name9.ButtonCustom2.Image = CType(resources.GetObject("name9.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name9.ButtonCustom2.Text = resources.GetString("name9.ButtonCustom2.Text")
        Me.name9.Name = "name9"
        '
        'li9
        '
        resources.ApplyResources(Me.li9, "li9")
        '
        '
        '
        Me.li9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li9.Name = "li9"
        Me.li9.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl9
        '
        resources.ApplyResources(Me.swl9, "swl9")
        '
        '
        '
        Me.swl9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl9.FocusCuesEnabled = False
        Me.swl9.Name = "swl9"
        Me.swl9.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl9.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv9
        '
        resources.ApplyResources(Me.swv9, "swv9")
        '
        '
        '
        Me.swv9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv9.FocusCuesEnabled = False
        Me.swv9.Name = "swv9"
        Me.swv9.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv9.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX25
        '
        resources.ApplyResources(Me.LabelX25, "LabelX25")
        '
        '
        '
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name10
        '
        resources.ApplyResources(Me.name10, "name10")
        '
        '
        '
        Me.name10.Border.Class = "TextBoxBorder"
        Me.name10.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name10.ButtonCustom.DisplayPosition = CType(resources.GetObject("name10.ButtonCustom.DisplayPosition"), Integer)
        Me.name10.ButtonCustom.Image = CType(resources.GetObject("name10.ButtonCustom.Image"), System.Drawing.Image)
        Me.name10.ButtonCustom.Text = resources.GetString("name10.ButtonCustom.Text")
        Me.name10.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name10.ButtonCustom2.DisplayPosition"), Integer)
        Me.name10.ButtonCustom2.Image = CType(resources.GetObject("name10.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name10.ButtonCustom2.Text = resources.GetString("name10.ButtonCustom2.Text")
        Me.name10.Name = "name10"
        '
        'li10
        '
        resources.ApplyResources(Me.li10, "li10")
        '
        '
        '
        Me.li10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li10.Name = "li10"
        Me.li10.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl10
        '
        resources.ApplyResources(Me.swl10, "swl10")
        '
        '
        '
        Me.swl10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl10.FocusCuesEnabled = False
        Me.swl10.Name = "swl10"
        Me.swl10.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl10.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv10
        '
        resources.ApplyResources(Me.swv10, "swv10")
        '
        '
        '
        Me.swv10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv10.FocusCuesEnabled = False
        Me.swv10.Name = "swv10"
        Me.swv10.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv10.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX27
        '
        resources.ApplyResources(Me.LabelX27, "LabelX27")
        '
        '
        '
        Me.LabelX27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name11
        '
        resources.ApplyResources(Me.name11, "name11")
        '
        '
        '
        Me.name11.Border.Class = "TextBoxBorder"
        Me.name11.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name11.ButtonCustom.DisplayPosition = CType(resources.GetObject("name11.ButtonCustom.DisplayPosition"), Integer)
        Me.name11.ButtonCustom.Image = CType(resources.GetObject("name11.ButtonCustom.Image"), System.Drawing.Image)
        Me.name11.ButtonCustom.Text = resources.GetString("name11.ButtonCustom.Text")
        Me.name11.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name11.ButtonCustom2.DisplayPosition"), Integer)
        Me.name11.ButtonCustom2.Image = CType(resources.GetObject("name11.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name11.ButtonCustom2.Text = resources.GetString("name11.ButtonCustom2.Text")
        Me.name11.Name = "name11"
        '
        'li11
        '
        resources.ApplyResources(Me.li11, "li11")
        '
        '
        '
        Me.li11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li11.Name = "li11"
        Me.li11.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl11
        '
        resources.ApplyResources(Me.swl11, "swl11")
        '
        '
        '
        Me.swl11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl11.FocusCuesEnabled = False
        Me.swl11.Name = "swl11"
        Me.swl11.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl11.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv11
        '
        resources.ApplyResources(Me.swv11, "swv11")
        '
        '
        '
        Me.swv11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv11.FocusCuesEnabled = False
        Me.swv11.Name = "swv11"
        Me.swv11.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv11.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX29
        '
        resources.ApplyResources(Me.LabelX29, "LabelX29")
        '
        '
        '
        Me.LabelX29.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name12
        '
        resources.ApplyResources(Me.name12, "name12")
        '
        '
        '
        Me.name12.Border.Class = "TextBoxBorder"
        Me.name12.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name12.ButtonCustom.DisplayPosition = CType(resources.GetObject("name12.ButtonCustom.DisplayPosition"), Integer)
        Me.name12.ButtonCustom.Image = CType(resources.GetObject("name12.ButtonCustom.Image"), System.Drawing.Image)
        Me.name12.ButtonCustom.Text = resources.GetString("name12.ButtonCustom.Text")
        Me.name12.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name12.ButtonCustom2.DisplayPosition"), Integer)
        Me.name12.ButtonCustom2.Image = CType(resources.GetObject("name12.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name12.ButtonCustom2.Text = resources.GetString("name12.ButtonCustom2.Text")
        Me.name12.Name = "name12"
        '
        'li12
        '
        resources.ApplyResources(Me.li12, "li12")
        '
        '
        '
        Me.li12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li12.Name = "li12"
        Me.li12.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl12
        '
        resources.ApplyResources(Me.swl12, "swl12")
        '
        '
        '
        Me.swl12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl12.FocusCuesEnabled = False
        Me.swl12.Name = "swl12"
        Me.swl12.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl12.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl12.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv12
        '
        resources.ApplyResources(Me.swv12, "swv12")
        '
        '
        '
        Me.swv12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv12.FocusCuesEnabled = False
        Me.swv12.Name = "swv12"
        Me.swv12.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv12.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv12.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX31
        '
        resources.ApplyResources(Me.LabelX31, "LabelX31")
        '
        '
        '
        Me.LabelX31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name13
        '
        resources.ApplyResources(Me.name13, "name13")
        '
        '
        '
        Me.name13.Border.Class = "TextBoxBorder"
        Me.name13.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name13.ButtonCustom.DisplayPosition = CType(resources.GetObject("name13.ButtonCustom.DisplayPosition"), Integer)
        Me.name13.ButtonCustom.Image = CType(resources.GetObject("name13.ButtonCustom.Image"), System.Drawing.Image)
        Me.name13.ButtonCustom.Text = resources.GetString("name13.ButtonCustom.Text")
        Me.name13.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name13.ButtonCustom2.DisplayPosition"), Integer)
        Me.name13.ButtonCustom2.Image = CType(resources.GetObject("name13.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name13.ButtonCustom2.Text = resources.GetString("name13.ButtonCustom2.Text")
        Me.name13.Name = "name13"
        '
        'li13
        '
        resources.ApplyResources(Me.li13, "li13")
        '
        '
        '
        Me.li13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li13.Name = "li13"
        Me.li13.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl13
        '
        resources.ApplyResources(Me.swl13, "swl13")
        '
        '
        '
        Me.swl13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl13.FocusCuesEnabled = False
        Me.swl13.Name = "swl13"
        Me.swl13.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl13.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv13
        '
        resources.ApplyResources(Me.swv13, "swv13")
        '
        '
        '
        Me.swv13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv13.FocusCuesEnabled = False
        Me.swv13.Name = "swv13"
        Me.swv13.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv13.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX33
        '
        resources.ApplyResources(Me.LabelX33, "LabelX33")
        '
        '
        '
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name14
        '
        resources.ApplyResources(Me.name14, "name14")
        '
        '
        '
        Me.name14.Border.Class = "TextBoxBorder"
        Me.name14.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name14.ButtonCustom.DisplayPosition = CType(resources.GetObject("name14.ButtonCustom.DisplayPosition"), Integer)
        Me.name14.ButtonCustom.Image = CType(resources.GetObject("name14.ButtonCustom.Image"), System.Drawing.Image)
        Me.name14.ButtonCustom.Text = resources.GetString("name14.ButtonCustom.Text")
        Me.name14.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name14.ButtonCustom2.DisplayPosition"), Integer)
        Me.name14.ButtonCustom2.Image = CType(resources.GetObject("name14.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name14.ButtonCustom2.Text = resources.GetString("name14.ButtonCustom2.Text")
        Me.name14.Name = "name14"
        '
        'li14
        '
        resources.ApplyResources(Me.li14, "li14")
        '
        '
        '
        Me.li14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li14.Name = "li14"
        Me.li14.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl14
        '
        resources.ApplyResources(Me.swl14, "swl14")
        '
        '
        '
        Me.swl14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl14.FocusCuesEnabled = False
        Me.swl14.Name = "swl14"
        Me.swl14.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl14.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv14
        '
        resources.ApplyResources(Me.swv14, "swv14")
        '
        '
        '
        Me.swv14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv14.FocusCuesEnabled = False
        Me.swv14.Name = "swv14"
        Me.swv14.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv14.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX35
        '
        resources.ApplyResources(Me.LabelX35, "LabelX35")
        '
        '
        '
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name15
        '
        resources.ApplyResources(Me.name15, "name15")
        '
        '
        '
        Me.name15.Border.Class = "TextBoxBorder"
        Me.name15.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name15.ButtonCustom.DisplayPosition = CType(resources.GetObject("name15.ButtonCustom.DisplayPosition"), Integer)
        Me.name15.ButtonCustom.Image = CType(resources.GetObject("name15.ButtonCustom.Image"), System.Drawing.Image)
        Me.name15.ButtonCustom.Text = resources.GetString("name15.ButtonCustom.Text")
        Me.name15.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name15.ButtonCustom2.DisplayPosition"), Integer)
        Me.name15.ButtonCustom2.Image = CType(resources.GetObject("name15.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name15.ButtonCustom2.Text = resources.GetString("name15.ButtonCustom2.Text")
        Me.name15.Name = "name15"
        '
        'li15
        '
        resources.ApplyResources(Me.li15, "li15")
        '
        '
        '
        Me.li15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li15.Name = "li15"
        Me.li15.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl15
        '
        resources.ApplyResources(Me.swl15, "swl15")
        '
        '
        '
        Me.swl15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl15.FocusCuesEnabled = False
        Me.swl15.Name = "swl15"
        Me.swl15.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl15.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv15
        '
        resources.ApplyResources(Me.swv15, "swv15")
        '
        '
        '
        Me.swv15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv15.FocusCuesEnabled = False
        Me.swv15.Name = "swv15"
        Me.swv15.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv15.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX37
        '
        resources.ApplyResources(Me.LabelX37, "LabelX37")
        '
        '
        '
        Me.LabelX37.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name16
        '
        resources.ApplyResources(Me.name16, "name16")
        '
        '
        '
        Me.name16.Border.Class = "TextBoxBorder"
        Me.name16.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name16.ButtonCustom.DisplayPosition = CType(resources.GetObject("name16.ButtonCustom.DisplayPosition"), Integer)
        Me.name16.ButtonCustom.Image = CType(resources.GetObject("name16.ButtonCustom.Image"), System.Drawing.Image)
        Me.name16.ButtonCustom.Text = resources.GetString("name16.ButtonCustom.Text")
        Me.name16.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name16.ButtonCustom2.DisplayPosition"), Integer)
        Me.name16.ButtonCustom2.Image = CType(resources.GetObject("name16.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name16.ButtonCustom2.Text = resources.GetString("name16.ButtonCustom2.Text")
        Me.name16.Name = "name16"
        '
        'li16
        '
        resources.ApplyResources(Me.li16, "li16")
        '
        '
        '
        Me.li16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li16.Name = "li16"
        Me.li16.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl16
        '
        resources.ApplyResources(Me.swl16, "swl16")
        '
        '
        '
        Me.swl16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl16.FocusCuesEnabled = False
        Me.swl16.Name = "swl16"
        Me.swl16.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl16.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl16.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv16
        '
        resources.ApplyResources(Me.swv16, "swv16")
        '
        '
        '
        Me.swv16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv16.FocusCuesEnabled = False
        Me.swv16.Name = "swv16"
        Me.swv16.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv16.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv16.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX39
        '
        resources.ApplyResources(Me.LabelX39, "LabelX39")
        '
        '
        '
        Me.LabelX39.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX39.Name = "LabelX39"
        Me.LabelX39.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name17
        '
        resources.ApplyResources(Me.name17, "name17")
        '
        '
        '
        Me.name17.Border.Class = "TextBoxBorder"
        Me.name17.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name17.ButtonCustom.DisplayPosition = CType(resources.GetObject("name17.ButtonCustom.DisplayPosition"), Integer)
        Me.name17.ButtonCustom.Image = CType(resources.GetObject("name17.ButtonCustom.Image"), System.Drawing.Image)
        Me.name17.ButtonCustom.Text = resources.GetString("name17.ButtonCustom.Text")
        Me.name17.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name17.ButtonCustom2.DisplayPosition"), Integer)
        Me.name17.ButtonCustom2.Image = CType(resources.GetObject("name17.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name17.ButtonCustom2.Text = resources.GetString("name17.ButtonCustom2.Text")
        Me.name17.Name = "name17"
        '
        'li17
        '
        resources.ApplyResources(Me.li17, "li17")
        '
        '
        '
        Me.li17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li17.Name = "li17"
        Me.li17.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl17
        '
        resources.ApplyResources(Me.swl17, "swl17")
        '
        '
        '
        Me.swl17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl17.FocusCuesEnabled = False
        Me.swl17.Name = "swl17"
        Me.swl17.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl17.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl17.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv17
        '
        resources.ApplyResources(Me.swv17, "swv17")
        '
        '
        '
        Me.swv17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv17.FocusCuesEnabled = False
        Me.swv17.Name = "swv17"
        Me.swv17.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv17.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv17.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX41
        '
        resources.ApplyResources(Me.LabelX41, "LabelX41")
        '
        '
        '
        Me.LabelX41.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX41.Name = "LabelX41"
        Me.LabelX41.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name18
        '
        resources.ApplyResources(Me.name18, "name18")
        '
        '
        '
        Me.name18.Border.Class = "TextBoxBorder"
        Me.name18.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name18.ButtonCustom.DisplayPosition = CType(resources.GetObject("name18.ButtonCustom.DisplayPosition"), Integer)
        Me.name18.ButtonCustom.Image = CType(resources.GetObject("name18.ButtonCustom.Image"), System.Drawing.Image)
        Me.name18.ButtonCustom.Text = resources.GetString("name18.ButtonCustom.Text")
        Me.name18.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name18.ButtonCustom2.DisplayPosition"), Integer)
        Me.name18.ButtonCustom2.Image = CType(resources.GetObject("name18.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name18.ButtonCustom2.Text = resources.GetString("name18.ButtonCustom2.Text")
        Me.name18.Name = "name18"
        '
        'li18
        '
        resources.ApplyResources(Me.li18, "li18")
        '
        '
        '
        Me.li18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li18.Name = "li18"
        Me.li18.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl18
        '
        resources.ApplyResources(Me.swl18, "swl18")
        '
        '
        '
        Me.swl18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl18.FocusCuesEnabled = False
        Me.swl18.Name = "swl18"
        Me.swl18.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl18.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl18.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv18
        '
        resources.ApplyResources(Me.swv18, "swv18")
        '
        '
        '
        Me.swv18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv18.FocusCuesEnabled = False
        Me.swv18.Name = "swv18"
        Me.swv18.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv18.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv18.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX43
        '
        resources.ApplyResources(Me.LabelX43, "LabelX43")
        '
        '
        '
        Me.LabelX43.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX43.Name = "LabelX43"
        Me.LabelX43.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name19
        '
        resources.ApplyResources(Me.name19, "name19")
        '
        '
        '
        Me.name19.Border.Class = "TextBoxBorder"
        Me.name19.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name19.ButtonCustom.DisplayPosition = CType(resources.GetObject("name19.ButtonCustom.DisplayPosition"), Integer)
        Me.name19.ButtonCustom.Image = CType(resources.GetObject("name19.ButtonCustom.Image"), System.Drawing.Image)
        Me.name19.ButtonCustom.Text = resources.GetString("name19.ButtonCustom.Text")
        Me.name19.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name19.ButtonCustom2.DisplayPosition"), Integer)
        Me.name19.ButtonCustom2.Image = CType(resources.GetObject("name19.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name19.ButtonCustom2.Text = resources.GetString("name19.ButtonCustom2.Text")
        Me.name19.Name = "name19"
        '
        'li19
        '
        resources.ApplyResources(Me.li19, "li19")
        '
        '
        '
        Me.li19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li19.Name = "li19"
        Me.li19.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl19
        '
        resources.ApplyResources(Me.swl19, "swl19")
        '
        '
        '
        Me.swl19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl19.FocusCuesEnabled = False
        Me.swl19.Name = "swl19"
        Me.swl19.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl19.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl19.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv19
        '
        resources.ApplyResources(Me.swv19, "swv19")
        '
        '
        '
        Me.swv19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv19.FocusCuesEnabled = False
        Me.swv19.Name = "swv19"
        Me.swv19.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv19.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv19.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'LabelX45
        '
        resources.ApplyResources(Me.LabelX45, "LabelX45")
        '
        '
        '
        Me.LabelX45.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX45.Name = "LabelX45"
        Me.LabelX45.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'name20
        '
        resources.ApplyResources(Me.name20, "name20")
        '
        '
        '
        Me.name20.Border.Class = "TextBoxBorder"
        Me.name20.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.name20.ButtonCustom.DisplayPosition = CType(resources.GetObject("name20.ButtonCustom.DisplayPosition"), Integer)
        Me.name20.ButtonCustom.Image = CType(resources.GetObject("name20.ButtonCustom.Image"), System.Drawing.Image)
        Me.name20.ButtonCustom.Text = resources.GetString("name20.ButtonCustom.Text")
        Me.name20.ButtonCustom2.DisplayPosition = CType(resources.GetObject("name20.ButtonCustom2.DisplayPosition"), Integer)
        Me.name20.ButtonCustom2.Image = CType(resources.GetObject("name20.ButtonCustom2.Image"), System.Drawing.Image)
        Me.name20.ButtonCustom2.Text = resources.GetString("name20.ButtonCustom2.Text")
        Me.name20.Name = "name20"
        '
        'li20
        '
        resources.ApplyResources(Me.li20, "li20")
        '
        '
        '
        Me.li20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.li20.Name = "li20"
        Me.li20.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'swl20
        '
        resources.ApplyResources(Me.swl20, "swl20")
        '
        '
        '
        Me.swl20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swl20.FocusCuesEnabled = False
        Me.swl20.Name = "swl20"
        Me.swl20.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl20.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swl20.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'swv20
        '
        resources.ApplyResources(Me.swv20, "swv20")
        '
        '
        '
        Me.swv20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.swv20.FocusCuesEnabled = False
        Me.swv20.Name = "swv20"
        Me.swv20.OffBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv20.OnBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.swv20.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'cmdUnlockAll
        '
        resources.ApplyResources(Me.cmdUnlockAll, "cmdUnlockAll")
        Me.cmdUnlockAll.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdUnlockAll.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdUnlockAll.Image = Global.Forms.My.Resources.LaceResources.unlockall
        Me.cmdUnlockAll.ImageTextSpacing = 5
        Me.cmdUnlockAll.Name = "cmdUnlockAll"
        Me.cmdUnlockAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmdLockAll
        '
        resources.ApplyResources(Me.cmdLockAll, "cmdLockAll")
        Me.cmdLockAll.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdLockAll.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdLockAll.Image = Global.Forms.My.Resources.LaceResources.lockall
        Me.cmdLockAll.ImageTextSpacing = 5
        Me.cmdLockAll.Name = "cmdLockAll"
        Me.cmdLockAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col20
        '
        resources.ApplyResources(Me.col20, "col20")
        Me.col20.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col20.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col20.FocusCuesEnabled = False
        Me.col20.Image = CType(resources.GetObject("col20.Image"), System.Drawing.Image)
        Me.col20.Name = "col20"
        Me.col20.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col20.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col19
        '
        resources.ApplyResources(Me.col19, "col19")
        Me.col19.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col19.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col19.FocusCuesEnabled = False
        Me.col19.Image = CType(resources.GetObject("col19.Image"), System.Drawing.Image)
        Me.col19.Name = "col19"
        Me.col19.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col19.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col18
        '
        resources.ApplyResources(Me.col18, "col18")
        Me.col18.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col18.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col18.FocusCuesEnabled = False
        Me.col18.Image = CType(resources.GetObject("col18.Image"), System.Drawing.Image)
        Me.col18.Name = "col18"
        Me.col18.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col18.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col17
        '
        resources.ApplyResources(Me.col17, "col17")
        Me.col17.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col17.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col17.FocusCuesEnabled = False
        Me.col17.Image = CType(resources.GetObject("col17.Image"), System.Drawing.Image)
        Me.col17.Name = "col17"
        Me.col17.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col17.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col16
        '
        resources.ApplyResources(Me.col16, "col16")
        Me.col16.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col16.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col16.FocusCuesEnabled = False
        Me.col16.Image = CType(resources.GetObject("col16.Image"), System.Drawing.Image)
        Me.col16.Name = "col16"
        Me.col16.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col16.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col15
        '
        resources.ApplyResources(Me.col15, "col15")
        Me.col15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col15.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col15.FocusCuesEnabled = False
        Me.col15.Image = CType(resources.GetObject("col15.Image"), System.Drawing.Image)
        Me.col15.Name = "col15"
        Me.col15.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col14
        '
        resources.ApplyResources(Me.col14, "col14")
        Me.col14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col14.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col14.FocusCuesEnabled = False
        Me.col14.Image = CType(resources.GetObject("col14.Image"), System.Drawing.Image)
        Me.col14.Name = "col14"
        Me.col14.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col13
        '
        resources.ApplyResources(Me.col13, "col13")
        Me.col13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col13.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col13.FocusCuesEnabled = False
        Me.col13.Image = CType(resources.GetObject("col13.Image"), System.Drawing.Image)
        Me.col13.Name = "col13"
        Me.col13.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col12
        '
        resources.ApplyResources(Me.col12, "col12")
        Me.col12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col12.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col12.FocusCuesEnabled = False
        Me.col12.Image = CType(resources.GetObject("col12.Image"), System.Drawing.Image)
        Me.col12.Name = "col12"
        Me.col12.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col12.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col11
        '
        resources.ApplyResources(Me.col11, "col11")
        Me.col11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col11.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col11.FocusCuesEnabled = False
        Me.col11.Image = CType(resources.GetObject("col11.Image"), System.Drawing.Image)
        Me.col11.Name = "col11"
        Me.col11.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col11.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col10
        '
        resources.ApplyResources(Me.col10, "col10")
        Me.col10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col10.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col10.FocusCuesEnabled = False
        Me.col10.Image = CType(resources.GetObject("col10.Image"), System.Drawing.Image)
        Me.col10.Name = "col10"
        Me.col10.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col10.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col9
        '
        resources.ApplyResources(Me.col9, "col9")
        Me.col9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col9.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col9.FocusCuesEnabled = False
        Me.col9.Image = CType(resources.GetObject("col9.Image"), System.Drawing.Image)
        Me.col9.Name = "col9"
        Me.col9.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col9.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col8
        '
        resources.ApplyResources(Me.col8, "col8")
        Me.col8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col8.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col8.FocusCuesEnabled = False
        Me.col8.Image = CType(resources.GetObject("col8.Image"), System.Drawing.Image)
        Me.col8.Name = "col8"
        Me.col8.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col8.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col7
        '
        resources.ApplyResources(Me.col7, "col7")
        Me.col7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col7.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col7.FocusCuesEnabled = False
        Me.col7.Image = CType(resources.GetObject("col7.Image"), System.Drawing.Image)
        Me.col7.Name = "col7"
        Me.col7.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col7.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col6
        '
        resources.ApplyResources(Me.col6, "col6")
        Me.col6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col6.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col6.FocusCuesEnabled = False
        Me.col6.Image = CType(resources.GetObject("col6.Image"), System.Drawing.Image)
        Me.col6.Name = "col6"
        Me.col6.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col5
        '
        resources.ApplyResources(Me.col5, "col5")
        Me.col5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col5.FocusCuesEnabled = False
        Me.col5.Image = CType(resources.GetObject("col5.Image"), System.Drawing.Image)
        Me.col5.Name = "col5"
        Me.col5.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col4
        '
        resources.ApplyResources(Me.col4, "col4")
        Me.col4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col4.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col4.FocusCuesEnabled = False
        Me.col4.Image = CType(resources.GetObject("col4.Image"), System.Drawing.Image)
        Me.col4.Name = "col4"
        Me.col4.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col3
        '
        resources.ApplyResources(Me.col3, "col3")
        Me.col3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col3.FocusCuesEnabled = False
        Me.col3.Image = CType(resources.GetObject("col3.Image"), System.Drawing.Image)
        Me.col3.Name = "col3"
        Me.col3.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col2
        '
        resources.ApplyResources(Me.col2, "col2")
        Me.col2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col2.FocusCuesEnabled = False
        Me.col2.Image = CType(resources.GetObject("col2.Image"), System.Drawing.Image)
        Me.col2.Name = "col2"
        Me.col2.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'col1
        '
        resources.ApplyResources(Me.col1, "col1")
        Me.col1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.col1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.col1.FocusCuesEnabled = False
        Me.col1.Image = CType(resources.GetObject("col1.Image"), System.Drawing.Image)
        Me.col1.Name = "col1"
        Me.col1.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.col1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
        Me.cmdSaveAsDefault.Image = Global.Forms.My.Resources.LaceResources.save_sm
        Me.cmdSaveAsDefault.ImageTextSpacing = 5
        Me.cmdSaveAsDefault.Name = "cmdSaveAsDefault"
        Me.cmdSaveAsDefault.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'frmLayers
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdSaveAsDefault)
        Me.Controls.Add(Me.cmdUnlockAll)
        Me.Controls.Add(Me.cmdLockAll)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.LabelX45)
        Me.Controls.Add(Me.name20)
        Me.Controls.Add(Me.li20)
        Me.Controls.Add(Me.col20)
        Me.Controls.Add(Me.swl20)
        Me.Controls.Add(Me.swv20)
        Me.Controls.Add(Me.LabelX43)
        Me.Controls.Add(Me.name19)
        Me.Controls.Add(Me.li19)
        Me.Controls.Add(Me.col19)
        Me.Controls.Add(Me.swl19)
        Me.Controls.Add(Me.swv19)
        Me.Controls.Add(Me.LabelX41)
        Me.Controls.Add(Me.name18)
        Me.Controls.Add(Me.li18)
        Me.Controls.Add(Me.col18)
        Me.Controls.Add(Me.swl18)
        Me.Controls.Add(Me.swv18)
        Me.Controls.Add(Me.LabelX39)
        Me.Controls.Add(Me.name17)
        Me.Controls.Add(Me.li17)
        Me.Controls.Add(Me.col17)
        Me.Controls.Add(Me.swl17)
        Me.Controls.Add(Me.swv17)
        Me.Controls.Add(Me.LabelX37)
        Me.Controls.Add(Me.name16)
        Me.Controls.Add(Me.li16)
        Me.Controls.Add(Me.col16)
        Me.Controls.Add(Me.swl16)
        Me.Controls.Add(Me.swv16)
        Me.Controls.Add(Me.LabelX35)
        Me.Controls.Add(Me.name15)
        Me.Controls.Add(Me.li15)
        Me.Controls.Add(Me.col15)
        Me.Controls.Add(Me.swl15)
        Me.Controls.Add(Me.swv15)
        Me.Controls.Add(Me.LabelX33)
        Me.Controls.Add(Me.name14)
        Me.Controls.Add(Me.li14)
        Me.Controls.Add(Me.col14)
        Me.Controls.Add(Me.swl14)
        Me.Controls.Add(Me.swv14)
        Me.Controls.Add(Me.LabelX31)
        Me.Controls.Add(Me.name13)
        Me.Controls.Add(Me.li13)
        Me.Controls.Add(Me.col13)
        Me.Controls.Add(Me.swl13)
        Me.Controls.Add(Me.swv13)
        Me.Controls.Add(Me.LabelX29)
        Me.Controls.Add(Me.name12)
        Me.Controls.Add(Me.li12)
        Me.Controls.Add(Me.col12)
        Me.Controls.Add(Me.swl12)
        Me.Controls.Add(Me.swv12)
        Me.Controls.Add(Me.LabelX27)
        Me.Controls.Add(Me.name11)
        Me.Controls.Add(Me.li11)
        Me.Controls.Add(Me.col11)
        Me.Controls.Add(Me.swl11)
        Me.Controls.Add(Me.swv11)
        Me.Controls.Add(Me.LabelX25)
        Me.Controls.Add(Me.name10)
        Me.Controls.Add(Me.li10)
        Me.Controls.Add(Me.col10)
        Me.Controls.Add(Me.swl10)
        Me.Controls.Add(Me.swv10)
        Me.Controls.Add(Me.LabelX23)
        Me.Controls.Add(Me.name9)
        Me.Controls.Add(Me.li9)
        Me.Controls.Add(Me.col9)
        Me.Controls.Add(Me.swl9)
        Me.Controls.Add(Me.swv9)
        Me.Controls.Add(Me.LabelX21)
        Me.Controls.Add(Me.name8)
        Me.Controls.Add(Me.li8)
        Me.Controls.Add(Me.col8)
        Me.Controls.Add(Me.swl8)
        Me.Controls.Add(Me.swv8)
        Me.Controls.Add(Me.LabelX19)
        Me.Controls.Add(Me.name7)
        Me.Controls.Add(Me.li7)
        Me.Controls.Add(Me.col7)
        Me.Controls.Add(Me.swl7)
        Me.Controls.Add(Me.swv7)
        Me.Controls.Add(Me.LabelX17)
        Me.Controls.Add(Me.name6)
        Me.Controls.Add(Me.li6)
        Me.Controls.Add(Me.col6)
        Me.Controls.Add(Me.swl6)
        Me.Controls.Add(Me.swv6)
        Me.Controls.Add(Me.LabelX15)
        Me.Controls.Add(Me.name5)
        Me.Controls.Add(Me.li5)
        Me.Controls.Add(Me.col5)
        Me.Controls.Add(Me.swl5)
        Me.Controls.Add(Me.swv5)
        Me.Controls.Add(Me.LabelX13)
        Me.Controls.Add(Me.name4)
        Me.Controls.Add(Me.li4)
        Me.Controls.Add(Me.col4)
        Me.Controls.Add(Me.swl4)
        Me.Controls.Add(Me.swv4)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.name3)
        Me.Controls.Add(Me.li3)
        Me.Controls.Add(Me.col3)
        Me.Controls.Add(Me.swl3)
        Me.Controls.Add(Me.swv3)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.name2)
        Me.Controls.Add(Me.li2)
        Me.Controls.Add(Me.col2)
        Me.Controls.Add(Me.swl2)
        Me.Controls.Add(Me.swv2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.name1)
        Me.Controls.Add(Me.li1)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.col1)
        Me.Controls.Add(Me.swl1)
        Me.Controls.Add(Me.swv1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmLayers"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents swv1 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swl1 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents col1 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents li1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col2 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl2 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv2 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col3 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl3 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv3 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col4 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl4 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv4 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col5 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl5 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv5 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col6 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl6 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv6 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name7 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col7 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl7 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv7 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name8 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col8 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl8 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv8 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name9 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col9 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl9 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv9 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name10 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col10 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl10 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv10 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name11 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col11 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl11 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv11 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX29 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name12 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col12 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl12 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv12 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name13 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col13 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl13 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv13 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name14 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col14 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl14 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv14 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name15 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col15 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl15 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv15 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX37 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name16 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col16 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl16 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv16 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX39 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name17 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col17 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl17 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv17 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX41 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name18 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col18 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl18 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv18 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX43 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name19 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col19 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl19 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv19 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LabelX45 As DevComponents.DotNetBar.LabelX
    Friend WithEvents name20 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents li20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents col20 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents swl20 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents swv20 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdLockAll As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdUnlockAll As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSaveAsDefault As DevComponents.DotNetBar.ButtonX
End Class
