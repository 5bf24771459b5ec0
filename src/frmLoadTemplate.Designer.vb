<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadTemplate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoadTemplate))
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.MotifImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ListViewTemplates = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.PanelPreview = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        resources.ApplyResources(Me.panelEx1, "panelEx1")
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Style.ForeColor.Color = System.Drawing.Color.Black
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.Style.MarginLeft = 8
        Me.SuperTooltip1.SetSuperTooltip(Me.panelEx1, CType(resources.GetObject("panelEx1.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'MotifImageList
        '
        Me.MotifImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        resources.ApplyResources(Me.MotifImageList, "MotifImageList")
        Me.MotifImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ListViewTemplates
        '
        resources.ApplyResources(Me.ListViewTemplates, "ListViewTemplates")
        Me.ListViewTemplates.Border.Class = "ListViewBorder"
        Me.ListViewTemplates.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListViewTemplates.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.ListViewTemplates.FullRowSelect = True
        Me.ListViewTemplates.HideSelection = False
        Me.ListViewTemplates.MultiSelect = False
        Me.ListViewTemplates.Name = "ListViewTemplates"
        Me.ListViewTemplates.ShowGroups = False
        Me.ListViewTemplates.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.SuperTooltip1.SetSuperTooltip(Me.ListViewTemplates, CType(resources.GetObject("ListViewTemplates.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        Me.ListViewTemplates.UseCompatibleStateImageBehavior = False
        Me.ListViewTemplates.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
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
        Me.SuperTooltip1.SetSuperTooltip(Me.cmdCancel, CType(resources.GetObject("cmdCancel.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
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
        Me.SuperTooltip1.SetSuperTooltip(Me.cmdOK, CType(resources.GetObject("cmdOK.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'PanelPreview
        '
        resources.ApplyResources(Me.PanelPreview, "PanelPreview")
        Me.PanelPreview.BackColor = System.Drawing.Color.White
        Me.PanelPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelPreview.Name = "PanelPreview"
        Me.SuperTooltip1.SetSuperTooltip(Me.PanelPreview, CType(resources.GetObject("PanelPreview.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'frmLoadTemplate
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelPreview)
        Me.Controls.Add(Me.ListViewTemplates)
        Me.Controls.Add(Me.panelEx1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "frmLoadTemplate"
        Me.ShowIcon = False
        Me.SuperTooltip1.SetSuperTooltip(Me, CType(resources.GetObject("$this.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents panelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents MotifImageList As System.Windows.Forms.ImageList
    Friend WithEvents ListViewTemplates As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents PanelPreview As System.Windows.Forms.Panel
End Class
