<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowDuplicates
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShowDuplicates))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.txtDistance = New DevComponents.Editors.IntegerInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.lblOffsetAngle = New DevComponents.DotNetBar.LabelX()
        CType(Me.txtDistance, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'txtDistance
        '
        resources.ApplyResources(Me.txtDistance, "txtDistance")
        '
        '
        '
        Me.txtDistance.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtDistance.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtDistance.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtDistance.ButtonCalculator.DisplayPosition"), Integer)
        Me.txtDistance.ButtonCalculator.Image = CType(resources.GetObject("txtDistance.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtDistance.ButtonCalculator.Text = resources.GetString("txtDistance.ButtonCalculator.Text")
        '
        '
        '
        Me.txtDistance.ButtonClear.DisplayPosition = CType(resources.GetObject("txtDistance.ButtonClear.DisplayPosition"), Integer)
        Me.txtDistance.ButtonClear.Image = CType(resources.GetObject("txtDistance.ButtonClear.Image"), System.Drawing.Image)
        Me.txtDistance.ButtonClear.Text = resources.GetString("txtDistance.ButtonClear.Text")
        '
        '
        '
        Me.txtDistance.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtDistance.ButtonCustom.DisplayPosition"), Integer)
        Me.txtDistance.ButtonCustom.Image = CType(resources.GetObject("txtDistance.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDistance.ButtonCustom.Text = resources.GetString("txtDistance.ButtonCustom.Text")
        '
        '
        '
        Me.txtDistance.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtDistance.ButtonCustom2.DisplayPosition"), Integer)
        Me.txtDistance.ButtonCustom2.Image = CType(resources.GetObject("txtDistance.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtDistance.ButtonCustom2.Text = resources.GetString("txtDistance.ButtonCustom2.Text")
        '
        '
        '
        Me.txtDistance.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtDistance.ButtonDropDown.DisplayPosition"), Integer)
        Me.txtDistance.ButtonDropDown.Image = CType(resources.GetObject("txtDistance.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtDistance.ButtonDropDown.Text = resources.GetString("txtDistance.ButtonDropDown.Text")
        '
        '
        '
        Me.txtDistance.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtDistance.ButtonFreeText.DisplayPosition"), Integer)
        Me.txtDistance.ButtonFreeText.Image = CType(resources.GetObject("txtDistance.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtDistance.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtDistance.ButtonFreeText.Text = resources.GetString("txtDistance.ButtonFreeText.Text")
        Me.txtDistance.MaxValue = 20
        Me.txtDistance.MinValue = 0
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.ShowUpDown = True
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
        'lblOffsetAngle
        '
        resources.ApplyResources(Me.lblOffsetAngle, "lblOffsetAngle")
        '
        '
        '
        Me.lblOffsetAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblOffsetAngle.Name = "lblOffsetAngle"
        '
        'frmShowDuplicates
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.lblOffsetAngle)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtDistance)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmShowDuplicates"
        CType(Me.txtDistance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtDistance As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblOffsetAngle As DevComponents.DotNetBar.LabelX
End Class
