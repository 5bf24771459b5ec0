Partial Class frmGuidelines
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGuidelines))
    Me.lvGuidelines = New DevComponents.DotNetBar.Controls.ListViewEx()
    Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.cmdDeleteAll = New DevComponents.DotNetBar.ButtonX()
    Me.cmdDelete = New DevComponents.DotNetBar.ButtonX()
    Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
    Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
    Me.SuspendLayout()
    '
    'lvGuidelines
    '
    resources.ApplyResources(Me.lvGuidelines, "lvGuidelines")
    '
    '
    '
    Me.lvGuidelines.Border.Class = "ListViewBorder"
    Me.lvGuidelines.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.lvGuidelines.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3})
    Me.lvGuidelines.FullRowSelect = True
    Me.lvGuidelines.Items.AddRange(New System.Windows.Forms.ListViewItem() {CType(resources.GetObject("lvGuidelines.Items"), System.Windows.Forms.ListViewItem)})
    Me.lvGuidelines.MultiSelect = False
    Me.lvGuidelines.Name = "lvGuidelines"
    Me.lvGuidelines.UseCompatibleStateImageBehavior = False
    Me.lvGuidelines.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader1
    '
    resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
    '
    'ColumnHeader3
    '
    resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
    '
    'cmdDeleteAll
    '
    resources.ApplyResources(Me.cmdDeleteAll, "cmdDeleteAll")
    Me.cmdDeleteAll.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.cmdDeleteAll.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
    Me.cmdDeleteAll.Image = Global.Forms.My.Resources.LaceResources.Delete
    Me.cmdDeleteAll.ImageTextSpacing = 5
    Me.cmdDeleteAll.Name = "cmdDeleteAll"
    Me.cmdDeleteAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
    '
    'cmdDelete
    '
    resources.ApplyResources(Me.cmdDelete, "cmdDelete")
    Me.cmdDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.cmdDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
    Me.cmdDelete.Image = Global.Forms.My.Resources.LaceResources.Delete
    Me.cmdDelete.ImageTextSpacing = 5
    Me.cmdDelete.Name = "cmdDelete"
    Me.cmdDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
    'frmGuidelines
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ControlBox = False
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdDeleteAll)
    Me.Controls.Add(Me.cmdDelete)
    Me.Controls.Add(Me.lvGuidelines)
    Me.Controls.Add(Me.cmdOK)
    Me.DoubleBuffered = True
    Me.EnableGlass = False
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Name = "frmGuidelines"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
  Friend WithEvents lvGuidelines As DevComponents.DotNetBar.Controls.ListViewEx
  Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Protected WithEvents cmdDelete As DevComponents.DotNetBar.ButtonX
    Protected WithEvents cmdDeleteAll As DevComponents.DotNetBar.ButtonX
  Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
End Class
