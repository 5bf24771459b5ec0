Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Imports System.IO
Imports WebSupergoo.ABCpdf7

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Export"
    ' Points in one millimetre.
    Private Const PointsPerMM As Single = 72.0F / 25.4F
    ' PDF and EPS pen width, in points, of one unit of an item's Width. Printing draws Width / 2
    ' hundredths of an inch, which is the same 0.36 pt.
    Private Const PointsPerWidthUnit As Single = 0.36F
    ' Scale by thread: one grid step holds this many thread widths, a thread being 10 / wraps mm
    ' wide. 20 wraps per cm gives a 2 mm grid.
    Private Const ThreadWidthsPerGridStep As Single = 4
    ' Paper margin on each side, and the smaller margin left round the design for an exact size
    ' page, an EPS or a bitmap, in millimetres.
    Private Const PaperMarginMM As Single = 10
    Private Const ExactMarginMM As Single = 3

    Private Sub CommandExportPDF_Executed(sender As Object, e As EventArgs) Handles CommandExportPDF.Executed
        Dim mdi As frmMain = TryCast(ParentForm, frmMain)
        If mdi Is Nothing Then Exit Sub
        Dim ExportItems As List(Of clsLaceItem) = ItemsToExport()
        If ExportItems.Count = 0 Then Exit Sub

        Dim fExport As New frmExportToPDF
        fExport.g_PaperSize = mdi.gPrefs.PDFPaperSize
        If fExport.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim ScaleName As String = ""
        If Not ChooseExportScale(fExport.g_ExportByThread, ScaleName) Then Exit Sub
        Dim path As String = AskExportFile(mdi, My.Resources.PDF_Files____pdf____pdf__)
        If path = "" Then Exit Sub

        Try
            Dim pdf As Doc = MakeExportPDF(ExportItems, fExport.g_PaperSize, fExport.g_Portrait, fExport.g_ShowPagePosition,
                                           fExport.g_DrawCorner, fExport.g_UseFixedSizeDots, fExport.g_FixedDotSize, ScaleName)
            pdf.Save(path)
        Catch ex As Exception
            MessageBoxEx.Show(ex.Message, My.Resources.Export_Design__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        MessageBoxEx.Show(My.Resources.Export_complete__, My.Resources.Export_Design__, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Dim fShow As New frmShowPDF
        fShow.pdffile = path
        fShow.ShowDialog()
    End Sub

    Private Sub CommandExportEPS_Executed(sender As Object, e As EventArgs) Handles CommandExportEPS.Executed
        Dim mdi As frmMain = TryCast(ParentForm, frmMain)
        If mdi Is Nothing Then Exit Sub
        Dim ExportItems As List(Of clsLaceItem) = ItemsToExport()
        If ExportItems.Count = 0 Then Exit Sub

        ' EPS shares the bitmap options; a vector file has no resolution.
        Dim fExport As New frmExportToBitmap
        fExport.IsEPS = True
        If fExport.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim ScaleName As String = ""
        If Not ChooseExportScale(fExport.g_ExportByThread, ScaleName) Then Exit Sub
        Dim path As String = AskExportFile(mdi, My.Resources.EPS_Files____eps____eps__)
        If path = "" Then Exit Sub

        Try
            ' One page the size of the design, rendered as EPS.
            Dim pdf As Doc = MakeExportPDF(ExportItems, "", True, False, False, False, 0, ScaleName)
            pdf.Rendering.Save(path)
        Catch ex As Exception
            MessageBoxEx.Show(ex.Message, My.Resources.Export_Design__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        MessageBoxEx.Show(My.Resources.Export_complete__, My.Resources.Export_Design__, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub CommandExportJPG_Executed(sender As Object, e As EventArgs) Handles CommandExportJPG.Executed
        ExportBitmap(ImageFormat.Jpeg, My.Resources.JPG_Files____jpg____jpg__)
    End Sub

    Private Sub CommandExportPNG_Executed(sender As Object, e As EventArgs) Handles CommandExportPNG.Executed
        ExportBitmap(ImageFormat.Png, My.Resources.PNG_Files____png____png__)
    End Sub

    Private Sub ExportBitmap(ByVal format As ImageFormat, ByVal filter As String)
        Dim mdi As frmMain = TryCast(ParentForm, frmMain)
        If mdi Is Nothing Then Exit Sub
        Dim ExportItems As List(Of clsLaceItem) = ItemsToExport()
        If ExportItems.Count = 0 Then Exit Sub

        Dim fExport As New frmExportToBitmap
        If fExport.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim ScaleName As String = ""
        If Not ChooseExportScale(fExport.g_ExportByThread, ScaleName) Then Exit Sub
        Dim path As String = AskExportFile(mdi, filter)
        If path = "" Then Exit Sub

        Try
            Using bmp As Bitmap = MakeExportBitmap(ExportItems, fExport.g_Resolution)
                bmp.Save(path, format)
            End Using
        Catch ex As Exception
            MessageBoxEx.Show(ex.Message, My.Resources.Export_Design__, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        MessageBoxEx.Show(My.Resources.Export_complete__, My.Resources.Export_Design__, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The items on visible layers. When there are none the user is told so and the list is empty.
    ''' </summary>
    Private Function ItemsToExport() As List(Of clsLaceItem)
        Dim ExportItems As List(Of clsLaceItem) = Items.FindAll(Function(itm As clsLaceItem) Layers.Active(itm.Layer))
        If ExportItems.Count = 0 Then
            MessageBoxEx.Show(My.Resources.There_are_no_items_in_the_design___, My.Resources.Export_Design__, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return ExportItems
    End Function

    ''' <summary>
    ''' Asks for the thread or the grid the design is to be sized by and sets PDFScaleFactor (points
    ''' per design unit) from it. The grid's size is one grid step, along the row (6 × GetXF design
    ''' units) for a straight grid, along the slant to the next dot (6 × √(GetXF² + GetYF²)) for a
    ''' diagonal one. A thread's size is measured the way the rulers measure the design's grid:
    ''' along the slant on an angled grid, along the row otherwise. ScaleName names the choice.
    ''' False when a dialog was cancelled.
    ''' </summary>
    Private Function ChooseExportScale(ByVal ByThread As Boolean, ByRef ScaleName As String) As Boolean
        Dim GridMM As Single
        Dim Diagonal As Boolean
        If ByThread Then
            Dim fThread As New frmSelectThread
            If fThread.ShowDialog() <> DialogResult.OK OrElse fThread.SelectedThread Is Nothing Then Return False
            If fThread.SelectedThread.Wraps <= 0 Then Return False
            GridMM = ThreadGridMM(fThread.SelectedThread.Wraps)
            Diagonal = snap.IsAngledGrid(Grid)
            ScaleName = My.Resources.Thread____ & fThread.SelectedThread.Name
        Else
            Dim fGrid As New frmSelectGrid
            fGrid.gridlist = PrintGrids()
            If fGrid.ShowDialog() <> DialogResult.OK OrElse fGrid.selectedindex < 0 Then Return False
            Dim SelGrid As modStructures.printgrid = fGrid.gridlist(fGrid.selectedindex)
            If SelGrid.UserVal <= 0 Then Return False
            GridMM = PrintGridMM(SelGrid)
            Diagonal = Not SelGrid.UserStraight
            ScaleName = My.Resources.Grid____ & PrintGridName(SelGrid)
        End If
        Dim StepUnits As Double = 6 * screen.GetXF(Me)
        If Diagonal Then StepUnits = 6 * Math.Sqrt(screen.GetXF(Me) ^ 2 + screen.GetYF(Me) ^ 2)
        PDFScaleFactor = CSng(GridMM * PointsPerMM / StepUnits)
        Return True
    End Function

    ''' <summary>The grid size, in millimetres, that a thread of so many wraps per cm needs.</summary>
    Public Shared Function ThreadGridMM(ByVal Wraps As Integer) As Single
        Return ThreadWidthsPerGridStep * 10.0F / Wraps
    End Function

    ''' <summary>A print grid's size in millimetres: UserVal millimetres, or 1 / UserVal inch.</summary>
    Public Shared Function PrintGridMM(ByVal Grid As modStructures.printgrid) As Single
        If Grid.UserInch Then Return 25.4F / Grid.UserVal
        Return Grid.UserVal
    End Function

    ''' <summary>A grid's size and direction, e.g. "2 mm (Straight)".</summary>
    Private Function PrintGridName(ByVal Grid As modStructures.printgrid) As String
        Dim s As String
        If Grid.UserInch Then
            s = "1/" & Grid.UserVal.ToString & My.Resources._inch__
        Else
            s = Grid.UserVal.ToString & My.Resources.mm__
        End If
        If Grid.UserStraight Then
            Return s & " (" & My.Resources.Straight__ & ")"
        End If
        Return s & " (" & My.Resources.Diagonal__ & ")"
    End Function

    ''' <summary>
    ''' The rows of frmSelectGrid from Globals.printsizes: UserVal is the size (millimetres, or the
    ''' inch divisor), UserInch and UserStraight the unit and direction. The "User Defined" row keeps
    ''' UserVal -1, which makes frmSelectGrid ask for the size.
    ''' </summary>
    Public Shared Function PrintGrids() As List(Of modStructures.printgrid)
        Dim GridList As New List(Of modStructures.printgrid)
        For i As Integer = 0 To printsizes.GetUpperBound(0)
            Dim Grid As New modStructures.printgrid
            Grid.Name = printsizes(i, 0)
            Grid.UserVal = CSng(Val(printsizes(i, 1)))
            Grid.UserInch = printsizes(i, 2) = "1"
            Grid.UserStraight = printsizes(i, 3) = "1"
            If Grid.UserVal = -1 Then
                Grid.GridSize = My.Resources.User_Defined__
                Grid.Direction = ""
            Else
                ' "2mm (Straight)" shows as "2mm" and "Straight".
                Grid.GridSize = printsizes(i, 0).Split("("c)(0).Trim
                Grid.Direction = CStr(IIf(Grid.UserStraight, My.Resources.Straight__, My.Resources.Diagonal__))
            End If
            GridList.Add(Grid)
        Next
        Return GridList
    End Function

    ''' <summary>
    ''' The export file name from the main window's ExportFileDialog, with the filter's extension;
    ''' "" when cancelled.
    ''' </summary>
    Private Function AskExportFile(ByVal mdi As frmMain, ByVal Filter As String) As String
        Dim ext As String = Filter.Substring(Filter.LastIndexOf("."c))
        Dim dlg As SaveFileDialog = mdi.ExportFileDialog
        dlg.Filter = Filter
        dlg.FilterIndex = 1
        dlg.Title = My.Resources.Export_Design__
        dlg.DefaultExt = ext.Substring(1)
        dlg.AddExtension = True
        dlg.OverwritePrompt = True
        If FileName <> "" Then
            dlg.FileName = Path.GetFileNameWithoutExtension(FileName)
        Else
            dlg.FileName = ""
        End If
        If dlg.ShowDialog(Me) <> DialogResult.OK OrElse dlg.FileName = "" Then Return ""
        If String.Compare(Path.GetExtension(dlg.FileName), ext, True) <> 0 Then Return dlg.FileName & ext
        Return dlg.FileName
    End Function

    ''' <summary>Design units to points, by PDFScaleFactor (gPageOffX/Y place them on the page).</summary>
    Public Function ScalePDFPoint(ByVal p As Point) As PointF
        Return New PointF(p.X * PDFScaleFactor, p.Y * PDFScaleFactor)
    End Function

    Public Function ScalePDFPoint(ByVal p As PointF) As PointF
        Return New PointF(p.X * PDFScaleFactor, p.Y * PDFScaleFactor)
    End Function

    Public Function ScalePDFValue(ByVal v As Single) As Single
        Return v * PDFScaleFactor
    End Function

    ''' <summary>
    ''' Draws the items, at PDFScaleFactor, on a new Doc. PaperSize "" gives one page the size of the
    ''' design; otherwise the design is laid over as many pages of that paper as it needs, each
    ''' clipped to its margins, with the page position and corner marks when asked for.
    ''' </summary>
    Private Function MakeExportPDF(ByVal ExportItems As List(Of clsLaceItem), ByVal PaperSize As String, ByVal Portrait As Boolean,
                                   ByVal ShowPagePosition As Boolean, ByVal DrawCorner As Boolean,
                                   ByVal UseFixedSizeDots As Boolean, ByVal FixedDotSize As Single, ByVal ScaleName As String) As Doc
        Dim pdf As New Doc
        ' A fixed-size dot is drawn FixedDotSize mm across (DrawPdfDot), whatever the scale.
        Dim Extent As RectangleF = ExportExtent(ExportItems, If(UseFixedSizeDots, FixedDotSize / 2 * PointsPerMM / PDFScaleFactor, 0))
        Dim DesignWidth As Single = ScalePDFValue(Extent.Width)
        Dim DesignHeight As Single = ScalePDFValue(Extent.Height)
        Dim margin As Single

        ' Margins and the exact page size are whole points, as SetPageClip rounds its rectangle.
        If PaperSize = "" Then
            margin = CSng(Math.Round(ExactMarginMM * PointsPerMM))
            pdf.MediaBox.String = GetPDFRectString(0, 0, CSng(Math.Ceiling(DesignWidth + 2 * margin)), CSng(Math.Ceiling(DesignHeight + 2 * margin)))
        Else
            margin = CSng(Math.Round(PaperMarginMM * PointsPerMM))
            pdf.MediaBox.String = PaperSize
            If Not Portrait Then pdf.MediaBox.String = GetPDFRectString(0, 0, CSng(pdf.MediaBox.Height), CSng(pdf.MediaBox.Width))
        End If
        PDFLeftMargin = margin
        PDFRightMargin = margin
        PDFTopMargin = margin
        PDFBottomMargin = margin
        Dim MediaHeight As Single = CSng(pdf.MediaBox.Height)
        ' PageWidth and PageHeight are the area inside the margins.
        Dim PageWidth As Single = CSng(pdf.MediaBox.Width) - PDFLeftMargin - PDFRightMargin
        Dim PageHeight As Single = MediaHeight - PDFTopMargin - PDFBottomMargin
        Dim across As Integer = Math.Max(1, CInt(Math.Ceiling(DesignWidth / PageWidth - 0.001)))
        Dim down As Integer = Math.Max(1, CInt(Math.Ceiling(DesignHeight / PageHeight - 0.001)))

        For i As Integer = 0 To EPSWidths.GetUpperBound(0)
            EPSWidths(i) = i * PointsPerWidthUnit
        Next

        For row As Integer = 0 To down - 1
            For col As Integer = 0 To across - 1
                pdf.Page = pdf.AddPage()
                ' The design's top left corner goes to the top left of the first page's area; each
                ' page further across or down shows the next piece.
                gPageOffX = PDFLeftMargin - ScalePDFValue(Extent.Left) - col * PageWidth
                gPageOffY = PDFBottomMargin + PageHeight + ScalePDFValue(Extent.Top) + row * PageHeight
                If ShowPagePosition Then
                    DrawPagePosition(pdf, ScaleName & "    " & (row * across + col + 1).ToString & My.Resources._of___ & (across * down).ToString &
                                     "    (" & across.ToString & My.Resources._across_x___ & down.ToString & My.Resources._down____ & ")")
                End If
                If DrawCorner Then DrawCornerMarks(pdf, PageHeight, PageWidth)
                SetPageClip(pdf, PageHeight, PageWidth)
                For Each itm As clsLaceItem In ExportItems
                    DrawPDFItem(pdf, itm, MediaHeight, UseFixedSizeDots, FixedDotSize)
                Next
            Next
        Next
        Return pdf
    End Function

    ' One item through its PDF routine. The routines get a copy, as the fan routine changes the
    ' item it draws; layer colours stand in for item colours as on the screen.
    Private Sub DrawPDFItem(ByVal pdf As Doc, ByVal itm As clsLaceItem, ByVal pageheight As Single, ByVal UseFixedSizeDots As Boolean, ByVal FixedDotSize As Single)
        Dim Item As New clsLaceItem(itm)
        If Layers.UseLayerColours Then Item.Colour = Layers.Colour(itm.Layer)
        Select Case Item.Type
            Case LaceItemType.LACEITEM_DOT
                DrawPdfDot(pdf, Item, pageheight, UseFixedSizeDots, FixedDotSize)
            Case LaceItemType.LACEITEM_GIMP
                DrawPDFGimp(pdf, Item, pageheight)
            Case LaceItemType.LACEITEM_CURVEDGIMP
                DrawPDFCurvedGimp(pdf, Item, pageheight)
            Case LaceItemType.LACEITEM_TALLY, LaceItemType.LACEITEM_ROSEGROUND
                DrawPDFTallyOrRoseground(pdf, Item, pageheight)
            Case LaceItemType.LACEITEM_LEAF
                DrawPDFLeaf(pdf, Item, pageheight)
            Case LaceItemType.LACEITEM_FAN
                DrawPDFFan(pdf, Item, pageheight)
            Case LaceItemType.LACEITEM_SHAPE
                DrawPDFShape(pdf, Item, pageheight)
            Case LaceItemType.LACEITEM_ARROW
                DrawPDFArrow(pdf, Item, pageheight)
            Case LaceItemType.LACEITEM_SUPERCURVE
                DrawPDFSuperCurve(pdf, Item, pageheight)
            Case LaceItemType.LACEITEM_TEXT
                If Item.Text <> "" Then DrawPDFText(Item, pdf, pageheight)
            Case LaceItemType.LACEITEM_PICTURE
                If Item.Picture IsNot Nothing Then DrawPDFPicture(pdf, Item, pageheight)
        End Select
    End Sub

    ' A line of small black text in the bottom margin.
    Private Sub DrawPagePosition(ByVal pdf As Doc, ByVal Text As String)
        Dim fontind As Integer = pdf.AddFont("Arial")
        Dim Contents As New PDFContent(pdf)
        Contents.SaveState()
        Contents.BeginText()
        Contents.SetFont(fontind, 8)
        Contents.SetRGBNonStrokeColor(Color.Black)
        Contents.TextMove(PDFLeftMargin, PDFBottomMargin / 2 - 3)
        Contents.ShowTextString(Text)
        Contents.EndText()
        Contents.RestoreState()
        Contents.AddToDoc()
    End Sub

    ''' <summary>
    ''' The box round the items, in design units: their points, the control points of curves, fans
    ''' and leaves, and room for dots (FixedDotRadius, when above 0, for fixed-size dots), tallies,
    ''' arrow heads, pen widths and text. PDFScaleFactor must be set.
    ''' </summary>
    Private Function ExportExtent(ByVal ExportItems As List(Of clsLaceItem), Optional ByVal FixedDotRadius As Single = 0) As RectangleF
        Dim mf As frmMain = TryCast(ParentForm, frmMain)
        Dim minX As Single = Single.MaxValue, minY As Single = Single.MaxValue
        Dim maxX As Single = Single.MinValue, maxY As Single = Single.MinValue
        Dim graph As Graphics = screen.CreateGraphics
        Dim ssf As Double = ScaleFactor
        ' At ScaleFactor 6 GetTextRect measures in design units, as DrawPDFText uses it.
        ScaleFactor = 6
        Try
            For Each itm As clsLaceItem In ExportItems
                Dim Item As New clsLaceItem(itm)
                Dim pts As New List(Of PointF)
                Dim pad As Single = 0
                Select Case Item.Type
                    Case LaceItemType.LACEITEM_SUPERCURVE
                        For Each p As ilsPoint In Item.Elements
                            pts.Add(p.Point)
                        Next
                    Case LaceItemType.LACEITEM_DOT
                        pts.Add(Item.StartPt)
                        pad = If(FixedDotRadius > 0, FixedDotRadius, 7 * (1 + (mf.gPrefs.PrintDotSize - 1) / 4))
                    Case LaceItemType.LACEITEM_TALLY, LaceItemType.LACEITEM_ROSEGROUND
                        pts.Add(Item.StartPt)
                        pad = CSng(9 * (1 + (Item.Size - 1) / 2) * Math.Sqrt(2))
                    Case LaceItemType.LACEITEM_TEXT
                        Dim r As TRect = clsLaceItem.GetTextRect(Me, graph, Item)
                        pts.Add(Item.StartPt)
                        pts.Add(New PointF(Item.StartPt.X + r.Width, Item.StartPt.Y + r.Height))
                    Case LaceItemType.LACEITEM_LEAF
                        pts.Add(Item.StartPt)
                        pts.Add(Item.EndPt)
                        ' Both halves' control points, made as DrawPDFLeaf makes them.
                        For side As Integer = 0 To 1
                            Dim half As New clsLaceItem(itm)
                            If side = 1 Then
                                half.StartPt = itm.EndPt
                                half.EndPt = itm.StartPt
                            End If
                            half.Size = half.Width * 3
                            half.Width = 1
                            If half.StartPt <> half.EndPt AndAlso half.SetFanControlPoints(Me, half, 6) Then
                                pts.Add(half.CtrlPt1)
                                pts.Add(half.CtrlPt2)
                            End If
                        Next
                    Case LaceItemType.LACEITEM_FAN
                        If Item.Size > 0 Then Item.SetFanControlPoints(Me, Item, 6)
                        pts.Add(Item.StartPt)
                        pts.Add(Item.EndPt)
                        pts.Add(Item.CtrlPt1)
                        pts.Add(Item.CtrlPt2)
                    Case LaceItemType.LACEITEM_CURVEDGIMP
                        pts.Add(Item.StartPt)
                        pts.Add(Item.EndPt)
                        pts.Add(Item.CtrlPt1)
                        pts.Add(Item.CtrlPt2)
                    Case LaceItemType.LACEITEM_SHAPE
                        ' Regular shapes take half the box width as radius round its centre.
                        Dim c As New PointF((Item.StartPt.X + Item.EndPt.X) / 2, (Item.StartPt.Y + Item.EndPt.Y) / 2)
                        Dim rad As Single = Math.Abs(Item.EndPt.X - Item.StartPt.X) / 2
                        pts.Add(Item.StartPt)
                        pts.Add(Item.EndPt)
                        pts.Add(New PointF(c.X - rad, c.Y - rad))
                        pts.Add(New PointF(c.X + rad, c.Y + rad))
                        If Item.Shape = ShapeType.SHAPE_ROTSQUARE Then
                            Dim m As Single = Item.EndPt.X - Item.StartPt.X
                            Dim n As Single = Item.EndPt.Y - Item.StartPt.Y
                            pts.Add(New PointF(Item.EndPt.X - n, Item.EndPt.Y + m))
                            pts.Add(New PointF(Item.StartPt.X - n, Item.StartPt.Y + m))
                        End If
                    Case LaceItemType.LACEITEM_ARROW
                        pts.Add(Item.StartPt)
                        pts.Add(Item.EndPt)
                        pad = CSng(10 * ((Item.Size - 1) / 2 + 1) * screen.GetXF(Me) * 6 / 5)
                    Case Else
                        pts.Add(Item.StartPt)
                        pts.Add(Item.EndPt)
                End Select
                ' Half the pen width the PDF draws the item with.
                pad += Item.Width * PointsPerWidthUnit / 2 / PDFScaleFactor
                For Each p As PointF In pts
                    minX = Math.Min(minX, p.X - pad)
                    minY = Math.Min(minY, p.Y - pad)
                    maxX = Math.Max(maxX, p.X + pad)
                    maxY = Math.Max(maxY, p.Y + pad)
                Next
            Next
        Finally
            ScaleFactor = ssf
            graph.Dispose()
        End Try
        If minX > maxX Then Return New RectangleF(0, 0, 1, 1)
        Return RectangleF.FromLTRB(minX, minY, Math.Max(maxX, minX + 1), Math.Max(maxY, minY + 1))
    End Function

    ''' <summary>
    ''' The items drawn by clsLaceItem.DrawItem with ExportActive set on a white bitmap of the
    ''' design at Resolution dots per inch and PDFScaleFactor, with a small margin. Pen widths keep
    ''' the size they have in the PDF.
    ''' </summary>
    Private Function MakeExportBitmap(ByVal ExportItems As List(Of clsLaceItem), ByVal Resolution As Integer) As Bitmap
        Dim Extent As RectangleF = ExportExtent(ExportItems)
        ' Pixels per design unit.
        Dim PixelsPerUnit As Double = PDFScaleFactor * Resolution / 72.0
        Dim margin As Integer = CInt(ExactMarginMM * Resolution / 25.4)
        Dim bmp As New Bitmap(CInt(Math.Ceiling(Extent.Width * PixelsPerUnit)) + 2 * margin, CInt(Math.Ceiling(Extent.Height * PixelsPerUnit)) + 2 * margin)
        bmp.SetResolution(Resolution, Resolution)
        ' The design moves so its top left corner sits margin pixels in.
        Dim offx As Integer = CInt(Math.Round(margin / PixelsPerUnit - Extent.Left))
        Dim offy As Integer = CInt(Math.Round(margin / PixelsPerUnit - Extent.Top))
        Dim ssf As Double = ScaleFactor
        Try
            ExportActive = True
            ' One design unit is ScaleFactor / 6 pixels.
            ScaleFactor = 6 * PixelsPerUnit
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                For Each itm As clsLaceItem In ExportItems
                    Dim Item As New clsLaceItem(itm)
                    ' Drawn off the screen: text and pictures take no scroll offset.
                    Item.ItemIsMotifing = True
                    ' A leaf's Width is its depth, not a pen width.
                    If Item.Type <> LaceItemType.LACEITEM_LEAF Then
                        Item.Width = Math.Max(1, CInt(Math.Round(Item.Width * PointsPerWidthUnit * Resolution / 72.0)))
                    End If
                    If Item.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                        For Each p As ilsPoint In Item.Elements
                            p.Offset(offx, offy)
                        Next
                    Else
                        Item.StartPt.Offset(offx, offy)
                        Item.EndPt.Offset(offx, offy)
                        Item.CtrlPt1.Offset(offx, offy)
                        Item.CtrlPt2.Offset(offx, offy)
                    End If
                    Item.DrawItem(Me, g, LacePanel.RasterOps.R2_COPYPEN)
                Next
            End Using
        Catch
            bmp.Dispose()
            Throw
        Finally
            ScaleFactor = ssf
            ExportActive = False
        End Try
        Return bmp
    End Function
#End Region

End Class
