Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports DevComponents.DotNetBar

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Print"
    ' The item kinds of frmPrintItems' chkItem0 to chkItem11, in the order of PrintItems.DrawnItems.
    Private Shared ReadOnly PrintItemTypes() As LaceItemType = {LaceItemType.LACEITEM_DOT, LaceItemType.LACEITEM_GIMP,
        LaceItemType.LACEITEM_CURVEDGIMP, LaceItemType.LACEITEM_TALLY, LaceItemType.LACEITEM_LEAF, LaceItemType.LACEITEM_ROSEGROUND,
        LaceItemType.LACEITEM_FAN, LaceItemType.LACEITEM_SHAPE, LaceItemType.LACEITEM_TEXT, LaceItemType.LACEITEM_SUPERCURVE,
        LaceItemType.LACEITEM_ARROW, LaceItemType.LACEITEM_PICTURE}
    ' With gPrefs.PrintOverlaps each page repeats this much of its neighbour, in hundredths of an inch.
    Private Const PrintOverlap As Integer = 50
    ' The page drawn without a printer: A4 with the PrintDocument's default one inch margins.
    Private Shared ReadOnly PreviewPaper As New Size(827, 1169)

    ' The run being printed, set by MakePrintDocument.
    Private PrintList As List(Of clsLaceItem)
    Private PrintExtent As RectangleF
    Private PrintCaption As String
    Private PrintPageNo As Integer

    ''' <summary>
    ''' The main window's Print: the items and layers to print, the grid or thread that sets the
    ''' scale, then the pages in the print preview. Without a printer (the preview needs one) the
    ''' pages are drawn on A4 and shown in a window of their own.
    ''' </summary>
    Public Sub PrintDesign()
        Dim mdi As frmMain = TryCast(ParentForm, frmMain)
        If mdi Is Nothing Then Exit Sub
        If Items.Count = 0 Then
            MessageBoxEx.Show(My.Resources.The_design_is_empty__It_s_probably_a_waste_of_paper_printing_a_blank_sheet____, My.Resources.Nothing_To_Print___, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim fItems As New frmPrintItems
        fItems.doc = Me
        fItems.mdi = mdi
        If fItems.ShowDialog() <> DialogResult.OK Then Exit Sub
        If ItemsToPrint().Count = 0 Then
            MessageBoxEx.Show(My.Resources.Nothing_To_Print___, My.Resources.Print__, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim fScale As New frmPrintByGridOrThread
        If fScale.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim ScaleName As String = ""
        If Not ChooseExportScale(fScale.g_ExportByThread, ScaleName) Then Exit Sub
        ' The grid or thread is named on the pages only when the preferences ask for it.
        If Not If(fScale.g_ExportByThread, mdi.gPrefs.PrintThreadSize, mdi.gPrefs.PrintGridSize) Then ScaleName = ""

        Using pd As PrintDocument = MakePrintDocument(ScaleName)
            If pd.PrinterSettings.IsValid Then
                Dim dlg As New PrintPreviewDialog
                dlg.Document = pd
                dlg.ShowDialog(Me)
            Else
                ShowPrintPages(PrintPages())
            End If
        End Using
    End Sub

    ''' <summary>The items on the layers and of the kinds chosen in frmPrintItems.</summary>
    Public Function ItemsToPrint() As List(Of clsLaceItem)
        Return Items.FindAll(Function(itm As clsLaceItem) itm.Layer < PrintItems.Layers.Length AndAlso PrintItems.Layers(itm.Layer) AndAlso
                                 Array.IndexOf(PrintItemTypes, itm.Type) >= 0 AndAlso PrintItems.DrawnItems(Array.IndexOf(PrintItemTypes, itm.Type)))
    End Function

    ''' <summary>
    ''' A PrintDocument whose pages (PrintDesignPage) show ItemsToPrint at PDFScaleFactor, with
    ''' Caption (the grid or thread, or "") before the page position.
    ''' </summary>
    Public Function MakePrintDocument(ByVal Caption As String) As PrintDocument
        PrintList = ItemsToPrint()
        PrintExtent = ExportExtent(PrintList)
        PrintCaption = Caption
        PrintPageNo = 0
        Dim pd As New PrintDocument
        pd.DocumentName = Text
        AddHandler pd.PrintPage, AddressOf PrintDesignPage
        Return pd
    End Function

    ''' <summary>
    ''' The pages needed across and down, and their number, for a printable area of Area hundredths
    ''' of an inch: the design at PDFScaleFactor, moved by the print offsets, pages overlapping by
    ''' PrintOverlap when gPrefs.PrintOverlaps is set.
    ''' </summary>
    Public Function PrintPagesNeeded(ByVal Area As Size, ByRef Across As Integer, ByRef Down As Integer) As Integer
        Dim prefs As clsGlobalPrefs = CType(ParentForm, frmMain).gPrefs
        Dim Overlap As Integer = CInt(IIf(prefs.PrintOverlaps, PrintOverlap, 0))
        Dim Units As Single = PDFScaleFactor * 100 / 72
        Across = Math.Max(1, CInt(Math.Ceiling((PrintExtent.Width * Units + prefs.PrXOff - Overlap) / (Area.Width - Overlap) - 0.001)))
        Down = Math.Max(1, CInt(Math.Ceiling((PrintExtent.Height * Units + prefs.PrYOff - Overlap) / (Area.Height - Overlap) - 0.001)))
        Return Across * Down
    End Function

    ''' <summary>
    ''' One page, in hundredths of an inch: its piece of the design through DrawItem with
    ''' PrintingActive set, clipped to the margins, and the caption with the page position in the
    ''' top or bottom margin (gPrefs.PrintAtTop). The design's top left corner sits PrXOff, PrYOff
    ''' inside the first page's margins; pages run across, then down.
    ''' </summary>
    Public Sub PrintDesignPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim prefs As clsGlobalPrefs = CType(ParentForm, frmMain).gPrefs
        Dim m As Rectangle = e.MarginBounds
        Dim Across, Down As Integer
        Dim Pages As Integer = PrintPagesNeeded(m.Size, Across, Down)
        Dim Overlap As Integer = CInt(IIf(prefs.PrintOverlaps, PrintOverlap, 0))
        ' Hundredths of an inch per design unit.
        Dim Units As Single = PDFScaleFactor * 100 / 72

        Dim s As String = (PrintPageNo + 1).ToString & My.Resources._of___ & Pages.ToString & "    (" & Across.ToString & My.Resources._across_x___ & Down.ToString & My.Resources._down____ & ")"
        If PrintCaption <> "" Then s = PrintCaption & "    " & s
        Using f As New Font("Arial", 8)
            e.Graphics.DrawString(s, f, Brushes.Black, m.Left, CSng(IIf(prefs.PrintAtTop, m.Top - f.GetHeight(e.Graphics) - 10, m.Bottom + 10)))
        End Using

        ' DrawItem takes the page's top left corner, in design units, off every point.
        GlobalPrintXOff = CInt(PrintExtent.Left + ((PrintPageNo Mod Across) * (m.Width - Overlap) - m.Left - prefs.PrXOff) / Units)
        GlobalPrintYOff = CInt(PrintExtent.Top + ((PrintPageNo \ Across) * (m.Height - Overlap) - m.Top - prefs.PrYOff) / Units)
        Dim ssf As Double = ScaleFactor
        Try
            PrintingActive = True
            ScaleFactor = 6 * Units
            e.Graphics.SetClip(m)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For Each itm As clsLaceItem In PrintList
                itm.DrawItem(Me, e.Graphics)
            Next
        Finally
            ScaleFactor = ssf
            PrintingActive = False
            GlobalPrintXOff = 0
            GlobalPrintYOff = 0
        End Try
        PrintPageNo += 1
        e.HasMorePages = PrintPageNo < Pages
        If Not e.HasMorePages Then PrintPageNo = 0
    End Sub

    ''' <summary>
    ''' The pages of MakePrintDocument's run drawn by PrintDesignPage on white PreviewPaper bitmaps
    ''' (one pixel a hundredth of an inch), as a preview without a printer draws them.
    ''' </summary>
    Public Function PrintPages() As List(Of Bitmap)
        Dim Pages As New List(Of Bitmap)
        Dim mg As New Margins
        Dim e As PrintPageEventArgs
        PrintPageNo = 0
        Do
            Dim bmp As New Bitmap(PreviewPaper.Width, PreviewPaper.Height)
            bmp.SetResolution(100, 100)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                e = New PrintPageEventArgs(g, Rectangle.FromLTRB(mg.Left, mg.Top, PreviewPaper.Width - mg.Right, PreviewPaper.Height - mg.Bottom), New Rectangle(Point.Empty, PreviewPaper), Nothing)
                PrintDesignPage(Me, e)
            End Using
            Pages.Add(bmp)
        Loop While e.HasMorePages
        Return Pages
    End Function

    ' The pages at half size, side by side, in a window of their own; Escape closes it.
    Private Sub ShowPrintPages(ByVal Pages As List(Of Bitmap))
        Using f As New Form
            f.Text = My.Resources.Print__ & " - " & Text
            f.Size = New Size(1000, 700)
            f.StartPosition = FormStartPosition.CenterParent
            f.KeyPreview = True
            AddHandler f.KeyDown, Sub(s As Object, ev As KeyEventArgs) If ev.KeyCode = Keys.Escape Then f.Close()
            Dim flow As New FlowLayoutPanel
            flow.Dock = DockStyle.Fill
            flow.AutoScroll = True
            flow.BackColor = Color.Gray
            For Each p As Bitmap In Pages
                Dim pb As New PictureBox
                pb.Size = New Size(p.Width \ 2, p.Height \ 2)
                pb.SizeMode = PictureBoxSizeMode.Zoom
                pb.Image = p
                flow.Controls.Add(pb)
            Next
            f.Controls.Add(flow)
            f.ShowDialog(Me)
        End Using
        For Each p As Bitmap In Pages
            p.Dispose()
        Next
    End Sub
#End Region

End Class
