Imports System.Drawing.Text

''' <summary>
''' The font list of frmAddText: a drop-down list of the installed font family names (as String
''' items), each drawn in its own face at FontSize points. The closed box shows the name in the
''' control's own font.
''' </summary>
Public Class FontCombo
    Inherits ComboBox

    ''' <summary>
    ''' The size in points the names are previewed at in the open list.
    ''' </summary>
    Public Property FontSize As Single = 12

    Public Sub New()
        DrawMode = DrawMode.OwnerDrawVariable
        DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    ''' <summary>
    ''' Fills the list with the installed font family names, sorted. With clear = True the list is
    ''' emptied first; otherwise names are only added to an empty list. The names are read once
    ''' and kept in Globals.g_FontNames.
    ''' </summary>
    Public Sub Populate(clear As Boolean)
        If clear Then Items.Clear()
        If Items.Count > 0 Then Exit Sub
        If g_FontNames Is Nothing OrElse g_FontNames.Count = 0 Then
            g_FontNames = New List(Of String)
            Using fonts As New InstalledFontCollection
                For Each ff As FontFamily In fonts.Families
                    g_FontNames.Add(ff.Name)
                Next
            End Using
            g_FontNames.Sort()
        End If
        If g_FontNames.Count = 0 Then
            MsgBox(My.Resources.Cannot_locate_any_Windows_fonts__)
            Exit Sub
        End If
        BeginUpdate()
        For Each name As String In g_FontNames
            Items.Add(name)
        Next
        EndUpdate()
    End Sub

    ''' <summary>
    ''' The name in its own face, or Nothing when the family has no usable style.
    ''' </summary>
    Private Function PreviewFont(name As String) As Font
        Try
            Dim ff As New FontFamily(name)
            For Each fs As FontStyle In New FontStyle() {FontStyle.Regular, FontStyle.Bold, FontStyle.Italic}
                If ff.IsStyleAvailable(fs) Then Return New Font(ff, FontSize, fs, GraphicsUnit.Point)
            Next
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    Protected Overrides Sub OnMeasureItem(e As MeasureItemEventArgs)
        MyBase.OnMeasureItem(e)
        If e.Index < 0 OrElse e.Index >= Items.Count Then Exit Sub
        Dim f As Font = PreviewFont(Items(e.Index).ToString)
        If f Is Nothing Then f = New Font(Font.FontFamily, FontSize, FontStyle.Regular, GraphicsUnit.Point)
        Using f
            e.ItemHeight = Math.Max(CInt(Math.Ceiling(f.GetHeight(e.Graphics))) + 2, Font.Height)
        End Using
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 AndAlso e.Index < Items.Count Then
            Dim name As String = Items(e.Index).ToString
            Dim f As Font = Nothing
            If (e.State And DrawItemState.ComboBoxEdit) = 0 Then f = PreviewFont(name)
            Dim textFont As Font = If(f, Font)
            TextRenderer.DrawText(e.Graphics, name, textFont, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            If f IsNot Nothing Then f.Dispose()
        End If
        e.DrawFocusRectangle()
        MyBase.OnDrawItem(e)
    End Sub
End Class
