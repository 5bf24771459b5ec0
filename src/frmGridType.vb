''' <summary>
''' Dialog that edits a clsGridParams object and, when doc is set, that document's IsLogGrid flag.
''' Load copies Params into the controls, and OK parses the text boxes and writes the values back.
''' Params must be assigned before the form loads, because Load reads it without a null check.
''' </summary>
Public Class frmGridType
    Public Params As clsGridParams
    Public doc As frmDocument

    Private Class ListItem

        Property ID As Integer
        Property Text As String

        Public Sub New(ByVal ID As Integer, ByVal Text As String)
            Me.ID = ID
            Me.Text = Text
        End Sub

    End Class

    Private Sub frmGridType_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        For f As Integer = 5 To 85
            Dim newItem As New System.Windows.Forms.ListViewItem

            Me.cmboAngle.Items.Add(New ListItem(f, f.ToString & "°"))
        Next

        ' These strings bind to the ListItem property names, so renaming either property breaks
        ' what the combo shows.
        Me.cmboAngle.DisplayMember = "Text"
        Me.cmboAngle.ValueMember = "ID"

        With Me.Params
            ' The list holds 5 to 85 degrees, so the index is the angle minus 5 (45 gives 40); an
            ' angle outside 5 to 85 selects the nearest end of the list.
            cmboAngle.SelectedIndex = Math.Max(5, Math.Min(85, CInt(.Angle))) - 5
            txtUserAngle.Text = .Angle.ToString
            ' Each type has its own check box, so only the box matching the current type starts
            ' checked.
            chkStraight.Checked = (.Type = modEnums.GridType.Straight)
            chkAngled.Checked = (.Type = modEnums.GridType.Angled)
            chkUserAngle.Checked = (.Type = modEnums.GridType.User)
            chkPolar.Checked = (.Type = modEnums.GridType.Polar)
            txtRatio.Text = .PRatio.ToString
            txtLimitAngle.Text = .DrawAngle.ToString
            chkLimitAngle.Checked = .QtrPolar
            chkCorner.Checked = .Corner
            chkLogGrid.Visible = g_IsEvelynsVersion
            If doc IsNot Nothing Then
                chkLogGrid.Checked = doc.IsLogGrid
            End If
        End With
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Dim userAngle, ratio As Single
        Dim limitAngle As Integer
        ' All parsing happens before Params is touched, so bad input leaves Params unchanged and
        ' the dialog open. The user angle is parsed only when its box is checked.
        If Not Single.TryParse(txtRatio.Text, ratio) OrElse Not Integer.TryParse(txtLimitAngle.Text, limitAngle) OrElse
            (chkUserAngle.Checked AndAlso Not Single.TryParse(txtUserAngle.Text, userAngle)) Then
            MessageBox.Show("Please enter a valid number.")
            Exit Sub
        End If
        With Me.Params
            ' This turns the list index back into degrees, so index 40 gives 45.
            .Angle = cmboAngle.SelectedIndex() + 5
            ' Later checks override earlier ones, so the precedence is Polar, then Straight, then
            ' User, then Angled when nothing is checked.
            .Type = modEnums.GridType.Angled
            If chkUserAngle.Checked Then
                .Angle = userAngle
                .Type = modEnums.GridType.User
            End If
            If chkStraight.Checked Then
                .Type = modEnums.GridType.Straight
            End If
            If chkPolar.Checked Then
                .Type = modEnums.GridType.Polar
            End If
            .PRatio = ratio
            .DrawAngle = limitAngle
            .QtrPolar = chkLimitAngle.Checked
            .Corner = chkCorner.Checked
            If doc IsNot Nothing Then
                doc.IsLogGrid = chkLogGrid.Checked
            End If
        End With
        ' Setting DialogResult closes a dialog shown with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
