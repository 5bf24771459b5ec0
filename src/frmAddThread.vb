Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Adds a thread, a name and its wraps per cm, to the end of Threads.xml in AppSettingsFolder
''' (the list frmSelectThread shows and reloads after OK). OK closes the dialog only once the
''' thread is saved; Cancel changes nothing.
''' </summary>
Public Class frmAddThread
    Inherits DevComponents.DotNetBar.Office2007Form

    Friend WithEvents lblThreadName As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtThreadName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblWraps As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' The box only accepts 1 to 200 and starts at 20, so the stored Wraps value stays within that
    ''' range.
    ''' </summary>
    Friend WithEvents txtWraps As DevComponents.Editors.IntegerInput
    Friend WithEvents cmdOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblThreadName = New DevComponents.DotNetBar.LabelX()
        Me.txtThreadName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblWraps = New DevComponents.DotNetBar.LabelX()
        Me.txtWraps = New DevComponents.Editors.IntegerInput()
        Me.cmdOK = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'lblThreadName
        '
        Me.lblThreadName.Location = New System.Drawing.Point(12, 14)
        Me.lblThreadName.Name = "lblThreadName"
        Me.lblThreadName.Size = New System.Drawing.Size(95, 20)
        Me.lblThreadName.Text = "Thread name:"
        '
        'txtThreadName
        '
        Me.txtThreadName.Location = New System.Drawing.Point(112, 12)
        Me.txtThreadName.MaxLength = 60
        Me.txtThreadName.Name = "txtThreadName"
        Me.txtThreadName.Size = New System.Drawing.Size(216, 20)
        Me.txtThreadName.TabIndex = 0
        '
        'lblWraps
        '
        Me.lblWraps.Location = New System.Drawing.Point(12, 46)
        Me.lblWraps.Name = "lblWraps"
        Me.lblWraps.Size = New System.Drawing.Size(95, 20)
        Me.lblWraps.Text = "Wraps per cm:"
        '
        'txtWraps
        '
        Me.txtWraps.Location = New System.Drawing.Point(112, 44)
        Me.txtWraps.MinValue = 1
        Me.txtWraps.MaxValue = 200
        Me.txtWraps.Value = 20
        Me.txtWraps.Name = "txtWraps"
        Me.txtWraps.ShowUpDown = True
        Me.txtWraps.Size = New System.Drawing.Size(70, 20)
        Me.txtWraps.TabIndex = 1
        '
        'cmdOK
        '
        Me.cmdOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdOK.Image = Global.Forms.My.Resources.LaceResources.tick
        Me.cmdOK.ImageTextSpacing = 5
        Me.cmdOK.Location = New System.Drawing.Point(148, 84)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(85, 28)
        Me.cmdOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Image = Global.Forms.My.Resources.LaceResources.cross
        Me.cmdCancel.ImageTextSpacing = 5
        Me.cmdCancel.Location = New System.Drawing.Point(243, 84)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 28)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'frmAddThread
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(340, 124)
        Me.Controls.Add(Me.lblThreadName)
        Me.Controls.Add(Me.txtThreadName)
        Me.Controls.Add(Me.lblWraps)
        Me.Controls.Add(Me.txtWraps)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddThread"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Thread"
        Me.ResumeLayout(False)
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As EventArgs) Handles cmdOK.Click
        ' The name is tested after trimming, so a name made only of spaces is refused and the
        ' dialog stays open.
        If txtThreadName.Text.Trim = "" Then
            MessageBoxEx.Show(My.Resources.You_must_select_a_user_thread_name_, My.Resources.Add_Thread_Error__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The whole list is read, the new thread appended and the file written again, the way
        ' frmSelectThread rewrites it after a delete.
        Dim ThreadList As New List(Of Thread)
        Dim strFileName As String = AppSettingsFolder & "Threads.xml"
        Try
            ' The folder is created first so that the StreamWriter below can create Threads.xml
            ' when it does not exist yet.
            If Not Directory.Exists(AppSettingsFolder) Then Directory.CreateDirectory(AppSettingsFolder)
            Dim s1 As New XmlSerializer(GetType(List(Of Thread)))
            ' A missing or zero-length file is not deserialized; the list then starts empty and
            ' the new thread becomes its only entry.
            If File.Exists(strFileName) AndAlso New FileInfo(strFileName).Length > 0 Then
                Using reader As New StreamReader(strFileName)
                    ThreadList = s1.Deserialize(reader)
                End Using
            End If
            Dim NewThread As New Thread
            ' The name is not checked against the list, so a name that is already there is added
            ' again as a second entry.
            NewThread.Name = txtThreadName.Text.Trim
            NewThread.Wraps = txtWraps.Value
            ThreadList.Add(NewThread)
            ' StreamWriter overwrites the file, so the whole list is written back.
            Using writer As New StreamWriter(strFileName)
                s1.Serialize(writer, ThreadList)
            End Using
        Catch ex As Exception
            ' A failure while reading or writing shows this message and leaves the dialog open.
            MessageBoxEx.Show(My.Resources.Error_loading_threadfile__ & ex.Message, My.Resources.Add_Thread_Error__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        ' cmdOK has no DialogResult of its own, so the dialog closes with OK only here, after a
        ' successful save.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
