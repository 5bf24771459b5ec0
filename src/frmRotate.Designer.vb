<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRotate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRotate))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.lblAngle = New DevComponents.DotNetBar.LabelX()
        Me.dblAngle = New DevComponents.Editors.DoubleInput()
        Me.chkLeaveOriginal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmd45 = New DevComponents.DotNetBar.ButtonX()
        Me.cmd60 = New DevComponents.DotNetBar.ButtonX()
        Me.cmd90 = New DevComponents.DotNetBar.ButtonX()
        Me.cmd180 = New DevComponents.DotNetBar.ButtonX()
        CType(Me.dblAngle, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblAngle
        '
        resources.ApplyResources(Me.lblAngle, "lblAngle")
        '
        '
        '
        Me.lblAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblAngle.Name = "lblAngle"
        '
        'dblAngle
        '
        resources.ApplyResources(Me.dblAngle, "dblAngle")
        '
        '
        '
        Me.dblAngle.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dblAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dblAngle.ButtonCalculator.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonCalculator.DisplayPosition"), DevComponents.Editors.eButtonDisplay)
        Me.dblAngle.ButtonCalculator.Image = CType(resources.GetObject("dblAngle.ButtonCalculator.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonCalculator.Text = resources.GetString("dblAngle.ButtonCalculator.Text")
        Me.dblAngle.ButtonClear.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonClear.DisplayPosition"), DevComponents.Editors.eButtonDisplay)
        Me.dblAngle.ButtonClear.Image = CType(resources.GetObject("dblAngle.ButtonClear.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonClear.Text = resources.GetString("dblAngle.ButtonClear.Text")
        Me.dblAngle.ButtonCustom.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonCustom.DisplayPosition"), DevComponents.Editors.eButtonDisplay)
        Me.dblAngle.ButtonCustom.Image = CType(resources.GetObject("dblAngle.ButtonCustom.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonCustom.Text = resources.GetString("dblAngle.ButtonCustom.Text")
        Me.dblAngle.ButtonCustom2.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonCustom2.DisplayPosition"), DevComponents.Editors.eButtonDisplay)
        Me.dblAngle.ButtonCustom2.Image = CType(resources.GetObject("dblAngle.ButtonCustom2.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonCustom2.Text = resources.GetString("dblAngle.ButtonCustom2.Text")
        Me.dblAngle.ButtonDropDown.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonDropDown.DisplayPosition"), DevComponents.Editors.eButtonDisplay)
        Me.dblAngle.ButtonDropDown.Image = CType(resources.GetObject("dblAngle.ButtonDropDown.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonDropDown.Text = resources.GetString("dblAngle.ButtonDropDown.Text")
        Me.dblAngle.ButtonFreeText.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonFreeText.DisplayPosition"), DevComponents.Editors.eButtonDisplay)
        Me.dblAngle.ButtonFreeText.Image = CType(resources.GetObject("dblAngle.ButtonFreeText.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.dblAngle.ButtonFreeText.Text = resources.GetString("dblAngle.ButtonFreeText.Text")
        Me.dblAngle.Increment = 1.0R
        Me.dblAngle.MaxValue = 359.9R
        Me.dblAngle.MinValue = 0R
        Me.dblAngle.Name = "dblAngle"
        Me.dblAngle.ShowUpDown = True
        Me.dblAngle.Value = 90.0R
        '
        'chkLeaveOriginal
        '
        resources.ApplyResources(Me.chkLeaveOriginal, "chkLeaveOriginal")
        '
        '
        '
        Me.chkLeaveOriginal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkLeaveOriginal.Name = "chkLeaveOriginal"
        Me.chkLeaveOriginal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmd45
        '
        resources.ApplyResources(Me.cmd45, "cmd45")
        Me.cmd45.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd45.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd45.Name = "cmd45"
        Me.cmd45.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmd60
        '
        resources.ApplyResources(Me.cmd60, "cmd60")
        Me.cmd60.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd60.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd60.Name = "cmd60"
        Me.cmd60.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmd90
        '
        resources.ApplyResources(Me.cmd90, "cmd90")
        Me.cmd90.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd90.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd90.Name = "cmd90"
        Me.cmd90.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'cmd180
        '
        resources.ApplyResources(Me.cmd180, "cmd180")
        Me.cmd180.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd180.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd180.Name = "cmd180"
        Me.cmd180.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'frmRotate
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.cmd180)
        Me.Controls.Add(Me.cmd90)
        Me.Controls.Add(Me.cmd60)
        Me.Controls.Add(Me.cmd45)
        Me.Controls.Add(Me.chkLeaveOriginal)
        Me.Controls.Add(Me.dblAngle)
        Me.Controls.Add(Me.lblAngle)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmRotate"
        CType(Me.dblAngle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblAngle As DevComponents.DotNetBar.LabelX
    Friend WithEvents dblAngle As DevComponents.Editors.DoubleInput
    Friend WithEvents chkLeaveOriginal As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmd45 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd60 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd90 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd180 As DevComponents.DotNetBar.ButtonX
End Class
