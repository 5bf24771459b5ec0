<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPolarPaste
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPolarPaste))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.lblAngle = New DevComponents.DotNetBar.LabelX()
        Me.dblAngle = New DevComponents.Editors.DoubleInput()
        Me.dblOffset = New DevComponents.Editors.DoubleInput()
        CType(Me.dblAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dblOffset, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'LabelX1
        '
        resources.ApplyResources(Me.LabelX1, "LabelX1")
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.WordWrap = True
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
        '
        'dblOffset
        '
        resources.ApplyResources(Me.dblOffset, "dblOffset")
        '
        '
        '
        Me.dblOffset.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dblOffset.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dblOffset.ButtonCalculator.DisplayPosition = CType(resources.GetObject("dblOffset.ButtonCalculator.DisplayPosition"), Integer)
        Me.dblOffset.ButtonCalculator.Image = CType(resources.GetObject("dblOffset.ButtonCalculator.Image"), System.Drawing.Image)
        Me.dblOffset.ButtonCalculator.Text = resources.GetString("dblOffset.ButtonCalculator.Text")
        '
        '
        '
        Me.dblOffset.ButtonClear.DisplayPosition = CType(resources.GetObject("dblOffset.ButtonClear.DisplayPosition"), Integer)
        Me.dblOffset.ButtonClear.Image = CType(resources.GetObject("dblOffset.ButtonClear.Image"), System.Drawing.Image)
        Me.dblOffset.ButtonClear.Text = resources.GetString("dblOffset.ButtonClear.Text")
        '
        '
        '
        Me.dblOffset.ButtonCustom.DisplayPosition = CType(resources.GetObject("dblOffset.ButtonCustom.DisplayPosition"), Integer)
        Me.dblOffset.ButtonCustom.Image = CType(resources.GetObject("dblOffset.ButtonCustom.Image"), System.Drawing.Image)
        Me.dblOffset.ButtonCustom.Text = resources.GetString("dblOffset.ButtonCustom.Text")
        '
        '
        '
        Me.dblOffset.ButtonCustom2.DisplayPosition = CType(resources.GetObject("dblOffset.ButtonCustom2.DisplayPosition"), Integer)
        Me.dblOffset.ButtonCustom2.Image = CType(resources.GetObject("dblOffset.ButtonCustom2.Image"), System.Drawing.Image)
        Me.dblOffset.ButtonCustom2.Text = resources.GetString("dblOffset.ButtonCustom2.Text")
        '
        '
        '
        Me.dblOffset.ButtonDropDown.DisplayPosition = CType(resources.GetObject("dblOffset.ButtonDropDown.DisplayPosition"), Integer)
        Me.dblOffset.ButtonDropDown.Image = CType(resources.GetObject("dblOffset.ButtonDropDown.Image"), System.Drawing.Image)
        Me.dblOffset.ButtonDropDown.Text = resources.GetString("dblOffset.ButtonDropDown.Text")
        '
        '
        '
        Me.dblOffset.ButtonFreeText.DisplayPosition = CType(resources.GetObject("dblOffset.ButtonFreeText.DisplayPosition"), Integer)
        Me.dblOffset.ButtonFreeText.Image = CType(resources.GetObject("dblOffset.ButtonFreeText.Image"), System.Drawing.Image)
        Me.dblOffset.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.dblOffset.ButtonFreeText.Text = resources.GetString("dblOffset.ButtonFreeText.Text")
        Me.dblOffset.Increment = 1.0R
        Me.dblOffset.MaxValue = 100.0R
        Me.dblOffset.MinValue = -100.0R
        Me.dblOffset.Name = "dblOffset"
        Me.dblOffset.ShowUpDown = True
        Me.dblOffset.Value = 10.0R
        '
        'frmPolarPaste
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.dblOffset)
        Me.Controls.Add(Me.dblAngle)
        Me.Controls.Add(Me.lblAngle)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmPolarPaste"
        CType(Me.dblAngle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dblOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblAngle As DevComponents.DotNetBar.LabelX
    Friend WithEvents dblAngle As DevComponents.Editors.DoubleInput
    Friend WithEvents dblOffset As DevComponents.Editors.DoubleInput
End Class
