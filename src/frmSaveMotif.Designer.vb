<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveMotif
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaveMotif))
        Me.ListViewSections = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtMotifName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.ListViewFolders = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdEditFolder = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEditSection = New DevComponents.DotNetBar.ButtonX()
        Me.cmdDeleteSection = New DevComponents.DotNetBar.ButtonX()
        Me.cmdDeleteFolder = New DevComponents.DotNetBar.ButtonX()
        Me.cmdAddSection = New DevComponents.DotNetBar.ButtonX()
        Me.cmdAddFolder = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.SuperValidator1 = New DevComponents.DotNetBar.Validator.SuperValidator()
        Me.CustomValidator1 = New DevComponents.DotNetBar.Validator.CustomValidator()
        Me.RequiredFieldValidator1 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator(resources.GetString("txtMotifName.Validator1"))
        Me.CustomValidator2 = New DevComponents.DotNetBar.Validator.CustomValidator()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListViewSections
        '
        resources.ApplyResources(Me.ListViewSections, "ListViewSections")
        '
        '
        '
        Me.ListViewSections.Border.Class = "ListViewBorder"
        Me.ListViewSections.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListViewSections.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ErrorProvider1.SetError(Me.ListViewSections, resources.GetString("ListViewSections.Error"))
        Me.ListViewSections.FullRowSelect = True
        Me.ListViewSections.HideSelection = False
        Me.Highlighter1.SetHighlightColor(Me.ListViewSections, CType(resources.GetObject("ListViewSections.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.ListViewSections, CType(resources.GetObject("ListViewSections.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.ListViewSections, CType(resources.GetObject("ListViewSections.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ListViewSections, CType(resources.GetObject("ListViewSections.IconPadding"), Integer))
        Me.ListViewSections.Items.AddRange(New System.Windows.Forms.ListViewItem() {CType(resources.GetObject("ListViewSections.Items"), System.Windows.Forms.ListViewItem)})
        Me.ListViewSections.MultiSelect = False
        Me.ListViewSections.Name = "ListViewSections"
        Me.ListViewSections.UseCompatibleStateImageBehavior = False
        Me.SuperValidator1.SetValidator1(Me.ListViewSections, Me.CustomValidator1)
        Me.SuperValidator1.SetValidator2(Me.ListViewSections, CType(resources.GetObject("ListViewSections.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.ListViewSections, CType(resources.GetObject("ListViewSections.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.ListViewSections.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'LabelX5
        '
        resources.ApplyResources(Me.LabelX5, "LabelX5")
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ErrorProvider1.SetError(Me.LabelX5, resources.GetString("LabelX5.Error"))
        Me.Highlighter1.SetHighlightColor(Me.LabelX5, CType(resources.GetObject("LabelX5.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.LabelX5, CType(resources.GetObject("LabelX5.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.LabelX5, CType(resources.GetObject("LabelX5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.LabelX5, CType(resources.GetObject("LabelX5.IconPadding"), Integer))
        Me.LabelX5.Name = "LabelX5"
        Me.SuperValidator1.SetValidator1(Me.LabelX5, CType(resources.GetObject("LabelX5.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.LabelX5, CType(resources.GetObject("LabelX5.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.LabelX5, CType(resources.GetObject("LabelX5.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'txtMotifName
        '
        resources.ApplyResources(Me.txtMotifName, "txtMotifName")
        '
        '
        '
        Me.txtMotifName.Border.Class = "TextBoxBorder"
        Me.txtMotifName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtMotifName.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtMotifName.ButtonCustom.DisplayPosition"), DevComponents.DotNetBar.eButtonCustomPosition)
        Me.txtMotifName.ButtonCustom.Image = CType(resources.GetObject("txtMotifName.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtMotifName.ButtonCustom.Text = resources.GetString("txtMotifName.ButtonCustom.Text")
        '
        '
        '
        Me.txtMotifName.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtMotifName.ButtonCustom2.DisplayPosition"), DevComponents.DotNetBar.eButtonCustomPosition)
        Me.txtMotifName.ButtonCustom2.Image = CType(resources.GetObject("txtMotifName.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtMotifName.ButtonCustom2.Text = resources.GetString("txtMotifName.ButtonCustom2.Text")
        Me.ErrorProvider1.SetError(Me.txtMotifName, resources.GetString("txtMotifName.Error"))
        Me.Highlighter1.SetHighlightColor(Me.txtMotifName, CType(resources.GetObject("txtMotifName.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMotifName, CType(resources.GetObject("txtMotifName.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.txtMotifName, CType(resources.GetObject("txtMotifName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtMotifName, CType(resources.GetObject("txtMotifName.IconPadding"), Integer))
        Me.txtMotifName.Name = "txtMotifName"
        Me.SuperValidator1.SetValidator1(Me.txtMotifName, Me.RequiredFieldValidator1)
        Me.SuperValidator1.SetValidator2(Me.txtMotifName, CType(resources.GetObject("txtMotifName.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.txtMotifName, CType(resources.GetObject("txtMotifName.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'panelEx1
        '
        resources.ApplyResources(Me.panelEx1, "panelEx1")
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ErrorProvider1.SetError(Me.panelEx1, resources.GetString("panelEx1.Error"))
        Me.Highlighter1.SetHighlightColor(Me.panelEx1, CType(resources.GetObject("panelEx1.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.panelEx1, CType(resources.GetObject("panelEx1.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.panelEx1, CType(resources.GetObject("panelEx1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.panelEx1, CType(resources.GetObject("panelEx1.IconPadding"), Integer))
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Style.ForeColor.Color = System.Drawing.SystemColors.ControlText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.Style.MarginLeft = 8
        Me.SuperValidator1.SetValidator1(Me.panelEx1, CType(resources.GetObject("panelEx1.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.panelEx1, CType(resources.GetObject("panelEx1.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.panelEx1, CType(resources.GetObject("panelEx1.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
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
        Me.ErrorProvider1.SetError(Me.ListViewFolders, resources.GetString("ListViewFolders.Error"))
        Me.ListViewFolders.FullRowSelect = True
        Me.ListViewFolders.HideSelection = False
        Me.Highlighter1.SetHighlightColor(Me.ListViewFolders, CType(resources.GetObject("ListViewFolders.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.ListViewFolders, CType(resources.GetObject("ListViewFolders.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.ListViewFolders, CType(resources.GetObject("ListViewFolders.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ListViewFolders, CType(resources.GetObject("ListViewFolders.IconPadding"), Integer))
        Me.ListViewFolders.MultiSelect = False
        Me.ListViewFolders.Name = "ListViewFolders"
        Me.ListViewFolders.UseCompatibleStateImageBehavior = False
        Me.SuperValidator1.SetValidator1(Me.ListViewFolders, Me.CustomValidator2)
        Me.SuperValidator1.SetValidator2(Me.ListViewFolders, CType(resources.GetObject("ListViewFolders.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.ListViewFolders, CType(resources.GetObject("ListViewFolders.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.ListViewFolders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'cmdEditFolder
        '
        resources.ApplyResources(Me.cmdEditFolder, "cmdEditFolder")
        Me.cmdEditFolder.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEditFolder.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ErrorProvider1.SetError(Me.cmdEditFolder, resources.GetString("cmdEditFolder.Error"))
        Me.Highlighter1.SetHighlightColor(Me.cmdEditFolder, CType(resources.GetObject("cmdEditFolder.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.cmdEditFolder, CType(resources.GetObject("cmdEditFolder.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.cmdEditFolder, CType(resources.GetObject("cmdEditFolder.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmdEditFolder, CType(resources.GetObject("cmdEditFolder.IconPadding"), Integer))
        Me.cmdEditFolder.Image = Global.Forms.My.Resources.LaceResources.Pencil
        Me.cmdEditFolder.ImageTextSpacing = 5
        Me.cmdEditFolder.Name = "cmdEditFolder"
        Me.cmdEditFolder.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperValidator1.SetValidator1(Me.cmdEditFolder, CType(resources.GetObject("cmdEditFolder.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.cmdEditFolder, CType(resources.GetObject("cmdEditFolder.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.cmdEditFolder, CType(resources.GetObject("cmdEditFolder.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'cmdEditSection
        '
        resources.ApplyResources(Me.cmdEditSection, "cmdEditSection")
        Me.cmdEditSection.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEditSection.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ErrorProvider1.SetError(Me.cmdEditSection, resources.GetString("cmdEditSection.Error"))
        Me.Highlighter1.SetHighlightColor(Me.cmdEditSection, CType(resources.GetObject("cmdEditSection.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.cmdEditSection, CType(resources.GetObject("cmdEditSection.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.cmdEditSection, CType(resources.GetObject("cmdEditSection.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmdEditSection, CType(resources.GetObject("cmdEditSection.IconPadding"), Integer))
        Me.cmdEditSection.Image = Global.Forms.My.Resources.LaceResources.Pencil
        Me.cmdEditSection.ImageTextSpacing = 5
        Me.cmdEditSection.Name = "cmdEditSection"
        Me.cmdEditSection.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperValidator1.SetValidator1(Me.cmdEditSection, CType(resources.GetObject("cmdEditSection.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.cmdEditSection, CType(resources.GetObject("cmdEditSection.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.cmdEditSection, CType(resources.GetObject("cmdEditSection.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'cmdDeleteSection
        '
        resources.ApplyResources(Me.cmdDeleteSection, "cmdDeleteSection")
        Me.cmdDeleteSection.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDeleteSection.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ErrorProvider1.SetError(Me.cmdDeleteSection, resources.GetString("cmdDeleteSection.Error"))
        Me.Highlighter1.SetHighlightColor(Me.cmdDeleteSection, CType(resources.GetObject("cmdDeleteSection.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.cmdDeleteSection, CType(resources.GetObject("cmdDeleteSection.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.cmdDeleteSection, CType(resources.GetObject("cmdDeleteSection.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmdDeleteSection, CType(resources.GetObject("cmdDeleteSection.IconPadding"), Integer))
        Me.cmdDeleteSection.Image = Global.Forms.My.Resources.LaceResources.Delete
        Me.cmdDeleteSection.ImageTextSpacing = 5
        Me.cmdDeleteSection.Name = "cmdDeleteSection"
        Me.cmdDeleteSection.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperValidator1.SetValidator1(Me.cmdDeleteSection, CType(resources.GetObject("cmdDeleteSection.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.cmdDeleteSection, CType(resources.GetObject("cmdDeleteSection.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.cmdDeleteSection, CType(resources.GetObject("cmdDeleteSection.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'cmdDeleteFolder
        '
        resources.ApplyResources(Me.cmdDeleteFolder, "cmdDeleteFolder")
        Me.cmdDeleteFolder.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDeleteFolder.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ErrorProvider1.SetError(Me.cmdDeleteFolder, resources.GetString("cmdDeleteFolder.Error"))
        Me.Highlighter1.SetHighlightColor(Me.cmdDeleteFolder, CType(resources.GetObject("cmdDeleteFolder.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.cmdDeleteFolder, CType(resources.GetObject("cmdDeleteFolder.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.cmdDeleteFolder, CType(resources.GetObject("cmdDeleteFolder.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmdDeleteFolder, CType(resources.GetObject("cmdDeleteFolder.IconPadding"), Integer))
        Me.cmdDeleteFolder.Image = Global.Forms.My.Resources.LaceResources.Delete
        Me.cmdDeleteFolder.ImageTextSpacing = 5
        Me.cmdDeleteFolder.Name = "cmdDeleteFolder"
        Me.cmdDeleteFolder.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperValidator1.SetValidator1(Me.cmdDeleteFolder, CType(resources.GetObject("cmdDeleteFolder.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.cmdDeleteFolder, CType(resources.GetObject("cmdDeleteFolder.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.cmdDeleteFolder, CType(resources.GetObject("cmdDeleteFolder.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'cmdAddSection
        '
        resources.ApplyResources(Me.cmdAddSection, "cmdAddSection")
        Me.cmdAddSection.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAddSection.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ErrorProvider1.SetError(Me.cmdAddSection, resources.GetString("cmdAddSection.Error"))
        Me.Highlighter1.SetHighlightColor(Me.cmdAddSection, CType(resources.GetObject("cmdAddSection.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.cmdAddSection, CType(resources.GetObject("cmdAddSection.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.cmdAddSection, CType(resources.GetObject("cmdAddSection.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmdAddSection, CType(resources.GetObject("cmdAddSection.IconPadding"), Integer))
        Me.cmdAddSection.Image = Global.Forms.My.Resources.LaceResources.Add
        Me.cmdAddSection.ImageTextSpacing = 5
        Me.cmdAddSection.Name = "cmdAddSection"
        Me.cmdAddSection.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperValidator1.SetValidator1(Me.cmdAddSection, CType(resources.GetObject("cmdAddSection.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.cmdAddSection, CType(resources.GetObject("cmdAddSection.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.cmdAddSection, CType(resources.GetObject("cmdAddSection.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'cmdAddFolder
        '
        resources.ApplyResources(Me.cmdAddFolder, "cmdAddFolder")
        Me.cmdAddFolder.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAddFolder.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ErrorProvider1.SetError(Me.cmdAddFolder, resources.GetString("cmdAddFolder.Error"))
        Me.Highlighter1.SetHighlightColor(Me.cmdAddFolder, CType(resources.GetObject("cmdAddFolder.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.cmdAddFolder, CType(resources.GetObject("cmdAddFolder.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.cmdAddFolder, CType(resources.GetObject("cmdAddFolder.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmdAddFolder, CType(resources.GetObject("cmdAddFolder.IconPadding"), Integer))
        Me.cmdAddFolder.Image = Global.Forms.My.Resources.LaceResources.Add
        Me.cmdAddFolder.ImageTextSpacing = 5
        Me.cmdAddFolder.Name = "cmdAddFolder"
        Me.cmdAddFolder.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperValidator1.SetValidator1(Me.cmdAddFolder, CType(resources.GetObject("cmdAddFolder.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.cmdAddFolder, CType(resources.GetObject("cmdAddFolder.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.cmdAddFolder, CType(resources.GetObject("cmdAddFolder.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ErrorProvider1.SetError(Me.cmdCancel, resources.GetString("cmdCancel.Error"))
        Me.Highlighter1.SetHighlightColor(Me.cmdCancel, CType(resources.GetObject("cmdCancel.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.cmdCancel, CType(resources.GetObject("cmdCancel.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.cmdCancel, CType(resources.GetObject("cmdCancel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmdCancel, CType(resources.GetObject("cmdCancel.IconPadding"), Integer))
        Me.cmdCancel.Image = Global.Forms.My.Resources.LaceResources.cross
        Me.cmdCancel.ImageTextSpacing = 5
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperValidator1.SetValidator1(Me.cmdCancel, CType(resources.GetObject("cmdCancel.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.cmdCancel, CType(resources.GetObject("cmdCancel.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.cmdCancel, CType(resources.GetObject("cmdCancel.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ErrorProvider1.SetError(Me.cmdOK, resources.GetString("cmdOK.Error"))
        Me.Highlighter1.SetHighlightColor(Me.cmdOK, CType(resources.GetObject("cmdOK.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.cmdOK, CType(resources.GetObject("cmdOK.HighlightOnFocus"), Boolean))
        Me.ErrorProvider1.SetIconAlignment(Me.cmdOK, CType(resources.GetObject("cmdOK.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cmdOK, CType(resources.GetObject("cmdOK.IconPadding"), Integer))
        Me.cmdOK.Image = Global.Forms.My.Resources.LaceResources.tick
        Me.cmdOK.ImageTextSpacing = 5
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperValidator1.SetValidator1(Me.cmdOK, CType(resources.GetObject("cmdOK.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me.cmdOK, CType(resources.GetObject("cmdOK.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me.cmdOK, CType(resources.GetObject("cmdOK.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        '
        'SuperValidator1
        '
        Me.SuperValidator1.ContainerControl = Me
        Me.SuperValidator1.ErrorProvider = Me.ErrorProvider1
        Me.SuperValidator1.Highlighter = Me.Highlighter1
        Me.SuperValidator1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'CustomValidator1
        '
        resources.ApplyResources(Me.CustomValidator1, "CustomValidator1")
        Me.CustomValidator1.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'RequiredFieldValidator1
        '
        resources.ApplyResources(Me.RequiredFieldValidator1, "RequiredFieldValidator1")
        Me.RequiredFieldValidator1.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'CustomValidator2
        '
        resources.ApplyResources(Me.CustomValidator2, "CustomValidator2")
        Me.CustomValidator2.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        resources.ApplyResources(Me.Highlighter1, "Highlighter1")
        Me.Highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'frmSaveMotif
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdEditFolder)
        Me.Controls.Add(Me.cmdEditSection)
        Me.Controls.Add(Me.cmdDeleteSection)
        Me.Controls.Add(Me.cmdDeleteFolder)
        Me.Controls.Add(Me.ListViewFolders)
        Me.Controls.Add(Me.panelEx1)
        Me.Controls.Add(Me.cmdAddSection)
        Me.Controls.Add(Me.cmdAddFolder)
        Me.Controls.Add(Me.txtMotifName)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.ListViewSections)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Highlighter1.SetHighlightColor(Me, CType(resources.GetObject("$this.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me, CType(resources.GetObject("$this.HighlightOnFocus"), Boolean))
        Me.Name = "frmSaveMotif"
        Me.SuperValidator1.SetValidator1(Me, CType(resources.GetObject("$this.Validator1"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator2(Me, CType(resources.GetObject("$this.Validator2"), DevComponents.DotNetBar.Validator.ValidatorBase))
        Me.SuperValidator1.SetValidator3(Me, CType(resources.GetObject("$this.Validator3"), DevComponents.DotNetBar.Validator.ValidatorBase))
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ListViewSections As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtMotifName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmdAddFolder As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdAddSection As DevComponents.DotNetBar.ButtonX
    Friend WithEvents panelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewFolders As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdDeleteFolder As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdDeleteSection As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdEditSection As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdEditFolder As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SuperValidator1 As DevComponents.DotNetBar.Validator.SuperValidator
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents RequiredFieldValidator1 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents CustomValidator1 As DevComponents.DotNetBar.Validator.CustomValidator
    Friend WithEvents CustomValidator2 As DevComponents.DotNetBar.Validator.CustomValidator
End Class
