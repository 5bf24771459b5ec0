<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.Container = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.lblDescription = New DevComponents.DotNetBar.LabelX()
        Me.chkShowOnStartup = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtRegUser = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblEnterRegUser = New DevComponents.DotNetBar.LabelX()
        Me.lblRegCode = New DevComponents.DotNetBar.LabelX()
        Me.lblRegisteredTo = New DevComponents.DotNetBar.LabelX()
        Me.lblVersion = New DevComponents.DotNetBar.LabelX()
        Me.linkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblDescription.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.lblDescription.BackgroundStyle.BorderBottomWidth = 1
        Me.lblDescription.BackgroundStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDescription.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.lblDescription.BackgroundStyle.BorderLeftWidth = 1
        Me.lblDescription.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.lblDescription.BackgroundStyle.BorderRightWidth = 1
        Me.lblDescription.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.lblDescription.BackgroundStyle.BorderTopWidth = 1
        Me.lblDescription.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'chkShowOnStartup
        '
        resources.ApplyResources(Me.chkShowOnStartup, "chkShowOnStartup")
        Me.chkShowOnStartup.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkShowOnStartup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkShowOnStartup.CheckBoxPosition = DevComponents.DotNetBar.eCheckBoxPosition.Right
        Me.chkShowOnStartup.Name = "chkShowOnStartup"
        Me.chkShowOnStartup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkShowOnStartup.TextColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'txtRegUser
        '
        resources.ApplyResources(Me.txtRegUser, "txtRegUser")
        '
        '
        '
        Me.txtRegUser.Border.Class = "TextBoxBorder"
        Me.txtRegUser.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRegUser.ButtonCustom.DisplayPosition = CType(resources.GetObject("txtRegUser.ButtonCustom.DisplayPosition"), DevComponents.DotNetBar.eButtonDisplayPosition)
        Me.txtRegUser.ButtonCustom.Image = CType(resources.GetObject("txtRegUser.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtRegUser.ButtonCustom.Text = resources.GetString("txtRegUser.ButtonCustom.Text")
        Me.txtRegUser.ButtonCustom2.DisplayPosition = CType(resources.GetObject("txtRegUser.ButtonCustom2.DisplayPosition"), DevComponents.DotNetBar.eButtonDisplayPosition)
        Me.txtRegUser.ButtonCustom2.Image = CType(resources.GetObject("txtRegUser.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtRegUser.ButtonCustom2.Text = resources.GetString("txtRegUser.ButtonCustom2.Text")
        Me.txtRegUser.Name = "txtRegUser"
        '
        'lblEnterRegUser
        '
        resources.ApplyResources(Me.lblEnterRegUser, "lblEnterRegUser")
        '
        '
        '
        Me.lblEnterRegUser.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblEnterRegUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblEnterRegUser.Name = "lblEnterRegUser"
        '
        'lblRegCode
        '
        resources.ApplyResources(Me.lblRegCode, "lblRegCode")
        '
        '
        '
        Me.lblRegCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRegCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRegCode.Name = "lblRegCode"
        '
        'lblRegisteredTo
        '
        resources.ApplyResources(Me.lblRegisteredTo, "lblRegisteredTo")
        '
        '
        '
        Me.lblRegisteredTo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRegisteredTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRegisteredTo.Name = "lblRegisteredTo"
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.lblVersion.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.lblVersion.BackgroundStyle.BorderBottomWidth = 1
        Me.lblVersion.BackgroundStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblVersion.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.lblVersion.BackgroundStyle.BorderLeftWidth = 1
        Me.lblVersion.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.lblVersion.BackgroundStyle.BorderRightWidth = 1
        Me.lblVersion.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Solid]
        Me.lblVersion.BackgroundStyle.BorderTopWidth = 1
        Me.lblVersion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'linkLabel1
        '
        resources.ApplyResources(Me.linkLabel1, "linkLabel1")
        Me.linkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.linkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.linkLabel1.Name = "linkLabel1"
        Me.linkLabel1.TabStop = True
        Me.linkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.chkShowOnStartup)
        Me.Panel1.Controls.Add(Me.txtRegUser)
        Me.Panel1.Controls.Add(Me.lblEnterRegUser)
        Me.Panel1.Controls.Add(Me.linkLabel1)
        Me.Panel1.Controls.Add(Me.lblRegCode)
        Me.Panel1.Controls.Add(Me.lblRegisteredTo)
        Me.Panel1.Name = "Panel1"
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmAbout
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.BackgroundImage = Global.Forms.My.Resources.LaceResources.splashbackground
        Me.BottomLeftCornerSize = 40
        Me.BottomRightCornerSize = 40
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblVersion)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.TopLeftCornerSize = 40
        Me.TopRightCornerSize = 40
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDescription As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkShowOnStartup As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtRegUser As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblEnterRegUser As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblRegCode As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblRegisteredTo As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblVersion As DevComponents.DotNetBar.LabelX
    Private WithEvents linkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
End Class
