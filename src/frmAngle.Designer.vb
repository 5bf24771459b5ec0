<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAngle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAngle))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.lblAngle = New DevComponents.DotNetBar.LabelX()
        Me.dblAngle = New DevComponents.Editors.DoubleInput()
        Me.cmd45 = New DevComponents.DotNetBar.ButtonX()
        Me.cmd60 = New DevComponents.DotNetBar.ButtonX()
        Me.cmd30 = New DevComponents.DotNetBar.ButtonX()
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
        Me.lblAngle.WordWrap = True
        '
        'dblAngle
        '
        resources.ApplyResources(Me.dblAngle, "dblAngle")
        '
        '
        '
        Me.dblAngle.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dblAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dblAngle.ButtonCalculator.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonCalculator.DisplayPosition"), Integer)
        Me.dblAngle.ButtonCalculator.Image = CType(resources.GetObject("dblAngle.ButtonCalculator.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonCalculator.Text = resources.GetString("dblAngle.ButtonCalculator.Text")
        '
        '
        '
        Me.dblAngle.ButtonClear.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonClear.DisplayPosition"), Integer)
        Me.dblAngle.ButtonClear.Image = CType(resources.GetObject("dblAngle.ButtonClear.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonClear.Text = resources.GetString("dblAngle.ButtonClear.Text")
        '
        '
        '
        Me.dblAngle.ButtonCustom.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonCustom.DisplayPosition"), Integer)
        Me.dblAngle.ButtonCustom.Image = CType(resources.GetObject("dblAngle.ButtonCustom.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonCustom.Text = resources.GetString("dblAngle.ButtonCustom.Text")
        '
        '
        '
        Me.dblAngle.ButtonCustom2.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonCustom2.DisplayPosition"), Integer)
        Me.dblAngle.ButtonCustom2.Image = CType(resources.GetObject("dblAngle.ButtonCustom2.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonCustom2.Text = resources.GetString("dblAngle.ButtonCustom2.Text")
        '
        '
        '
        Me.dblAngle.ButtonDropDown.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonDropDown.DisplayPosition"), Integer)
        Me.dblAngle.ButtonDropDown.Image = CType(resources.GetObject("dblAngle.ButtonDropDown.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonDropDown.Text = resources.GetString("dblAngle.ButtonDropDown.Text")
        '
        '
        '
        Me.dblAngle.ButtonFreeText.DisplayPosition = CType(resources.GetObject("dblAngle.ButtonFreeText.DisplayPosition"), Integer)
        Me.dblAngle.ButtonFreeText.Image = CType(resources.GetObject("dblAngle.ButtonFreeText.Image"), System.Drawing.Image)
        Me.dblAngle.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.dblAngle.ButtonFreeText.Text = resources.GetString("dblAngle.ButtonFreeText.Text")
        Me.dblAngle.Increment = 1.0R
        Me.dblAngle.MaxValue = 359.9R
        Me.dblAngle.MinValue = 0.0R
        Me.dblAngle.Name = "dblAngle"
        Me.dblAngle.ShowUpDown = True
        Me.dblAngle.Value = 90.0R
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
        'cmd30
        '
        resources.ApplyResources(Me.cmd30, "cmd30")
        Me.cmd30.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd30.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd30.Name = "cmd30"
        Me.cmd30.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'frmAngle
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.cmd30)
        Me.Controls.Add(Me.cmd60)
        Me.Controls.Add(Me.cmd45)
        Me.Controls.Add(Me.dblAngle)
        Me.Controls.Add(Me.lblAngle)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmAngle"
        CType(Me.dblAngle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblAngle As DevComponents.DotNetBar.LabelX
    Friend WithEvents dblAngle As DevComponents.Editors.DoubleInput
    Friend WithEvents cmd45 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd60 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd30 As DevComponents.DotNetBar.ButtonX
End Class
