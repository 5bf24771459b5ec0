''' <summary>
''' Shows the program version and registration status, and lets an unregistered user enter a
''' registered name and a startup choice. The constructor loads one clsLaceUser that Load, the OK
''' button and FormClosing all read. Load uses its RegisteredUser to pick which controls show. OK
''' writes the name and the startup choice back and saves them. Closing while no name is stored
''' gives Cancel. Dragging the form with the left button moves the window.
''' </summary>
Public Class frmAbout
    Public mdi As frmMain
    Dim mouseX As Integer, mouseY As Integer
    Private myMouseDown As Boolean
    Dim User As clsLaceUser
    Private moveStart As Drawing.Point

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        User = clsLaceUser.LoadDefault()
    End Sub

    Private Sub linkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.cyretix.example/content.aspx?page=HOME")
    End Sub


    Private Sub frmAbout_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs after an OK click too, but a successful OK has already stored a name, so the
        ' OK result survives; only closing while unregistered gives Cancel.
        If User.RegisteredUser = "" Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub frmAbout_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        lblDescription.Text = "Demo Version"
        Dim sVersion As String = My.Application.Info.Version.ToString
        lblVersion.Text = sVersion

        If User.RegisteredUser = "" Then
            lblRegCode.Visible = False
            lblRegisteredTo.Visible = False
            txtRegUser.Visible = True
            lblEnterRegUser.Visible = True
            cmdOK.Text = My.Resources.Resources.Register
        Else
            lblRegCode.Visible = True
            lblRegisteredTo.Visible = True
            lblRegisteredTo.Text = My.Resources.Resources.Registered_To & User.RegisteredUser
            lblRegCode.Text = My.Resources.Resources.Serial_Number & User.Serial
            ' An empty serial replaces the label built on the line above, so a registered name
            ' without a serial still reads as demo.
            If User.Serial = "" Then
                lblRegCode.Text = My.Resources.Resources.Serial_Number__Not_Registered___Demo
            End If
        End If
        ' The checkbox is the inverse of Hide, and OK writes it back inverted the same way.
        chkShowOnStartup.Checked = Not User.Hide

    End Sub


    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        If User.RegisteredUser = "" Then
            ' No DialogResult is set on this path, so the dialog stays open for another try.
            If txtRegUser.Text = "" Then
                DevComponents.DotNetBar.TaskDialog.Show(New DevComponents.DotNetBar.TaskDialogInfo("Lace8", DevComponents.DotNetBar.eTaskDialogIcon.Exclamation, My.Resources.Resources.Registration_Error, _
                                 My.Resources.Resources.Please_enter_the_name_of_the_registered_user_before_continuing_, DevComponents.DotNetBar.eTaskDialogButton.Ok))
                Exit Sub
            End If
            User.RegisteredUser = txtRegUser.Text
            User.Hide = Not chkShowOnStartup.Checked
            User.SaveDefault()
        Else
            User.Hide = Not chkShowOnStartup.Checked
            User.SaveDefault()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then


            ' The grab point is kept in client coordinates and never changes while dragging.
            moveStart = New Drawing.Point(e.X, e.Y)
        End If
    End Sub

    Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' The bitwise And tests the left-button bit, so dragging continues even if other buttons
        ' are also held. For example, with a grab at (10,10) and the cursor at client (15,12), the
        ' form shifts by (5,2), which puts the cursor back at (10,10).
        If e.Button And Windows.Forms.MouseButtons.Left Then
            Dim delta As New Drawing.Point(e.X - moveStart.X, e.Y - moveStart.Y)
            Me.Location = New Drawing.Point(Me.Location.X + delta.X, Me.Location.Y + delta.Y)
        End If
    End Sub


End Class
