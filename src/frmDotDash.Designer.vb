<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDotDash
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDotDash))
    Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
    Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
    Me.txtNumDots = New DevComponents.Editors.IntegerInput()
    Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
    Me.chkLeaveOriginal = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.chkSpaceEvenly = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.lblOffsetAngle = New DevComponents.DotNetBar.LabelX()
    Me.txtOffsetAngle = New DevComponents.Editors.IntegerInput()
    CType(Me.txtNumDots, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtOffsetAngle, System.ComponentModel.ISupportInitialize).BeginInit()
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
    'txtNumDots
    '
    resources.ApplyResources(Me.txtNumDots, "txtNumDots")
    '
    '
    '
    Me.txtNumDots.BackgroundStyle.Class = "DateTimeInputBackground"
    Me.txtNumDots.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    '
    '
    '
    Me.txtNumDots.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonCalculator.DisplayPosition"), Integer)
    Me.txtNumDots.ButtonCalculator.Image = CType(resources.GetObject("txtNumDots.ButtonCalculator.Image"), System.Drawing.Image)
    Me.txtNumDots.ButtonCalculator.Text = resources.GetString("txtNumDots.ButtonCalculator.Text")
    Me.txtNumDots.ButtonCalculator.Visible = True
    '
    '
    '
    Me.txtNumDots.ButtonClear.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonClear.DisplayPosition"), Integer)
    Me.txtNumDots.ButtonClear.Image = CType(resources.GetObject("txtNumDots.ButtonClear.Image"), System.Drawing.Image)
    Me.txtNumDots.ButtonClear.Text = resources.GetString("txtNumDots.ButtonClear.Text")
    '
    '
    '
    Me.txtNumDots.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonCustom.DisplayPosition"), Integer)
    Me.txtNumDots.ButtonCustom.Image = CType(resources.GetObject("txtNumDots.ButtonCustom.Image"), System.Drawing.Image)
    Me.txtNumDots.ButtonCustom.Text = resources.GetString("txtNumDots.ButtonCustom.Text")
    '
    '
    '
    Me.txtNumDots.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonCustom2.DisplayPosition"), Integer)
    Me.txtNumDots.ButtonCustom2.Image = CType(resources.GetObject("txtNumDots.ButtonCustom2.Image"), System.Drawing.Image)
    Me.txtNumDots.ButtonCustom2.Text = resources.GetString("txtNumDots.ButtonCustom2.Text")
    '
    '
    '
    Me.txtNumDots.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonDropDown.DisplayPosition"), Integer)
    Me.txtNumDots.ButtonDropDown.Image = CType(resources.GetObject("txtNumDots.ButtonDropDown.Image"), System.Drawing.Image)
    Me.txtNumDots.ButtonDropDown.Text = resources.GetString("txtNumDots.ButtonDropDown.Text")
    '
    '
    '
    Me.txtNumDots.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonFreeText.DisplayPosition"), Integer)
    Me.txtNumDots.ButtonFreeText.Image = CType(resources.GetObject("txtNumDots.ButtonFreeText.Image"), System.Drawing.Image)
    Me.txtNumDots.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
    Me.txtNumDots.ButtonFreeText.Text = resources.GetString("txtNumDots.ButtonFreeText.Text")
    Me.txtNumDots.MaxValue = 1000
    Me.txtNumDots.MinValue = 1
    Me.txtNumDots.Name = "txtNumDots"
    Me.txtNumDots.ShowUpDown = True
    Me.txtNumDots.Value = 10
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
    'chkSpaceEvenly
    '
    resources.ApplyResources(Me.chkSpaceEvenly, "chkSpaceEvenly")
    '
    '
    '
    Me.chkSpaceEvenly.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.chkSpaceEvenly.Checked = True
    Me.chkSpaceEvenly.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkSpaceEvenly.CheckValue = "Y"
    Me.chkSpaceEvenly.Name = "chkSpaceEvenly"
    Me.chkSpaceEvenly.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
    'txtOffsetAngle
    '
    resources.ApplyResources(Me.txtOffsetAngle, "txtOffsetAngle")
    '
    '
    '
    Me.txtOffsetAngle.BackgroundStyle.Class = "DateTimeInputBackground"
    Me.txtOffsetAngle.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    '
    '
    '
    Me.txtOffsetAngle.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtOffsetAngle.ButtonCalculator.DisplayPosition"), Integer)
    Me.txtOffsetAngle.ButtonCalculator.Image = CType(resources.GetObject("txtOffsetAngle.ButtonCalculator.Image"), System.Drawing.Image)
    Me.txtOffsetAngle.ButtonCalculator.Text = resources.GetString("txtOffsetAngle.ButtonCalculator.Text")
    Me.txtOffsetAngle.ButtonCalculator.Visible = True
    '
    '
    '
    Me.txtOffsetAngle.ButtonClear.DisplayPosition = CType(resources.GetObject("txtOffsetAngle.ButtonClear.DisplayPosition"), Integer)
    Me.txtOffsetAngle.ButtonClear.Image = CType(resources.GetObject("txtOffsetAngle.ButtonClear.Image"), System.Drawing.Image)
    Me.txtOffsetAngle.ButtonClear.Text = resources.GetString("txtOffsetAngle.ButtonClear.Text")
    '
    '
    '
    Me.txtOffsetAngle.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtOffsetAngle.ButtonCustom.DisplayPosition"), Integer)
    Me.txtOffsetAngle.ButtonCustom.Image = CType(resources.GetObject("txtOffsetAngle.ButtonCustom.Image"), System.Drawing.Image)
    Me.txtOffsetAngle.ButtonCustom.Text = resources.GetString("txtOffsetAngle.ButtonCustom.Text")
    '
    '
    '
    Me.txtOffsetAngle.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtOffsetAngle.ButtonCustom2.DisplayPosition"), Integer)
    Me.txtOffsetAngle.ButtonCustom2.Image = CType(resources.GetObject("txtOffsetAngle.ButtonCustom2.Image"), System.Drawing.Image)
    Me.txtOffsetAngle.ButtonCustom2.Text = resources.GetString("txtOffsetAngle.ButtonCustom2.Text")
    '
    '
    '
    Me.txtOffsetAngle.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtOffsetAngle.ButtonDropDown.DisplayPosition"), Integer)
    Me.txtOffsetAngle.ButtonDropDown.Image = CType(resources.GetObject("txtOffsetAngle.ButtonDropDown.Image"), System.Drawing.Image)
    Me.txtOffsetAngle.ButtonDropDown.Text = resources.GetString("txtOffsetAngle.ButtonDropDown.Text")
    '
    '
    '
    Me.txtOffsetAngle.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtOffsetAngle.ButtonFreeText.DisplayPosition"), Integer)
    Me.txtOffsetAngle.ButtonFreeText.Image = CType(resources.GetObject("txtOffsetAngle.ButtonFreeText.Image"), System.Drawing.Image)
    Me.txtOffsetAngle.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
    Me.txtOffsetAngle.ButtonFreeText.Text = resources.GetString("txtOffsetAngle.ButtonFreeText.Text")
    Me.txtOffsetAngle.MaxValue = 359
    Me.txtOffsetAngle.MinValue = 0
    Me.txtOffsetAngle.Name = "txtOffsetAngle"
    Me.txtOffsetAngle.ShowUpDown = True
    '
    'frmDotDash
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ControlBox = False
    Me.Controls.Add(Me.txtOffsetAngle)
    Me.Controls.Add(Me.lblOffsetAngle)
    Me.Controls.Add(Me.chkSpaceEvenly)
    Me.Controls.Add(Me.chkLeaveOriginal)
    Me.Controls.Add(Me.LabelX1)
    Me.Controls.Add(Me.txtNumDots)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdOK)
    Me.DoubleBuffered = True
    Me.EnableGlass = False
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Name = "frmDotDash"
    CType(Me.txtNumDots, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtOffsetAngle, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
  Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
  Friend WithEvents txtNumDots As DevComponents.Editors.IntegerInput
  Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
  Friend WithEvents chkLeaveOriginal As DevComponents.DotNetBar.Controls.CheckBoxX
  Friend WithEvents chkSpaceEvenly As DevComponents.DotNetBar.Controls.CheckBoxX
  Friend WithEvents lblOffsetAngle As DevComponents.DotNetBar.LabelX
  Friend WithEvents txtOffsetAngle As DevComponents.Editors.IntegerInput
End Class
