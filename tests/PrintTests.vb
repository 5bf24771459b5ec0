''' <summary>
''' Checks which items a design prints and how its pages are made. ItemsToPrint filters by the print
''' layer switches and the kind switches, and printing an empty design shows only a message. A
''' design wider than a page is split across pages, and each page's bitmap must show the blue of the
''' dots.
''' </summary>
Public Class PrintTests
    Private Shared Function Dot(doc As frmDocument, x As Integer, y As Integer, layer As Byte) As clsLaceItem
        ' Each dot is blue, so HasColour can find it on a page.
        Dim itm As New clsLaceItem(doc, doc.GUID, LaceItemType.LACEITEM_DOT, New Point(x, y), New Point(x, y))
        itm.Layer = layer
        itm.Colour = Color.Blue
        doc.Items.Add(itm)
        Return itm
    End Function

    <Fact>
    Public Sub OnlyTheChosenLayersAndKindsPrint()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dot(doc, 100, 100, 0)
            Dim other = Dot(doc, 200, 100, 1)
            Dim gimp As New clsLaceItem(doc, doc.GUID, LaceItemType.LACEITEM_GIMP, New Point(100, 200), New Point(300, 200))
            doc.Items.Add(gimp)
            Assert.Equal(3, doc.ItemsToPrint().Count)
            doc.PrintItems.Layers(1) = False
            Assert.DoesNotContain(other, doc.ItemsToPrint())
            ' With the dot kind switched off, the remaining dot goes too, leaving only the gimp
            ' line.
            doc.PrintItems.DrawnItems(0) = False
            Assert.Equal({gimp}, doc.ItemsToPrint())
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub AnEmptyDesignPrintsNothing()
        Dim m = StartMain()
        Try
            Dim captions = Answering(Sub() ActiveDoc(m).PrintDesign())
            Assert.Equal({Res.Nothing_To_Print___}, captions)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ADesignWiderThanAPageTilesOverSeveralPages()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Two dots 3600 units (100 grid steps of 2 mm = 20 cm) apart, printed on a 2 mm grid.
            Dot(doc, 36, 36, 0)
            Dot(doc, 3636, 36, 0)
            m.gPrefs.PrintDotSize = 9
            ' The factor turns 36 units into 2 mm in points: 2 × 72 / 25.4 points per grid step,
            ' divided by 36 units.
            doc.PDFScaleFactor = CSng(2 * 72 / 25.4 / 36)
            doc.MakePrintDocument("")
            Dim across, down As Integer
            Assert.Equal(2, doc.PrintPagesNeeded(New Size(627, 969), across, down))
            Assert.Equal(2, across)
            Dim pages = doc.PrintPages()
            Assert.Equal(2, pages.Count)
            Assert.True(HasColour(pages(0), Color.Blue))
            Assert.True(HasColour(pages(1), Color.Blue))
        Finally
            Close(m)
        End Try
    End Sub

    Private Shared Function HasColour(bmp As Bitmap, c As Color) As Boolean
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                Dim p = bmp.GetPixel(x, y)
                ' A pixel counts as blue when its blue part is more than 60 above both red and
                ' green. The scan stops at the first such pixel.
                If p.B > p.R + 60 AndAlso p.B > p.G + 60 Then Return True
            Next
        Next
        Return False
    End Function
End Class
