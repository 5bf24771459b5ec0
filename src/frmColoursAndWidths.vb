''' <summary>
''' Dialog that edits a document's drawing colours and line or shape sizes. On load it copies each
''' colour from doc.Colours and each size from doc.Draw into a matching picker or numeric control.
''' Both OK and Save as Default write the controls back through SaveValues. Nothing is written back
''' to the document until one of those two buttons is clicked. Save as Default also asks both
''' settings objects to store themselves as defaults.
''' </summary>
Public Class frmColoursAndWidths

    ''' <summary>
    ''' The document being edited: Load reads it and SaveValues overwrites its settings, so it must
    ''' be assigned before the form is shown.
    ''' </summary>
    Public doc As frmDocument
    Public mdi As frmMain

    Private Sub frmColoursAndWidths_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        colDot.SelectedColor = doc.Colours.Dot
        colGimp.SelectedColor = doc.Colours.Gimp
        colCurvedGimp.SelectedColor = doc.Colours.CurvedGimp
        colTally.SelectedColor = doc.Colours.Tally
        colRoseground.SelectedColor = doc.Colours.Rose
        colLeaf.SelectedColor = doc.Colours.Leaf
        colCurve.SelectedColor = doc.Colours.SmoothCurve
        colText.SelectedColor = doc.Colours.Text
        colArrow.SelectedColor = doc.Colours.Arrow

        gimpWidth.Value = doc.Draw.GimpWidth
        curvedGimpWidth.Value = doc.Draw.CurvedGimpWidth
        smoothCurveWidth.Value = doc.Draw.SmoothWidth
        leafWidth.Value = doc.Draw.LeafWidth
        arrowLineWidth.Value = doc.Draw.ArrowWidth
        arrowHeadWidth.Value = doc.Draw.ArrowSize
        fanWidth.Value = doc.Draw.FanDepth
        tallyWidth.Value = doc.Draw.TallySize
        rosegroundWidth.Value = doc.Draw.RosegroundSize
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Values are copied before DialogResult is set, because setting it closes a modal dialog.
        SaveValues()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Mirrors Load control for control, so a new setting needs a line in both methods.
    ''' </summary>
    Private Sub SaveValues()
        doc.Colours.Dot = colDot.SelectedColor
        doc.Colours.Gimp = colGimp.SelectedColor
        doc.Colours.CurvedGimp = colCurvedGimp.SelectedColor
        doc.Colours.Tally = colTally.SelectedColor
        doc.Colours.Rose = colRoseground.SelectedColor
        doc.Colours.Leaf = colLeaf.SelectedColor
        doc.Colours.SmoothCurve = colCurve.SelectedColor
        doc.Colours.Text = colText.SelectedColor
        doc.Colours.Arrow = colArrow.SelectedColor

        doc.Draw.GimpWidth = gimpWidth.Value
        doc.Draw.CurvedGimpWidth = curvedGimpWidth.Value
        doc.Draw.SmoothWidth = smoothCurveWidth.Value
        doc.Draw.LeafWidth = leafWidth.Value
        doc.Draw.ArrowWidth = arrowLineWidth.Value
        doc.Draw.ArrowSize = arrowHeadWidth.Value
        doc.Draw.FanDepth = fanWidth.Value
        doc.Draw.TallySize = tallyWidth.Value
        doc.Draw.RosegroundSize = rosegroundWidth.Value
    End Sub

    Private Sub cmdSaveAsDefault_Click(sender As Object, e As EventArgs) Handles cmdSaveAsDefault.Click
        ' The edits are applied first so SaveDefault stores the values just chosen rather than the
        ' previous ones.
        SaveValues()
        doc.Colours.SaveDefault()
        doc.Draw.SaveDefault()
        DevComponents.DotNetBar.MessageBoxEx.Show(My.Resources.Colours_and_widths_have_been_saved_as_default_, My.Resources.Save_as_Default__, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
