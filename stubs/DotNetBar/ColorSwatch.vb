' Stand-in for DevComponents DotNetBar: paints the colour swatch that the colour pickers show.

Namespace DevComponents.DotNetBar

    Friend Module ColorSwatch

        ''' <summary>
        ''' Returns a new image: a copy of baseImage (or a blank one), made big enough for area, with
        ''' area filled in the given colour and outlined.
        ''' </summary>
        Function Paint(baseImage As Image, area As Rectangle, color As Color) As Image
            Dim width = Math.Max(If(baseImage Is Nothing, 0, baseImage.Width), area.Right + area.X)
            Dim height = Math.Max(If(baseImage Is Nothing, 0, baseImage.Height), area.Bottom + area.Y)
            Dim result As New Bitmap(Math.Max(width, 1), Math.Max(height, 1))
            Using g = Graphics.FromImage(result)
                If baseImage IsNot Nothing Then g.DrawImage(baseImage, 0, 0, baseImage.Width, baseImage.Height)
                If area.Width > 1 AndAlso area.Height > 1 Then
                    Using brush As New SolidBrush(color)
                        g.FillRectangle(brush, area)
                    End Using
                    g.DrawRectangle(Pens.Gray, area.X, area.Y, area.Width - 1, area.Height - 1)
                End If
            End Using
            Return result
        End Function

    End Module

End Namespace
