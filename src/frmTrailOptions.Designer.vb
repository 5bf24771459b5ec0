<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrailOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrailOptions))
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.txtNumDots = New DevComponents.Editors.IntegerInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.lblDistance = New DevComponents.DotNetBar.LabelX()
        Me.txtDistanceFromLine = New DevComponents.Editors.IntegerInput()
        CType(Me.txtNumDots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDistanceFromLine, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.txtNumDots.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonCalculator.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtNumDots.ButtonCalculator.Image = CType(resources.GetObject("txtNumDots.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtNumDots.ButtonCalculator.Text = resources.GetString("txtNumDots.ButtonCalculator.Text")
        Me.txtNumDots.ButtonCalculator.Visible = True
        '
        '
        '
        Me.txtNumDots.ButtonClear.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonClear.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtNumDots.ButtonClear.Image = CType(resources.GetObject("txtNumDots.ButtonClear.Image"), System.Drawing.Image)
        Me.txtNumDots.ButtonClear.Text = resources.GetString("txtNumDots.ButtonClear.Text")
        '
        '
        '
        Me.txtNumDots.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonCustom.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtNumDots.ButtonCustom.Image = CType(resources.GetObject("txtNumDots.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtNumDots.ButtonCustom.Text = resources.GetString("txtNumDots.ButtonCustom.Text")
        '
        '
        '
        Me.txtNumDots.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonCustom2.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtNumDots.ButtonCustom2.Image = CType(resources.GetObject("txtNumDots.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtNumDots.ButtonCustom2.Text = resources.GetString("txtNumDots.ButtonCustom2.Text")
        '
        '
        '
        Me.txtNumDots.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonDropDown.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtNumDots.ButtonDropDown.Image = CType(resources.GetObject("txtNumDots.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtNumDots.ButtonDropDown.Text = resources.GetString("txtNumDots.ButtonDropDown.Text")
        '
        '
        '
        Me.txtNumDots.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtNumDots.ButtonFreeText.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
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
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Name = "LabelX1"
        '
        'lblDistance
        '
        resources.ApplyResources(Me.lblDistance, "lblDistance")
        Me.lblDistance.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDistance.Name = "lblDistance"
        '
        'txtDistanceFromLine
        '
        resources.ApplyResources(Me.txtDistanceFromLine, "txtDistanceFromLine")
        '
        '
        '
        Me.txtDistanceFromLine.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtDistanceFromLine.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtDistanceFromLine.ButtonCalculator.DisplayPosition = CType(resources.GetObject("txtDistanceFromLine.ButtonCalculator.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtDistanceFromLine.ButtonCalculator.Image = CType(resources.GetObject("txtDistanceFromLine.ButtonCalculator.Image"), System.Drawing.Image)
        Me.txtDistanceFromLine.ButtonCalculator.Text = resources.GetString("txtDistanceFromLine.ButtonCalculator.Text")
        Me.txtDistanceFromLine.ButtonCalculator.Visible = True
        '
        '
        '
        Me.txtDistanceFromLine.ButtonClear.DisplayPosition = CType(resources.GetObject("txtDistanceFromLine.ButtonClear.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtDistanceFromLine.ButtonClear.Image = CType(resources.GetObject("txtDistanceFromLine.ButtonClear.Image"), System.Drawing.Image)
        Me.txtDistanceFromLine.ButtonClear.Text = resources.GetString("txtDistanceFromLine.ButtonClear.Text")
        '
        '
        '
        Me.txtDistanceFromLine.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtDistanceFromLine.ButtonCustom.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtDistanceFromLine.ButtonCustom.Image = CType(resources.GetObject("txtDistanceFromLine.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDistanceFromLine.ButtonCustom.Text = resources.GetString("txtDistanceFromLine.ButtonCustom.Text")
        '
        '
        '
        Me.txtDistanceFromLine.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtDistanceFromLine.ButtonCustom2.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtDistanceFromLine.ButtonCustom2.Image = CType(resources.GetObject("txtDistanceFromLine.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtDistanceFromLine.ButtonCustom2.Text = resources.GetString("txtDistanceFromLine.ButtonCustom2.Text")
        '
        '
        '
        Me.txtDistanceFromLine.ButtonDropDown.DisplayPosition = CType(resources.GetObject("txtDistanceFromLine.ButtonDropDown.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtDistanceFromLine.ButtonDropDown.Image = CType(resources.GetObject("txtDistanceFromLine.ButtonDropDown.Image"), System.Drawing.Image)
        Me.txtDistanceFromLine.ButtonDropDown.Text = resources.GetString("txtDistanceFromLine.ButtonDropDown.Text")
        '
        '
        '
        Me.txtDistanceFromLine.ButtonFreeText.DisplayPosition = CType(resources.GetObject("txtDistanceFromLine.ButtonFreeText.DisplayPosition"), DevComponents.Editors.eButtonDisplayPosition)
        Me.txtDistanceFromLine.ButtonFreeText.Image = CType(resources.GetObject("txtDistanceFromLine.ButtonFreeText.Image"), System.Drawing.Image)
        Me.txtDistanceFromLine.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtDistanceFromLine.ButtonFreeText.Text = resources.GetString("txtDistanceFromLine.ButtonFreeText.Text")
        Me.txtDistanceFromLine.MaxValue = 20
        Me.txtDistanceFromLine.MinValue = 1
        Me.txtDistanceFromLine.Name = "txtDistanceFromLine"
        Me.txtDistanceFromLine.ShowUpDown = True
        Me.txtDistanceFromLine.Value = 1
        '
        'frmTrailOptions
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.txtDistanceFromLine)
        Me.Controls.Add(Me.lblDistance)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtNumDots)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmTrailOptions"
        CType(Me.txtNumDots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDistanceFromLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtNumDots As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblDistance As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDistanceFromLine As DevComponents.Editors.IntegerInput
End Class
