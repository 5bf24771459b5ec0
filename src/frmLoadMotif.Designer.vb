<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadMotif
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
        Me.ListViewFolders = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListViewSections = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListViewMotifs = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'ListViewFolders
        '
        Me.ListViewFolders.Border.Class = "ListViewBorder"
        Me.ListViewFolders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListViewFolders.FullRowSelect = True
        Me.ListViewFolders.HideSelection = False
        Me.ListViewFolders.Location = New System.Drawing.Point(12, 12)
        Me.ListViewFolders.MultiSelect = False
        Me.ListViewFolders.Name = "ListViewFolders"
        Me.ListViewFolders.Size = New System.Drawing.Size(180, 300)
        Me.ListViewFolders.TabIndex = 0
        Me.ListViewFolders.UseCompatibleStateImageBehavior = False
        Me.ListViewFolders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Folder"
        Me.ColumnHeader1.Width = 170
        '
        'ListViewSections
        '
        Me.ListViewSections.Border.Class = "ListViewBorder"
        Me.ListViewSections.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.ListViewSections.FullRowSelect = True
        Me.ListViewSections.HideSelection = False
        Me.ListViewSections.Location = New System.Drawing.Point(202, 12)
        Me.ListViewSections.MultiSelect = False
        Me.ListViewSections.Name = "ListViewSections"
        Me.ListViewSections.Size = New System.Drawing.Size(180, 300)
        Me.ListViewSections.TabIndex = 1
        Me.ListViewSections.UseCompatibleStateImageBehavior = False
        Me.ListViewSections.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Section"
        Me.ColumnHeader2.Width = 170
        '
        'ListViewMotifs
        '
        Me.ListViewMotifs.Border.Class = "ListViewBorder"
        Me.ListViewMotifs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.ListViewMotifs.FullRowSelect = True
        Me.ListViewMotifs.HideSelection = False
        Me.ListViewMotifs.Location = New System.Drawing.Point(392, 12)
        Me.ListViewMotifs.MultiSelect = False
        Me.ListViewMotifs.Name = "ListViewMotifs"
        Me.ListViewMotifs.Size = New System.Drawing.Size(240, 300)
        Me.ListViewMotifs.TabIndex = 2
        Me.ListViewMotifs.UseCompatibleStateImageBehavior = False
        Me.ListViewMotifs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Motif"
        Me.ColumnHeader3.Width = 230
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Image = Global.Forms.My.Resources.LaceResources.cross
        Me.cmdCancel.ImageTextSpacing = 5
        Me.cmdCancel.Location = New System.Drawing.Point(532, 324)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 30)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Enabled = False
        Me.cmdOK.Image = Global.Forms.My.Resources.LaceResources.tick
        Me.cmdOK.ImageTextSpacing = 5
        Me.cmdOK.Location = New System.Drawing.Point(422, 324)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(100, 30)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        '
        'frmLoadMotif
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(644, 366)
        Me.Controls.Add(Me.ListViewFolders)
        Me.Controls.Add(Me.ListViewSections)
        Me.Controls.Add(Me.ListViewMotifs)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoadMotif"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Load Motif"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListViewFolders As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewSections As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewMotifs As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
End Class
