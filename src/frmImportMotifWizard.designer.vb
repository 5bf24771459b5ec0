<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmImportMotifWizard
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportMotifWizard))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Wizard1 = New DevComponents.DotNetBar.Wizard()
        Me.WizardWelcomePage = New DevComponents.DotNetBar.WizardPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.WizardMotifFolderPage = New DevComponents.DotNetBar.WizardPage()
        Me.txtMotifFolder = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdBrowse = New DevComponents.DotNetBar.ButtonX()
        Me.WizardFolderChoicePage = New DevComponents.DotNetBar.WizardPage()
        Me.ListViewFolders = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtFolder = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.WizardSectionChoicePage = New DevComponents.DotNetBar.WizardPage()
        Me.ListViewSection = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtSection = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.WizardFinish1Page = New DevComponents.DotNetBar.WizardPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Wizard1.SuspendLayout
        Me.WizardWelcomePage.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.WizardMotifFolderPage.SuspendLayout
        Me.WizardFolderChoicePage.SuspendLayout
        Me.WizardSectionChoicePage.SuspendLayout
        Me.WizardFinish1Page.SuspendLayout
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'FolderBrowserDialog1
        '
        resources.ApplyResources(Me.FolderBrowserDialog1, "FolderBrowserDialog1")
        '
        'Wizard1
        '
        resources.ApplyResources(Me.Wizard1, "Wizard1")
        Me.Wizard1.BackColor = System.Drawing.Color.FromArgb(CType(CType(205,Byte),Integer), CType(CType(229,Byte),Integer), CType(CType(253,Byte),Integer))
        Me.Wizard1.ButtonStyle = DevComponents.DotNetBar.eWizardStyle.Office2007
        Me.Wizard1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Wizard1.FinishButtonTabIndex = 3
        '
        '
        '
        Me.Wizard1.FooterStyle.BackColor = System.Drawing.Color.Transparent
        Me.Wizard1.FooterStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Wizard1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15,Byte),Integer), CType(CType(57,Byte),Integer), CType(CType(129,Byte),Integer))
        Me.Wizard1.HeaderCaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Wizard1.HeaderDescriptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Wizard1.HeaderDescriptionIndent = 16
        Me.Wizard1.HeaderImage = Global.Forms.My.Resources.LaceResources.DocumentImport_48x48
        '
        '
        '
        Me.Wizard1.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(191,Byte),Integer), CType(CType(215,Byte),Integer), CType(CType(243,Byte),Integer))
        Me.Wizard1.HeaderStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(219,Byte),Integer), CType(CType(241,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.Wizard1.HeaderStyle.BackColorGradientAngle = 90
        Me.Wizard1.HeaderStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Wizard1.HeaderStyle.BorderBottomColor = System.Drawing.Color.FromArgb(CType(CType(121,Byte),Integer), CType(CType(157,Byte),Integer), CType(CType(182,Byte),Integer))
        Me.Wizard1.HeaderStyle.BorderBottomWidth = 1
        Me.Wizard1.HeaderStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.Wizard1.HeaderStyle.BorderLeftWidth = 1
        Me.Wizard1.HeaderStyle.BorderRightWidth = 1
        Me.Wizard1.HeaderStyle.BorderTopWidth = 1
        Me.Wizard1.HeaderStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Wizard1.HeaderStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Wizard1.HeaderStyle.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Wizard1.HelpButtonVisible = false
        Me.Wizard1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Wizard1.Name = "Wizard1"
        Me.Wizard1.WizardPages.AddRange(New DevComponents.DotNetBar.WizardPage() {Me.WizardWelcomePage, Me.WizardMotifFolderPage, Me.WizardFolderChoicePage, Me.WizardSectionChoicePage, Me.WizardFinish1Page})
        '
        'WizardWelcomePage
        '
        resources.ApplyResources(Me.WizardWelcomePage, "WizardWelcomePage")
        Me.WizardWelcomePage.AntiAlias = false
        Me.WizardWelcomePage.BackColor = System.Drawing.Color.Transparent
        Me.WizardWelcomePage.Controls.Add(Me.PictureBox1)
        Me.WizardWelcomePage.Controls.Add(Me.Label1)
        Me.WizardWelcomePage.Controls.Add(Me.Label2)
        Me.WizardWelcomePage.Controls.Add(Me.Label3)
        Me.WizardWelcomePage.InteriorPage = false
        Me.WizardWelcomePage.Name = "WizardWelcomePage"
        '
        '
        '
        Me.WizardWelcomePage.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardWelcomePage.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardWelcomePage.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = Global.Forms.My.Resources.LaceResources.DocumentImport
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = false
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'WizardMotifFolderPage
        '
        resources.ApplyResources(Me.WizardMotifFolderPage, "WizardMotifFolderPage")
        Me.WizardMotifFolderPage.AntiAlias = false
        Me.WizardMotifFolderPage.BackButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.[False]
        Me.WizardMotifFolderPage.BackColor = System.Drawing.Color.Transparent
        Me.WizardMotifFolderPage.Controls.Add(Me.txtMotifFolder)
        Me.WizardMotifFolderPage.Controls.Add(Me.cmdBrowse)
        Me.WizardMotifFolderPage.Name = "WizardMotifFolderPage"
        Me.WizardMotifFolderPage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.[False]
        '
        '
        '
        Me.WizardMotifFolderPage.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardMotifFolderPage.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardMotifFolderPage.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'txtMotifFolder
        '
        resources.ApplyResources(Me.txtMotifFolder, "txtMotifFolder")
        '
        '
        '
        Me.txtMotifFolder.Border.Class = "TextBoxBorder"
        Me.txtMotifFolder.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtMotifFolder.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtMotifFolder.ButtonCustom.DisplayPosition"),Integer)
        Me.txtMotifFolder.ButtonCustom.Image = CType(resources.GetObject("txtMotifFolder.ButtonCustom.Image"),System.Drawing.Image)
        Me.txtMotifFolder.ButtonCustom.Text = resources.GetString("txtMotifFolder.ButtonCustom.Text")
        '
        '
        '
        Me.txtMotifFolder.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtMotifFolder.ButtonCustom2.DisplayPosition"),Integer)
        Me.txtMotifFolder.ButtonCustom2.Image = CType(resources.GetObject("txtMotifFolder.ButtonCustom2.Image"),System.Drawing.Image)
        Me.txtMotifFolder.ButtonCustom2.Text = resources.GetString("txtMotifFolder.ButtonCustom2.Text")
        Me.txtMotifFolder.Name = "txtMotifFolder"
        '
        'cmdBrowse
        '
        resources.ApplyResources(Me.cmdBrowse, "cmdBrowse")
        Me.cmdBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdBrowse.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'WizardFolderChoicePage
        '
        resources.ApplyResources(Me.WizardFolderChoicePage, "WizardFolderChoicePage")
        Me.WizardFolderChoicePage.AntiAlias = false
        Me.WizardFolderChoicePage.BackColor = System.Drawing.Color.Transparent
        Me.WizardFolderChoicePage.Controls.Add(Me.txtFolder)
        Me.WizardFolderChoicePage.Controls.Add(Me.ListViewFolders)
        Me.WizardFolderChoicePage.Controls.Add(Me.LabelX2)
        Me.WizardFolderChoicePage.Controls.Add(Me.LabelX1)
        Me.WizardFolderChoicePage.Name = "WizardFolderChoicePage"
        Me.WizardFolderChoicePage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.[False]
        '
        '
        '
        Me.WizardFolderChoicePage.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardFolderChoicePage.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardFolderChoicePage.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ListViewFolders
        '
        resources.ApplyResources(Me.ListViewFolders, "ListViewFolders")
        '
        '
        '
        Me.ListViewFolders.Border.Class = "ListViewBorder"
        Me.ListViewFolders.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListViewFolders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.ListViewFolders.FullRowSelect = true
        Me.ListViewFolders.HideSelection = false
        Me.ListViewFolders.MultiSelect = false
        Me.ListViewFolders.Name = "ListViewFolders"
        Me.ListViewFolders.ShowGroups = false
        Me.ListViewFolders.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListViewFolders.UseCompatibleStateImageBehavior = false
        Me.ListViewFolders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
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
        'txtFolder
        '
        resources.ApplyResources(Me.txtFolder, "txtFolder")
        '
        '
        '
        Me.txtFolder.Border.Class = "TextBoxBorder"
        Me.txtFolder.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtFolder.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtFolder.ButtonCustom.DisplayPosition"),Integer)
        Me.txtFolder.ButtonCustom.Image = CType(resources.GetObject("txtFolder.ButtonCustom.Image"),System.Drawing.Image)
        Me.txtFolder.ButtonCustom.Text = resources.GetString("txtFolder.ButtonCustom.Text")
        '
        '
        '
        Me.txtFolder.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtFolder.ButtonCustom2.DisplayPosition"),Integer)
        Me.txtFolder.ButtonCustom2.Image = CType(resources.GetObject("txtFolder.ButtonCustom2.Image"),System.Drawing.Image)
        Me.txtFolder.ButtonCustom2.Text = resources.GetString("txtFolder.ButtonCustom2.Text")
        Me.txtFolder.Name = "txtFolder"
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
        'WizardSectionChoicePage
        '
        resources.ApplyResources(Me.WizardSectionChoicePage, "WizardSectionChoicePage")
        Me.WizardSectionChoicePage.AntiAlias = false
        Me.WizardSectionChoicePage.BackColor = System.Drawing.Color.Transparent
        Me.WizardSectionChoicePage.Controls.Add(Me.ListViewSection)
        Me.WizardSectionChoicePage.Controls.Add(Me.LabelX3)
        Me.WizardSectionChoicePage.Controls.Add(Me.txtSection)
        Me.WizardSectionChoicePage.Controls.Add(Me.LabelX4)
        Me.WizardSectionChoicePage.Name = "WizardSectionChoicePage"
        Me.WizardSectionChoicePage.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.[False]
        '
        '
        '
        Me.WizardSectionChoicePage.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardSectionChoicePage.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardSectionChoicePage.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ListViewSection
        '
        resources.ApplyResources(Me.ListViewSection, "ListViewSection")
        '
        '
        '
        Me.ListViewSection.Border.Class = "ListViewBorder"
        Me.ListViewSection.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListViewSection.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListViewSection.FullRowSelect = true
        Me.ListViewSection.HideSelection = false
        Me.ListViewSection.MultiSelect = false
        Me.ListViewSection.Name = "ListViewSection"
        Me.ListViewSection.ShowGroups = false
        Me.ListViewSection.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListViewSection.UseCompatibleStateImageBehavior = false
        Me.ListViewSection.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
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
        'txtSection
        '
        resources.ApplyResources(Me.txtSection, "txtSection")
        '
        '
        '
        Me.txtSection.Border.Class = "TextBoxBorder"
        Me.txtSection.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtSection.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtSection.ButtonCustom.DisplayPosition"),Integer)
        Me.txtSection.ButtonCustom.Image = CType(resources.GetObject("txtSection.ButtonCustom.Image"),System.Drawing.Image)
        Me.txtSection.ButtonCustom.Text = resources.GetString("txtSection.ButtonCustom.Text")
        '
        '
        '
        Me.txtSection.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtSection.ButtonCustom2.DisplayPosition"),Integer)
        Me.txtSection.ButtonCustom2.Image = CType(resources.GetObject("txtSection.ButtonCustom2.Image"),System.Drawing.Image)
        Me.txtSection.ButtonCustom2.Text = resources.GetString("txtSection.ButtonCustom2.Text")
        Me.txtSection.Name = "txtSection"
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
        'WizardFinish1Page
        '
        resources.ApplyResources(Me.WizardFinish1Page, "WizardFinish1Page")
        Me.WizardFinish1Page.AntiAlias = false
        Me.WizardFinish1Page.BackColor = System.Drawing.Color.Transparent
        Me.WizardFinish1Page.Controls.Add(Me.PictureBox2)
        Me.WizardFinish1Page.Controls.Add(Me.Label7)
        Me.WizardFinish1Page.Controls.Add(Me.Label6)
        Me.WizardFinish1Page.FinishButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.[True]
        Me.WizardFinish1Page.InteriorPage = false
        Me.WizardFinish1Page.Name = "WizardFinish1Page"
        '
        '
        '
        Me.WizardFinish1Page.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardFinish1Page.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.WizardFinish1Page.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Image = Global.Forms.My.Resources.LaceResources.DocumentImport
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = false
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Name = "Label6"
        '
        'frmImportMotifWizard
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = false
        Me.Controls.Add(Me.Wizard1)
        Me.DoubleBuffered = true
        Me.EnableGlass = false
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmImportMotifWizard"
        Me.ShowIcon = false
        Me.Wizard1.ResumeLayout(false)
        Me.WizardWelcomePage.ResumeLayout(false)
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.WizardMotifFolderPage.ResumeLayout(false)
        Me.WizardFolderChoicePage.ResumeLayout(false)
        Me.WizardSectionChoicePage.ResumeLayout(false)
        Me.WizardFinish1Page.ResumeLayout(false)
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Wizard1 As DevComponents.DotNetBar.Wizard
    Friend WithEvents WizardWelcomePage As DevComponents.DotNetBar.WizardPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents WizardMotifFolderPage As DevComponents.DotNetBar.WizardPage
    Friend WithEvents WizardFolderChoicePage As DevComponents.DotNetBar.WizardPage
    Friend WithEvents WizardFinish1Page As DevComponents.DotNetBar.WizardPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMotifFolder As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmdBrowse As DevComponents.DotNetBar.ButtonX
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtFolder As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ListViewFolders As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents WizardSectionChoicePage As DevComponents.DotNetBar.WizardPage
    Friend WithEvents ListViewSection As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSection As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
