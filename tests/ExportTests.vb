Imports System.Reflection
Imports System.Xml.Serialization

Public Class ExportTests
    ' Two dots ten grid steps (36 design units each) apart.
    Private Shared Sub TwoDots(doc As frmDocument, Optional diagonal As Boolean = False)
        AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(36, 36), New Point(36, 36))
        Dim p As New Point(396, If(diagonal, 396, 36))
        AddItem(doc, LaceItemType.LACEITEM_DOT, p, p)
    End Sub

    ''' <summary>
    ''' Clicks the main window's export item and answers what it opens: fill sets a dialog up before
    ''' its OK, the save dialog gets file (Nothing cancels it), message box texts go to texts.
    ''' </summary>
    Private Shared Function Export(item As ToolStripItem, file As String, fill As Action(Of Form), texts As List(Of String)) As List(Of String)
        Return Answering(Sub() item.PerformClick(),
            Function(f As Form) As DialogResult
                Dim msg = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If msg IsNot Nothing Then
                    texts.Add(CStr(msg.GetValue(f)))
                    Return DialogResult.OK
                End If
                If TypeOf f Is frmShowPDF Then Return DialogResult.OK
                Dim ok As Button
                If f.Controls.Find("cmdOK", True).Length > 0 Then
                    fill?.Invoke(f)
                    ok = Find(Of Button)(f, "cmdOK")
                Else
                    ' Mono's save dialog: the file name box, then Save.
                    If file Is Nothing Then Return DialogResult.Cancel
                    All(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                    ok = All(f).OfType(Of Button).First(Function(b) b.Text = "Save")
                End If
                ok.PerformClick()
                Return If(f.DialogResult = DialogResult.None, DialogResult.Cancel, f.DialogResult)
            End Function)
    End Function

    Private Shared Iterator Function All(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each inner In All(child)
                Yield inner
            Next
        Next
    End Function

    ' Fills the bitmap options (by grid, at dpi) and picks the grid row.
    Private Shared Sub ByGrid(f As Form, row As Integer, Optional dpi As Integer = 300)
        Dim bmp = TryCast(f, frmExportToBitmap)
        If bmp IsNot Nothing Then bmp.rbChooseByGrid.Checked = True : bmp.SliderResolution.Value = dpi
        If TypeOf f Is frmSelectGrid Then Find(Of ListView)(f, "lvGrids").Items(row).Selected = True
    End Sub

    ''' <summary>The distance, in pixels, between the centres of the two dark blobs of an image.</summary>
    Private Shared Function DotDistance(image As String) As Double
        Dim blobs = TwoBlobs(image)
        Dim a = blobs(0), b = blobs(1)
        Return Math.Sqrt((b.Average(Function(p) p.X) - a.Average(Function(p) p.X)) ^ 2 + (b.Average(Function(p) p.Y) - a.Average(Function(p) p.Y)) ^ 2)
    End Function

    ''' <summary>The dark pixels of an image, as two blobs: left and right of their middle.</summary>
    Private Shared Function TwoBlobs(image As String) As List(Of Point)()
        Dim pts As New List(Of Point)
        Using bmp As New Bitmap(image)
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then pts.Add(New Point(x, y))
                Next
            Next
        End Using
        Dim mid = (pts.Min(Function(p) p.X) + pts.Max(Function(p) p.X)) / 2
        Return {pts.Where(Function(p) p.X < mid).ToList(), pts.Where(Function(p) p.X >= mid).ToList()}
    End Function

    Private Shared Function Run(tool As String, args As String) As String
        Dim psi As New ProcessStartInfo(tool, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEnd()
            p.StandardError.ReadToEnd() ' Ghostscript warns on reading its own eps2write output
            p.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>Ghostscript's picture of a PDF or EPS, at 72 dpi (one pixel a point) unless dpi is given.</summary>
    Private Shared Function Render(file As String, eps As Boolean, Optional dpi As Integer = 72) As String
        Dim png = file & ".png"
        Run("gs", "-q -dBATCH -dNOPAUSE -dSAFER" & If(eps, " -dEPSCrop", "") & " -sDEVICE=pnggray -r" & dpi & " -sOutputFile=""" & png & """ """ & file & """")
        Return png
    End Function

    Private Const PointsPerMM As Double = 72 / 25.4

    <Fact>
    Public Sub PdfOnTheChosenPaperAtTheChosenDiagonalGrid()
        Dim m = StartMain()
        Try
            TwoDots(ActiveDoc(m), diagonal:=True)
            Dim file = Globals.AppSettingsFolder & "design.pdf"
            Dim texts As New List(Of String)
            Dim captions = Export(m.cmdExportPDF, file,
                Sub(f)
                    Dim pdf = TryCast(f, frmExportToPDF)
                    If pdf IsNot Nothing Then
                        pdf.rbChooseByGrid.Checked = True
                        pdf.rbLandscape.Checked = True
                        pdf.cmboPageSize.SelectedIndex = pdf.cmboPageSize.FindStringExact("A4")
                    End If
                    ByGrid(f, 3) ' 2mm (Diagonal)
                End Sub, texts)
            Assert.Equal({Res.Export_complete__}, texts)
            Assert.Equal(5, captions.Count) ' options, grid, file, message, the PDF shown
            Assert.Matches("Page size: +842 x 595 pts", Run("pdfinfo", """" & file & """"))
            ' Ten diagonal steps of 2 mm along the slant.
            Assert.InRange(DotDistance(Render(file, False)), 20 * PointsPerMM - 1.5, 20 * PointsPerMM + 1.5)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub FixedSizeDotsStayWholeOnAnExactSizePage()
        Dim m = StartMain()
        Try
            TwoDots(ActiveDoc(m))
            Dim file = Globals.AppSettingsFolder & "dots.pdf"
            Dim texts As New List(Of String)
            Export(m.cmdExportPDF, file,
                Sub(f)
                    Dim pdf = TryCast(f, frmExportToPDF)
                    If pdf IsNot Nothing Then
                        pdf.rbChooseByGrid.Checked = True
                        pdf.rbUseExactSize.Checked = True
                        pdf.chkFixed.Checked = True
                        pdf.cmboFixedSize.SelectedIndex = 17 ' 2.0 mm, larger than a dot scaled to the grid
                    End If
                    ByGrid(f, 3)
                End Sub, texts)
            Assert.Equal({Res.Export_complete__}, texts)
            ' At 300 dpi a whole dot 2 mm across is 23.6 pixels wide and high.
            For Each dot In TwoBlobs(Render(file, False, 300))
                Assert.InRange(dot.Max(Function(p) p.X) - dot.Min(Function(p) p.X) + 1, 22, 25)
                Assert.InRange(dot.Max(Function(p) p.Y) - dot.Min(Function(p) p.Y) + 1, 22, 25)
            Next
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub EpsAtTheChosenThread()
        Dim m = StartMain()
        Try
            TwoDots(ActiveDoc(m))
            Using w As New StreamWriter(Globals.AppSettingsFolder & "Threads.xml")
                Call New XmlSerializer(GetType(List(Of Thread))).Serialize(w, New List(Of Thread) From {New Thread With {.Name = "Fine", .Wraps = 10}})
            End Using
            Dim file = Globals.AppSettingsFolder & "design.eps"
            Dim texts As New List(Of String)
            Export(m.cmdExportEPS, file,
                Sub(f)
                    If TypeOf f Is frmSelectThread Then Find(Of ListView)(f, "lvThreads").Items(0).Selected = True
                End Sub, texts)
            Assert.Equal({Res.Export_complete__}, texts)
            Dim text = IO.File.ReadAllText(file)
            Assert.StartsWith("%!PS-Adobe", text)
            Assert.Contains("%%BoundingBox:", text)
            ' 10 wraps per cm gives a 4 mm grid: ten steps are 40 mm.
            Assert.InRange(DotDistance(Render(file, True)), 40 * PointsPerMM - 1.5, 40 * PointsPerMM + 1.5)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub PngAndJpgAtTheChosenResolutionAndGrid()
        Dim m = StartMain()
        Try
            TwoDots(ActiveDoc(m))
            Dim texts As New List(Of String)
            ' PNG at 150 dpi on a user grid of 1/10 inch: ten steps are 150 pixels.
            Dim png = Globals.AppSettingsFolder & "design.png"
            Export(m.cmdExportPNG, png,
                Sub(f)
                    ByGrid(f, 14, 150)
                    Dim grid = TryCast(f, frmSelectGrid)
                    If grid IsNot Nothing Then
                        grid.rbInch.Checked = True
                        grid.txtUserInch.Text = "10"
                        grid.rbStraight.Checked = True
                    End If
                End Sub, texts)
            ' JPG at 80 dpi on the 1/8 inch grid: ten steps are 100 pixels.
            Dim jpg = Globals.AppSettingsFolder & "design.jpg"
            Export(m.cmdExportJPG, jpg, Sub(f) ByGrid(f, 12, 80), texts)
            Assert.Equal({Res.Export_complete__, Res.Export_complete__}, texts)
            Using img = Image.FromFile(png)
                Assert.Equal(Imaging.ImageFormat.Png, img.RawFormat)
            End Using
            Using img = Image.FromFile(jpg)
                Assert.Equal(Imaging.ImageFormat.Jpeg, img.RawFormat)
            End Using
            Assert.InRange(DotDistance(png), 148.5, 151.5)
            Assert.InRange(DotDistance(jpg), 98.5, 101.5)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ScaleRules()
        ' A grid step holds four thread widths of 10 / wraps mm; an inch grid is 1 / UserVal inch.
        Assert.Equal(2.0F, frmDocument.ThreadGridMM(20))
        Dim grids = frmDocument.PrintGrids()
        Assert.Equal(2.0F, frmDocument.PrintGridMM(grids(3)))
        Assert.Equal(1.27F, frmDocument.PrintGridMM(grids(5)), 4)
        Assert.Equal({False, True}, {grids(3).UserStraight, grids(5).UserStraight})
        Assert.Equal(-1.0F, grids(14).UserVal) ' the user grid, asked for in frmSelectGrid
    End Sub

    <Fact>
    Public Sub AnEmptyDesignOrACancelWritesNothing()
        Dim m = StartMain()
        Try
            Dim texts As New List(Of String)
            Dim captions = Export(m.cmdExportPDF, Nothing, Nothing, texts)
            Assert.Equal({Res.There_are_no_items_in_the_design___}, texts)
            Assert.Single(captions)

            TwoDots(ActiveDoc(m))
            texts.Clear()
            captions = Export(m.cmdExportPNG, Nothing, Sub(f) ByGrid(f, 2), texts)
            Assert.Equal(3, captions.Count) ' options, grid, file: cancelled
            Assert.Empty(texts)
            Assert.Empty(Directory.GetFiles(Globals.AppSettingsFolder, "*.png"))
        Finally
            Close(m)
        End Try
    End Sub
End Class
