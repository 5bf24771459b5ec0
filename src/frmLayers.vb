' Edits twenty layers held in Params through a dialog. Load copies each layer's name, visibility,
' lock state, colour and item count into controls found by name prefix plus a 1-based number. OK
' writes the same fields, except counts, back into Params and closes the dialog. The caller must
' set Params and NumItems before showing the form, then read SaveAsDefault afterwards.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Public Class frmLayers

    ''' <summary>
    ''' Read on Load and written in place on OK, so Cancel leaves it unchanged.
    ''' </summary>
    Public Params As LaceLayers
    ''' <summary>
    ''' Twenty display-only counts, indexes 0 to 19.
    ''' </summary>
    Public NumItems(19) As Integer
    Public SaveAsDefault As Boolean

    Private Sub frmLayers_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SaveAsDefault = False

        For i = 1 To 20

            ' Layer 1 maps to control name1 and array index 0.
            Dim txt As TextBoxX = CType(Me.Controls.Find("name" & i.ToString, True)(0), TextBoxX)
            txt.Text = Params.LayerName(i - 1)
            Dim swv As SwitchButton = CType(Me.Controls.Find("swv" & i.ToString, True)(0), SwitchButton)
            swv.Value = Params.Active(i - 1)
            Dim swl As SwitchButton = CType(Me.Controls.Find("swl" & i.ToString, True)(0), SwitchButton)
            ' The lock switch is inverted: on means unlocked.
            swl.Value = Not (Params.Locked(i - 1))
            Dim col As ColorPickerButton = CType(Me.Controls.Find("col" & i.ToString, True)(0), ColorPickerButton)
            col.SelectedColor = Params.Colour(i - 1)
            Dim lab As LabelX = CType(Me.Controls.Find("li" & i.ToString, True)(0), LabelX)
            lab.Text = NumItems(i - 1).ToString
        Next

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        For i = 1 To 20
            Dim txt As TextBoxX = CType(Me.Controls.Find("name" & i.ToString, True)(0), TextBoxX)
            Params.LayerName(i - 1) = txt.Text
            Dim swv As SwitchButton = CType(Me.Controls.Find("swv" & i.ToString, True)(0), SwitchButton)
            Params.Active(i - 1) = swv.Value
            Dim swl As SwitchButton = CType(Me.Controls.Find("swl" & i.ToString, True)(0), SwitchButton)
            ' Inverts the switch back, so off stores Locked as True.
            Params.Locked(i - 1) = Not (swl.Value)
            Dim col As ColorPickerButton = CType(Me.Controls.Find("col" & i.ToString, True)(0), ColorPickerButton)
            Params.Colour(i - 1) = col.SelectedColor
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        For i = 0 To 19
            NumItems(i) = 0
        Next

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub cmdUnlockAll_Click(sender As Object, e As EventArgs) Handles cmdUnlockAll.Click
        For i = 1 To 20
            Dim swl As SwitchButton = CType(Me.Controls.Find("swl" & i.ToString, True)(0), SwitchButton)
            ' True means unlocked here; Params changes only on OK.
            swl.Value = True
        Next
    End Sub

    Private Sub cmdLockAll_Click(sender As Object, e As EventArgs) Handles cmdLockAll.Click
        For i = 1 To 20
            Dim swl As SwitchButton = CType(Me.Controls.Find("swl" & i.ToString, True)(0), SwitchButton)
            swl.Value = False
        Next
    End Sub

    Private Sub cmdSaveAsDefault_Click(sender As Object, e As EventArgs) Handles cmdSaveAsDefault.Click
        SaveAsDefault = True
        ' The flag is set before reusing OK so the caller sees both.
        cmdOK_Click(sender, e)
    End Sub
End Class
