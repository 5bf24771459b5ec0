' Holds one drawable element of a lace pattern (dot, gimp line, curve, tally, leaf, fan, shape,
' text, arrow line, picture and more) and handles its copying, saving, loading, drawing and
' hit-testing. Items take per-type defaults from the document's colour and draw settings. They are
' saved through XmlSerializer, with colour and bitmap routed through a string and a byte-array
' property, or loaded from the binary layout by Read. DrawItem works on a fresh copy each time: it
' applies print offsets and screen conversion to that copy, chooses pens and brushes, and
' dispatches to DrawTwists, DrawLeaf, DrawFan, DrawShape and DrawSuperCurve. Those routines draw
' with GDI+ when printing and through doc.screen's GDI helpers otherwise. Super-curves share the
' document's spline buffers (AddCurve, BSpline) with CalculateCurve100Points, whose 100 samples
' feed both the twist marks and GetPositionOfClickPoint.
Imports System.IO
Imports System.Xml.Serialization
Imports System.ComponentModel

''' <summary>
''' XmlSerializer writes every public field and property below except those tagged XmlIgnore; the
''' parameterless constructor exists so the serializer can create items.
''' </summary>
<Serializable()> _
Public Class clsLaceItem

    ''' <summary>
    ''' CopyItem overwrites this only when the source's ID is nonzero.
    ''' </summary>
    Public ID As Long
    ''' <summary>
    ''' Stored in document coordinates; DrawItem converts only its throwaway copy to screen
    ''' coordinates. Dots, tallies and rose grounds use this point alone, and text boxes and
    ''' pictures take their top-left corner from it.
    ''' </summary>
    Public StartPt As Point
    Public EndPt As Point
    ''' <summary>
    ''' Bezier control points for curved gimps and fans. For a fan with nonzero Size, DrawFan
    ''' recomputes them from the two end points on every draw, so stored values only matter when
    ''' Size is 0.
    ''' </summary>
    Public CtrlPt1 As Point
    Public CtrlPt2 As Point
    ''' <summary>
    ''' Selects the branch taken in DrawItem, in DrawTwists and in GetPositionOfClickPoint.
    ''' </summary>
    Public Type As LaceItemType
    Public Text As String
    ''' <summary>
    ''' DrawItem handles 0, 1 and 2 as left, centre and right; any other value reaches no DrawString
    ''' call, so the text is not drawn.
    ''' </summary>
    Public TextAlign As Byte
    ''' <summary>
    ''' For text, 0 and 100 give a font of Size × ScaleFactor pixels, and any other value triples
    ''' it; 100 also skips the scroll offset. Stars reuse it as a point count: SHAPE_STAR draws
    ''' TextType × 2 vertices.
    ''' </summary>
    Public TextType As Byte
    ''' <summary>
    ''' Meaning depends on Type: tally and rose-ground scale, fan depth, arrow-head scale, text size
    ''' before scaling, the inset percentage of alternate polygon vertices, and the depth of the
    ''' temporary fan copies inside DrawLeaf.
    ''' </summary>
    Public Size As Byte
    ''' <summary>
    ''' Pen width before printing halves it; DrawLeaf turns a leaf's Width into a depth of Width ×
    ''' 3.
    ''' </summary>
    Public Width As Integer
    ''' <summary>
    ''' Index into doc.Layers; picks the layer colour when UseLayerColours is on and decides whether
    ''' IsSelectable lets the item be picked.
    ''' </summary>
    Public Layer As Byte
    ''' <summary>
    ''' Rotation in degrees, applied about StartPt to tallies and rose grounds (except at 0 and 90)
    ''' and added to the vertex angle of polygon shapes and stars.
    ''' </summary>
    Public Angle As Integer
    Public Shape As ShapeType
    ''' <summary>
    ''' Super-curve control points in document coordinates; DrawSuperCurve and
    ''' CalculateCurve100Points copy them into the document's spline input.
    ''' </summary>
    Public Elements As List(Of ilsPoint)
    Public TextFontFace As String
    Public TextFontStyle As FontStyle
    ''' <summary>
    ''' Twist marks; each has a position along the item and a count of ticks that DrawTwists draws
    ''' there.
    ''' </summary>
    Public Twists As List(Of Twist)
    Public ArrowType As ArrowType
    Public GroupID As String

    ''' <summary>
    ''' The fields from here on are runtime state and are kept out of saved XML. Colour and Picture
    ''' are still saved, through the ItemColour and PictureByteArray properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Colour As Color
    <XmlIgnore()> _
    Public Picture As Bitmap
    <XmlIgnore()> _
    Public Selected As Boolean
    <XmlIgnore()> _
    Public UndoType As UndoType
    <XmlIgnore()> _
    Public IsFirst As Boolean
    <XmlIgnore()> _
    Public DeleteIt As Boolean
    <XmlIgnore()> _
    Public Moving As Boolean
    ''' <summary>
    ''' One hundred samples along a super-curve, in document coordinates, filled by
    ''' CalculateCurve100Points. CopyItem does not copy them, so a fresh copy holds 100 zero points
    ''' until it is recalculated; DrawTwists and GetPositionOfClickPoint index straight into this
    ''' array.
    ''' </summary>
    <XmlIgnore()> _
    Public Curve100Points(99) As Point
    <XmlIgnore()> _
    Public OldColour As Color
    <XmlIgnore()> _
    Public ShowNodes As Boolean
    ''' <summary>
    ''' When set, DrawItem draws text boxes and pictures without shifting them by the scroll
    ''' position.
    ''' </summary>
    <XmlIgnore()> _
    Public ItemIsMotifing As Boolean

    '----------------------------------------------------------------------------
    <XmlElement("Colour")> _
    Public Property ItemColour As String
        '----------------------------------------------------------------------------
        Get
            ' ColorTranslator.ToHtml writes only red, green and blue, so a translucent colour
            ' loads back opaque.
            Return System.Drawing.ColorTranslator.ToHtml(Colour)
        End Get
        Set(value As String)
            ' XmlSerializer calls this on load to fill Colour, because the Colour field itself is
            ' XmlIgnore.
            Colour = System.Drawing.ColorTranslator.FromHtml(value)
        End Set
    End Property

    '----------------------------------------------------------------------------
    <XmlElement("Picture")> _
    Public Property PictureByteArray As Byte()
        '----------------------------------------------------------------------------
        Get
            If Picture Is Nothing Then Return Nothing
            If Picture Is Nothing Then
                Return Nothing
            Else
                ' The bitmap's TypeConverter (an ImageConverter for images) turns the picture into
                ' the byte array written as the "Picture" element.
                Dim Converter As System.ComponentModel.TypeConverter = TypeDescriptor.GetConverter(Picture.GetType)
                Return CType(Converter.ConvertTo(Picture, GetType(Byte())), Byte())
            End If
        End Get

        Set(value As Byte())
            If value IsNot Nothing Then
                ' The bitmap is rebuilt from a MemoryStream over the saved bytes, and the stream
                ' is handed to the Bitmap rather than closed here.
                Picture = New Bitmap(New MemoryStream(value))
            Else
                Picture = Nothing
            End If
        End Set
    End Property

    '----------------------------------------------------------------------------
    Public Sub New()
        '----------------------------------------------------------------------------
        BasicSetup(0)
    End Sub

    '----------------------------------------------------------------------------
    Public Sub New(ByVal doc As frmDocument, ByVal NewID As Long, ByVal TheType As LaceItemType, ByVal StartP As Point, ByVal EndP As Point)
        '----------------------------------------------------------------------------
        BasicSetup(NewID)
        ' All other fields already hold BasicSetup's defaults; the Select below overrides only
        ' colour, width and size, and only for the types it lists.
        Type = TheType

        ' Types with no Case here (pictures, grid lines, lassos and the rest) keep Width 0, Size 1
        ' and an unset colour.
        Select Case Type
            Case LaceItemType.LACEITEM_DOT
                Colour = doc.Colours.Dot
                Width = 1
            Case LaceItemType.LACEITEM_GIMP
                Colour = doc.Colours.Gimp
                Width = doc.Draw.GimpWidth
            Case LaceItemType.LACEITEM_CURVEDGIMP
                Colour = doc.Colours.CurvedGimp
                Width = doc.Draw.CurvedGimpWidth
            Case LaceItemType.LACEITEM_TALLY
                Colour = doc.Colours.Tally
                Width = 1
                Size = doc.Draw.TallySize
            Case LaceItemType.LACEITEM_LEAF
                Colour = doc.Colours.Leaf
                Width = doc.Draw.LeafWidth
            Case LaceItemType.LACEITEM_ROSEGROUND
                Colour = doc.Colours.Rose
                Width = 1
                Size = doc.Draw.RosegroundSize
            ' Fans take the curved-gimp colour, and Size becomes their depth from
            ' doc.Draw.FanDepth.
            Case LaceItemType.LACEITEM_FAN
                Colour = doc.Colours.CurvedGimp
                Width = 1
                Size = doc.Draw.FanDepth
            ' Shapes borrow the gimp colour and gimp width.
            Case LaceItemType.LACEITEM_SHAPE
                Colour = doc.Colours.Gimp
                Width = doc.Draw.GimpWidth
            ' Text sets only its colour; Width stays 0 because DrawItem always gives text a 1-unit
            ' pen.
            Case LaceItemType.LACEITEM_TEXT
                Colour = doc.Colours.Text
            Case LaceItemType.LACEITEM_SUPERCURVE
                Colour = doc.Colours.SmoothCurve
                Width = doc.Draw.SmoothWidth
            Case LaceItemType.LACEITEM_ARROW
                Colour = doc.Colours.Arrow
                Width = doc.Draw.ArrowWidth
                Size = doc.Draw.ArrowSize

        End Select


        ' The end points are stored exactly as given, in the coordinates DrawItem later converts
        ' with ToScreen.
        StartPt = StartP
        EndPt = EndP
        ' New items go on whichever layer is current in the document.
        Layer = doc.Layers.CurrentLayer
    End Sub
    '----------------------------------------------------------------------------
    Public Sub New(newID As Long)
        '----------------------------------------------------------------------------

        BasicSetup(newID)

    End Sub

    '----------------------------------------------------------------------------
    Private Sub BasicSetup(newID As Long)
        '----------------------------------------------------------------------------
        ID = newID
        ' Every constructor passes through here, so Elements and Twists are never Nothing
        ' afterwards; CopyItem and DrawTwists rely on that when they call Clear and Count. Fields
        ' not set here (StartPt, Colour, TextFontStyle, Picture) keep their .NET defaults.
        GroupID = ""
        Selected = False
        Width = 0
        Text = ""
        EndPt.X = 0 : EndPt.Y = 0
        CtrlPt1.X = 0 : CtrlPt1.Y = 0
        CtrlPt2.X = 0 : CtrlPt2.Y = 0
        ' Starting at 1 gives tallies and rose grounds a scale of 1 + (1 − 1) / 2 = 1.
        Size = 1
        TextAlign = 0
        TextType = 0
        Angle = 0
        Shape = ShapeType.SHAPE_CIRCLE
        Elements = New List(Of ilsPoint)
        IsFirst = False
        UndoType = 0
        Layer = 0
        Twists = New List(Of Twist)
        ShowNodes = False
        ArrowType = modEnums.ArrowType.SIMPLE_ARROW
        TextFontFace = ""
        DeleteIt = False
        Moving = False
        ItemIsMotifing = False

    End Sub

    '----------------------------------------------------------------------------
    Public Sub New(ByVal Item As clsLaceItem)
        '----------------------------------------------------------------------------
        Me.New(0)
        ' The Me.New(0) call has already created the lists that CopyItem clears and refills.
        ' Because CopyItem skips an ID of 0, copying an ID-0 source leaves this copy at 0 as well.
        CopyItem(Item)
        DeleteIt = False
    End Sub
    '----------------------------------------------------------------------------
    Public Sub CopyItem(ByVal Item As clsLaceItem)
        '----------------------------------------------------------------------------

        If Item.ID <> 0 Then
            ' A source ID of 0 never overwrites the target's ID, so copying onto an existing item
            ' keeps its ID.
            ID = Item.ID
        End If

        Type = Item.Type
        Width = Item.Width
        Colour = Item.Colour
        Layer = Item.Layer
        StartPt = Item.StartPt
        EndPt = Item.EndPt
        CtrlPt1 = Item.CtrlPt1
        CtrlPt2 = Item.CtrlPt2
        Selected = Item.Selected
        Text = Item.Text
        UndoType = Item.UndoType
        ' Elements is cleared and refilled with new ilsPoint objects constructed from the source's
        ' points, so the two items' lists never hold the same objects.
        Elements.Clear()
        ItemIsMotifing = Item.ItemIsMotifing
        If Item.Elements.Count > 0 Then
            For Each NewE As ilsPoint In Item.Elements
                Elements.Add(New ilsPoint(NewE))
            Next
        End If


        ' Twists are rebuilt the same way, with a new Twist made from each source twist.
        Twists.Clear()
        If Item.Twists.Count > 0 Then
            For Each Tw In Item.Twists
                Twists.Add(New Twist(Tw))
            Next
        End If

        TextAlign = Item.TextAlign
        Size = Item.Size
        TextType = Item.TextType
        Angle = Item.Angle
        Shape = Item.Shape
        TextFontFace = Item.TextFontFace
        TextFontStyle = Item.TextFontStyle
        IsFirst = Item.IsFirst
        ' The copy's DeleteIt is cleared whatever the source holds; ShowNodes, OldColour and
        ' Curve100Points are not copied at all.
        DeleteIt = False
        Moving = Item.Moving
        ArrowType = Item.ArrowType
        GroupID = Item.GroupID

        ' The bitmap is cloned rather than shared, so DrawItem can dispose its copy's picture
        ' without touching this item's.
        If Item.Picture IsNot Nothing Then
            Picture = Item.Picture.Clone
        Else
            Picture = Nothing
        End If


    End Sub

    '----------------------------------------------------------------------------
    Public Sub DrawItem(ByVal doc As frmDocument,
                        ByVal canvas As Graphics,
                        Optional RasterOp As LacePanel.RasterOps = LacePanel.RasterOps.R2_COPYPEN)
        '----------------------------------------------------------------------------

        Dim bDrawSelectionBox As Boolean
        Dim UserOuterPen, InnerPen As Pen
        Dim UserOuterBrush, UserInnerBrush As SolidBrush

        Dim DrawColour, OldColour, OuterColour As Color
        Dim PenWidth As Single
        Dim parent As frmMain

        DrawColour = Color.Empty
        OldColour = Color.Empty
        bDrawSelectionBox = False

        Dim sf As Double
        Dim DrawingItem As clsLaceItem

        ' Saved here and written back at the end of the method.
        sf = doc.ScaleFactor

        ' Print offsets, screen conversion and forced widths below all act on this copy, so the
        ' stored item keeps its document coordinates between draws.
        DrawingItem = New clsLaceItem(Me)

        ' Colour precedence: the layer's colour when layer colours are on, otherwise the item's
        ' own, and ForceBlack overrides both.
        If doc.Layers.UseLayerColours Then
            DrawingItem.Colour = doc.Layers.Colour(Layer)
        Else
            DrawingItem.Colour = Colour
        End If

        If doc.ForceBlack Then
            DrawingItem.Colour = Color.Black
        End If

        DrawColour = DrawingItem.Colour
        PenWidth = DrawingItem.Width
        OldColour = DrawingItem.Colour
        OuterColour = Color.Black

        If Globals.DebugMode Then MsgBox("Item point=" & StartPt.ToString)

        ' When printing, points are shifted back by the global print offset before conversion.
        ' Super-curves shift their Elements, which DrawSuperCurve converts later; every other type
        ' shifts all four fixed points whether it uses them or not.
        If doc.PrintingActive Then
            If DrawingItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                For Each pt In DrawingItem.Elements
                    pt.Offset(-1 * doc.GlobalPrintXOff, -1 * doc.GlobalPrintYOff)
                Next
            Else
                DrawingItem.StartPt.Offset(-1 * doc.GlobalPrintXOff, -1 * doc.GlobalPrintYOff)
                DrawingItem.EndPt.Offset(-1 * doc.GlobalPrintXOff, -1 * doc.GlobalPrintYOff)
                DrawingItem.CtrlPt1.Offset(-1 * doc.GlobalPrintXOff, -1 * doc.GlobalPrintYOff)
                DrawingItem.CtrlPt2.Offset(-1 * doc.GlobalPrintXOff, -1 * doc.GlobalPrintYOff)
            End If

        End If

        ' Super-curves are skipped here because DrawSuperCurve and DrawTwists convert their own
        ' points. Dots need only StartPt, and only curved gimps and fans convert their control
        ' points; leaves rebuild theirs from the converted ends in DrawLeaf.
        If DrawingItem.Type <> LaceItemType.LACEITEM_SUPERCURVE Then
            doc.screen.ToScreen(doc, DrawingItem.StartPt, False)

            If DrawingItem.Type <> LaceItemType.LACEITEM_DOT Then
                doc.screen.ToScreen(doc, DrawingItem.EndPt, False)
                If DrawingItem.Type = LaceItemType.LACEITEM_CURVEDGIMP Or
                    DrawingItem.Type = LaceItemType.LACEITEM_FAN Then
                    doc.screen.ToScreen(doc, DrawingItem.CtrlPt1, False)
                    doc.screen.ToScreen(doc, DrawingItem.CtrlPt2, False)
                End If
            End If
        End If

        ' Leaves skip pen and colour selection because DrawLeaf chooses its own fill colour.
        If DrawingItem.Type <> LaceItemType.LACEITEM_LEAF Then

            ' Dots, tallies and rose grounds are filled rather than stroked, so their pen width is
            ' forced to 1.
            If DrawingItem.Type = LaceItemType.LACEITEM_DOT Or
                DrawingItem.Type = LaceItemType.LACEITEM_TALLY Or
                DrawingItem.Type = LaceItemType.LACEITEM_ROSEGROUND Then
                DrawingItem.Width = 1
            End If

            ' Previews drawn below full scale use 1-unit pens.
            If doc.LoadPreview And (doc.ScaleFactor < 1.0#) Then DrawingItem.Width = 1

            ' Printing without colour uses black; otherwise the pen uses the item colour, and text
            ' always starts at width 1. Every printed width is halved, so a gimp of width 4 prints
            ' with a pen 2 wide.
            If doc.PrintingActive AndAlso Not doc.PrintItems.PrintInColour Then
                DrawColour = Color.Black
                PenWidth = DrawingItem.Width
                If doc.PrintingActive Then PenWidth = PenWidth / 2
            Else
                If DrawingItem.Type = LaceItemType.LACEITEM_TEXT Then
                    DrawColour = DrawingItem.Colour
                    PenWidth = 1
                    If doc.PrintingActive Then PenWidth = PenWidth / 2
                Else
                    DrawColour = DrawingItem.Colour
                    PenWidth = DrawingItem.Width
                    If doc.PrintingActive Then PenWidth = PenWidth / 2
                End If
            End If

            ' OldColour becomes the colour of UserOuterBrush, which fills dots, tallies and rose
            ' grounds. Shapes, text and anything drawn while moving take the other branch, which
            ' also sets OuterColour and the selection-box flag.
            If DrawingItem.Type <> LaceItemType.LACEITEM_SHAPE And DrawingItem.Type <> LaceItemType.LACEITEM_TEXT AndAlso Not doc.MovingActive Then
                If doc.PrintingActive AndAlso Not doc.PrintItems.PrintInColour Then
                    OldColour = Color.Black
                Else
                    OldColour = DrawingItem.Colour
                End If
            Else
                bDrawSelectionBox = True
                If doc.PrintingActive AndAlso Not doc.PrintItems.PrintInColour Then
                    OuterColour = Color.Black
                    OldColour = Color.Black
                Else
                    OuterColour = DrawingItem.Colour
                End If
            End If

        End If

        ' Shared vertex buffer for tallies, rose grounds and arrowheads; triangle and notched
        ' heads ReDim it to their own size.
        Dim ArrowLine(3) As Point
        Dim r, rTextRect As Rectangle
        Dim Center, ArrowPt As Point
        Dim ArrowSize, DotSize, SmallAfac As Single
        Dim RC, DotR, i, j, k As Integer
        Dim theta As Single
        parent = TryCast(doc.ParentForm, frmMain)
        r = New Rectangle
        Center = New Point
        ' Tally and rose-ground radii divide by this value, which is the same as multiplying by
        ' ScaleFactor / 6.
        ArrowSize = 6 / doc.ScaleFactor

        ' The outer pen, inner pen and inner brush carry DrawColour, while UserOuterBrush carries
        ' OldColour.
        UserOuterPen = New Pen(DrawColour, PenWidth)
        UserInnerBrush = New SolidBrush(DrawColour)
        InnerPen = New Pen(DrawColour, PenWidth)
        UserOuterBrush = New SolidBrush(OldColour)

        Select Case DrawingItem.Type
            Case LaceItemType.LACEITEM_DOT
                Dim ClipRadius As Double
                ' The dot's base size is the scale factor, or 1 when the factor is 0. Printing
                ' grows it by a quarter of (PrintDotSize − 1), so PrintDotSize 5 doubles it. On
                ' screen, grids that are not polar multiply it by 1.5, and previews leave it
                ' unchanged.
                DotSize = doc.ScaleFactor
                If DotSize = 0.0 Then DotSize = 1
                If doc.PrintingActive Then
                    DotSize *= (1.0 + (parent.gPrefs.PrintDotSize - 1.0) / 4.0)
                Else
                    If Not (doc.LoadPreview) Then
                        DotSize *= CDbl(IIf(doc.Grid.Type = GridType.Polar, 1.0, 1.5))
                    Else
                        DotSize *= 1.0
                    End If
                End If

                If doc.PrintingActive Then

                    ' A printed dot is a filled circle of radius DotSize centred on StartPt; the
                    ' RectangleF's values are converted to whole numbers for FillEllipse.
                    ClipRadius = DotSize
                    Dim DotRect = New RectangleF(DrawingItem.StartPt.X - ClipRadius, DrawingItem.StartPt.Y - ClipRadius, 2 * ClipRadius, 2 * ClipRadius)
                    canvas.FillEllipse(UserOuterBrush, New Rectangle(DotRect.Left, DotRect.Top, DotRect.Width, DotRect.Height))

                Else
                    ' On screen the diameter is twice DotSize, at least 4, rounded up to an even
                    ' number. For a scale factor of 1.4 on a square grid, 1.4 × 1.5 = 2.1, so DotR
                    ' = Fix(4.2) = 4 and the box runs from X − 1 to X + 3.
                    If DotSize < 2 Then DotSize = 2
                    DotR = Fix(DotSize * 2)
                    If DotR Mod 2 Then DotR += 1

                    Dim DotRectF = New RectangleF(DrawingItem.StartPt.X - (DotR / 2) + 1, DrawingItem.StartPt.Y - (DotR / 2) + 1, DotR, DotR)
                    doc.screen.GDI_FillEllipse(canvas, New Rectangle(DotRectF.Left, DotRectF.Top, DotRectF.Width, DotRectF.Height), UserOuterBrush.Color, RasterOp)
                End If

            ' Lassos draw exactly like gimp lines, but DrawTwists adds marks only for the gimp
            ' type.
            Case LaceItemType.LACEITEM_GIMP, LaceItemType.LACEITEM_LASSOO
                InnerPen.EndCap = Drawing2D.LineCap.Round
                InnerPen.StartCap = Drawing2D.LineCap.Round
                ' GDI+ Graphics has no raster operations, so on screen every primitive goes
                ' through doc.screen's GDI helpers with RasterOp, while printing draws straight
                ' onto the Graphics.
                If doc.PrintingActive Then
                    canvas.DrawLine(InnerPen, DrawingItem.StartPt, DrawingItem.EndPt)
                Else
                    doc.screen.GDI_DrawLine(canvas, InnerPen, DrawingItem.StartPt, DrawingItem.EndPt, RasterOp, LacePanel.PenStyles.PS_SOLID)
                End If
                DrawTwists(canvas, doc, InnerPen, DrawingItem)


            Case LaceItemType.LACEITEM_CURVEDGIMP

                If doc.PrintingActive Then
                    canvas.DrawBezier(InnerPen, DrawingItem.StartPt, DrawingItem.CtrlPt1, DrawingItem.CtrlPt2, DrawingItem.EndPt)
                Else
                    doc.screen.GDI_DrawBezier(canvas, InnerPen, DrawingItem, RasterOp)
                End If

                DrawTwists(canvas, doc, InnerPen, DrawingItem)

            Case LaceItemType.LACEITEM_TALLY

                ' Half-width of the square: SmallAfac = 1 + (Size − 1) / 2 and RC = ceil(9 ×
                ' SmallAfac / ArrowSize), never below 1. With Size 1 and ScaleFactor 2, ArrowSize
                ' is 3 and RC is 3, giving a 6 × 6 square around StartPt.
                SmallAfac = 1 + (DrawingItem.Size - 1) / 2
                RC = Math.Ceiling((9 * SmallAfac) / ArrowSize)
                If RC < 1 Then RC = 1

                r = New Rectangle(DrawingItem.StartPt.X - RC,
                                  DrawingItem.StartPt.Y - RC,
                                  2 * RC, 2 * RC)

                ArrowLine(0) = New Point(r.Left, r.Top)
                ArrowLine(1) = New Point(r.Right, r.Top)
                ArrowLine(2) = New Point(r.Right, r.Bottom)
                ArrowLine(3) = New Point(r.Left, r.Bottom)

                ' Angles 0 and 90 skip rotation because a square, like the diamond below, looks
                ' the same after a quarter turn about its centre.
                If (DrawingItem.Angle <> 0) AndAlso (DrawingItem.Angle <> 90) Then
                    For i = 0 To 3
                        ArrowLine(i) = RotatePoint(ArrowLine(i), DrawingItem.Angle, DrawingItem.StartPt)
                    Next
                End If

                If doc.PrintingActive Then
                    canvas.FillPolygon(UserOuterBrush, ArrowLine)
                Else
                    doc.screen.GDI_FillPolygon(canvas, UserOuterBrush, ArrowLine, RasterOp)
                End If

            Case LaceItemType.LACEITEM_LEAF
                ' DrawLeaf receives the copy whose ends are already in screen coordinates.
                DrawLeaf(doc, canvas, DrawingItem, RasterOp)

            Case LaceItemType.LACEITEM_ROSEGROUND

                ' The diamond's half-diagonal is RC = ceil(7 × SmallAfac / ArrowSize). Size 3 at
                ' ScaleFactor 3 gives SmallAfac 2, ArrowSize 2 and RC 7.
                SmallAfac = 1.0 + (DrawingItem.Size - 1.0) / 2.0
                RC = Math.Ceiling((7 * SmallAfac) / ArrowSize)
                If RC < 1 Then RC = 1

                ArrowLine(0).X = DrawingItem.StartPt.X
                ArrowLine(0).Y = DrawingItem.StartPt.Y - RC
                ArrowLine(1).X = DrawingItem.StartPt.X + RC
                ArrowLine(1).Y = DrawingItem.StartPt.Y
                ArrowLine(2).X = DrawingItem.StartPt.X
                ArrowLine(2).Y = DrawingItem.StartPt.Y + RC
                ArrowLine(3).X = DrawingItem.StartPt.X - RC
                ArrowLine(3).Y = DrawingItem.StartPt.Y


                If (DrawingItem.Angle <> 0) AndAlso (DrawingItem.Angle <> 90) Then
                    For i = 0 To 3
                        ArrowLine(i) = RotatePoint(ArrowLine(i), DrawingItem.Angle, DrawingItem.StartPt)
                    Next
                End If

                If doc.PrintingActive Then
                    canvas.FillPolygon(UserOuterBrush, ArrowLine)
                Else
                    doc.screen.GDI_FillPolygon(canvas, UserOuterBrush, ArrowLine, RasterOp)
                End If

            Case LaceItemType.LACEITEM_FAN
                ' DrawFan may recompute the copy's control points from its screen-space ends
                ' before drawing.
                DrawFan(doc, canvas, DrawingItem, InnerPen, RasterOp)

            Case LaceItemType.LACEITEM_SHAPE
                ' Shapes are outlined with InnerPen unless DrawShape swaps in its dotted fill-tool
                ' pen.
                DrawShape(doc, canvas, DrawingItem, False, InnerPen, RasterOp)

            Case LaceItemType.LACEITEM_TEXT

                Try
                    ' Empty text or Size 0 draws nothing; Exit Select leaves the whole Select
                    ' Case, skipping the font work.
                    If DrawingItem.Text.Length = 0 Or DrawingItem.Size = 0 Then
                        Exit Select
                    End If

                    canvas.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                    ' The box is anchored at the screen-converted StartPt and sized by measuring
                    ' the text with the same font rules used below.
                    rTextRect = GetTextRect(doc, canvas, DrawingItem).ToRectangle

                    Dim fs As Single
                    Dim fnt As Font
                    ' TextType 0 and 100 give Size × ScaleFactor pixels, and any other type
                    ' triples that. Size 10 at ScaleFactor 1.5 gives 15 px, or 45 px when tripled,
                    ' truncated and kept at least 1. This must stay identical to GetTextRect, or
                    ' the measured box will not match the drawn text.
                    If DrawingItem.TextType <> 100 Then
                        fs = Fix(CDbl(IIf(DrawingItem.TextType = 0, 1, 3)) * DrawingItem.Size * doc.ScaleFactor)
                    Else
                        fs = Fix(DrawingItem.Size * doc.ScaleFactor)
                    End If
                    If fs = 0 Then fs = 1

                    fnt = New Font(DrawingItem.TextFontFace, fs, DrawingItem.TextFontStyle, GraphicsUnit.Pixel)
                    Dim align As StringFormat = New StringFormat(StringFormat.GenericTypographic)

                    ' While the item is moving, only a dotted outline of the measured box is
                    ' drawn, not the text.
                    If DrawingItem.Moving Then
                        doc.screen.GDI_FrameRectangle(canvas, rTextRect, Color.Black, 1, LacePanel.PenStyles.PS_DOT, RasterOp)
                    Else
                        ' On the live screen, text types other than 100 are shifted by the negated
                        ' scroll position; motif drawing, previews and printing use the box as
                        ' measured.
                        If Not DrawingItem.ItemIsMotifing And Not doc.LoadPreview And Not doc.PrintingActive Then
                            If DrawingItem.TextType <> 100 Then
                                rTextRect.Offset(
                                           doc.screen.AutoScrollPosition.X * -1,
                                           doc.screen.AutoScrollPosition.Y * -1)
                            End If

                        End If

                        Select Case DrawingItem.TextAlign
                            Case 0                          ' Left
                                align.Alignment = StringAlignment.Near
                                align.LineAlignment = StringAlignment.Near
                                canvas.DrawString(DrawingItem.Text, fnt, UserOuterBrush,
                                                  rTextRect.Left, rTextRect.Top, align)
                            ' Centre alignment anchors the string at the box centre: a box at (10,
                            ' 20) sized 40 × 10 gives (30, 25).
                            Case 1                          ' Centre
                                Dim tp = New Point(rTextRect.Left, rTextRect.Top)
                                tp.Offset(rTextRect.Width / 2, rTextRect.Height / 2)
                                align.Alignment = StringAlignment.Center
                                align.LineAlignment = StringAlignment.Center
                                canvas.DrawString(DrawingItem.Text, fnt, UserOuterBrush, tp, align)

                            Case 2                          ' Right
                                ' The right-aligned anchor is the text box's top-left plus the measured size, so
                                ' the text's bottom-right corner sits there.
                                Dim tp As Point = New Point(rTextRect.Left, rTextRect.Top)
                                tp.Offset(rTextRect.Width, rTextRect.Height)
                                align.Alignment = StringAlignment.Far
                                align.LineAlignment = StringAlignment.Far
                                canvas.DrawString(DrawingItem.Text, fnt, UserOuterBrush, tp, align)

                        End Select
                    End If
                    fnt.Dispose()
                    align.Dispose()
                Catch ex As Exception
                    ' Any failure in font creation or drawing is shown in a message box, and the
                    ' disposal and scale-factor restore after the Select still run.
                    MsgBox("Exception drawing text: " & ex.Message)
                End Try


            ' VB Case blocks do not fall through: emblems and wireframes draw nothing, and only
            ' the SUPERCURVE case runs the code below.
            Case LaceItemType.LACEITEM_EMBLEM
            Case LaceItemType.LACEITEM_WIREFRAME
            Case LaceItemType.LACEITEM_SUPERCURVE

                ' The curve is drawn first, then its marks; DrawTwists recalculates
                ' Curve100Points, which refills the document's spline buffers that DrawSuperCurve
                ' just used.
                DrawSuperCurve(doc, canvas, InnerPen, DrawingItem, RasterOp)
                DrawTwists(canvas, doc, InnerPen, DrawingItem)

            ' Letters and numbers have empty cases, so nothing is drawn for them.
            Case LaceItemType.LACEITEM_LETTER
            Case LaceItemType.LACEITEM_NUMBER

            ' Grid lines always use a black, 1-unit dashed pen, and on screen they pass R2_COPYPEN
            ' instead of the caller's RasterOp.
            Case LaceItemType.LACEITEM_GRID
                Dim GridPen As Pen

                GridPen = New Pen(Color.Black, 1.0)


                GridPen.DashStyle = Drawing2D.DashStyle.Dash

                If doc.PrintingActive Then
                    canvas.DrawLine(GridPen, DrawingItem.StartPt, DrawingItem.EndPt)
                Else
                    doc.screen.GDI_DrawLine(canvas, GridPen, DrawingItem.StartPt, DrawingItem.EndPt, LacePanel.RasterOps.R2_COPYPEN, LacePanel.PenStyles.PS_SOLID)
                End If
            Case LaceItemType.LACEITEM_W_THICK_LINE

                ' The shaft uses UserOuterPen; an arrowhead is added only when the line has
                ' nonzero length.
                If doc.PrintingActive Then
                    canvas.DrawLine(UserOuterPen, DrawingItem.StartPt, DrawingItem.EndPt)
                Else
                    doc.screen.GDI_DrawLine(canvas, UserOuterPen, DrawingItem.StartPt, DrawingItem.EndPt, RasterOp, LacePanel.PenStyles.PS_SOLID)
                End If

                If DrawingItem.StartPt <> DrawingItem.EndPt Then
                    ' Head scale: ArrowSize = 1 + (Size − 1) / 2 and SmallAfac = ArrowSize × GetXF
                    ' × ScaleFactor / 5. theta points from EndPt back toward StartPt, so
                    ' CalcArrowPoint offsets with a positive Y land back along the shaft from the
                    ' tip.
                    ArrowSize = (((CSng(DrawingItem.Size) - 1) / 2) + 1)
                    SmallAfac = (ArrowSize * doc.screen.GetXF(doc) * doc.ScaleFactor) / 5
                    theta = Math.Atan2(DrawingItem.StartPt.Y - DrawingItem.EndPt.Y, DrawingItem.StartPt.X - DrawingItem.EndPt.X)

                    Select Case DrawingItem.ArrowType

                        ' Open head: two barbs, each about 10 × SmallAfac back from the tip and 3
                        ' × SmallAfac to either side, drawn as lines to EndPt.
                        Case modEnums.ArrowType.SIMPLE_ARROW
                            ArrowPt = CalcArrowPoint(New Point(Fix(-3 * SmallAfac + 0.5), Fix(10 * SmallAfac + 0.5)), theta, DrawingItem.EndPt)
                            If doc.PrintingActive Then
                                canvas.DrawLine(UserOuterPen, ArrowPt, DrawingItem.EndPt)
                            Else
                                doc.screen.GDI_DrawLine(canvas, UserOuterPen, ArrowPt, DrawingItem.EndPt, RasterOp, LacePanel.PenStyles.PS_SOLID)
                            End If
                            ArrowPt = CalcArrowPoint(New Point(Fix(3 * SmallAfac + 0.5), Fix(10 * SmallAfac + 0.5)), theta, DrawingItem.EndPt)
                            If doc.PrintingActive Then
                                canvas.DrawLine(UserOuterPen, ArrowPt, DrawingItem.EndPt)
                            Else
                                doc.screen.GDI_DrawLine(canvas, UserOuterPen, ArrowPt, DrawingItem.EndPt, RasterOp, LacePanel.PenStyles.PS_SOLID)
                            End If


                        ' Small open head: barbs about 4 × SmallAfac back and 2 × SmallAfac to
                        ' each side.
                        Case modEnums.ArrowType.SIMPLE_SMALL_ARROW
                            ArrowPt = CalcArrowPoint(New Point(Fix(-2 * SmallAfac + 0.5), Fix(4 * SmallAfac + 0.5)), theta, DrawingItem.EndPt)
                            If doc.PrintingActive Then
                                canvas.DrawLine(UserOuterPen, ArrowPt, DrawingItem.EndPt)
                            Else
                                doc.screen.GDI_DrawLine(canvas, UserOuterPen, ArrowPt, DrawingItem.EndPt, RasterOp, LacePanel.PenStyles.PS_SOLID)
                            End If
                            ArrowPt = CalcArrowPoint(New Point(Fix(2 * SmallAfac + 0.5), Fix(4 * SmallAfac + 0.5)), theta, DrawingItem.EndPt)
                            If doc.PrintingActive Then
                                canvas.DrawLine(UserOuterPen, ArrowPt, DrawingItem.EndPt)
                            Else
                                doc.screen.GDI_DrawLine(canvas, UserOuterPen, ArrowPt, DrawingItem.EndPt, RasterOp, LacePanel.PenStyles.PS_SOLID)
                            End If


                        ' Filled head: the tip plus the two barb points, so ArrowLine is resized
                        ' to three entries.
                        Case modEnums.ArrowType.TRIANGLE_ARROW
                            ReDim ArrowLine(2)
                            ArrowLine(0) = DrawingItem.EndPt
                            ArrowLine(1) = CalcArrowPoint(New Point(Fix(-3 * SmallAfac + 0.5), Fix(10 * SmallAfac + 0.5)), theta, DrawingItem.EndPt)
                            ArrowLine(2) = CalcArrowPoint(New Point(Fix(3 * SmallAfac + 0.5), Fix(10 * SmallAfac + 0.5)), theta, DrawingItem.EndPt)
                            If doc.PrintingActive Then
                                canvas.FillPolygon(UserInnerBrush, ArrowLine)
                            Else
                                doc.screen.GDI_FillPolygon(canvas, UserInnerBrush, ArrowLine, RasterOp)
                            End If


                        Case modEnums.ArrowType.TRIANGLE_SMALL_ARROW
                            ReDim ArrowLine(2)
                            ArrowLine(0) = DrawingItem.EndPt
                            ArrowLine(1) = CalcArrowPoint(New Point(Fix(-2 * SmallAfac + 0.5), Fix(4 * SmallAfac + 0.5)), theta, DrawingItem.EndPt)
                            ArrowLine(2) = CalcArrowPoint(New Point(Fix(2 * SmallAfac + 0.5), Fix(4 * SmallAfac + 0.5)), theta, DrawingItem.EndPt)
                            If doc.PrintingActive Then
                                canvas.FillPolygon(UserInnerBrush, ArrowLine)
                            Else
                                doc.screen.GDI_FillPolygon(canvas, UserInnerBrush, ArrowLine, RasterOp)
                            End If


                        ' Eight-point outline built around a tip at (0, 0): out to the left barb,
                        ' in to a notch 8 × SmallAfac back, out to the right barb and back to the
                        ' tip. All j = 8 points are then rotated by theta and moved onto EndPt.
                        Case modEnums.ArrowType.RXP_ARROW
                            ReDim ArrowLine(7)
                            j = 0
                            ArrowLine(j) = New Point(0, 0)
                            j += 1
                            ArrowLine(j) = New Point(Fix(-3 * SmallAfac + 0.5), Fix(10 * SmallAfac + 0.5))
                            j += 1
                            ArrowLine(j) = New Point(Fix(-2.5 * SmallAfac + 0.5), Fix(10 * SmallAfac + 0.5))
                            j += 1
                            ArrowLine(j) = New Point(Fix(-0.5 * SmallAfac + 0.5), Fix(8 * SmallAfac + 0.5))
                            j += 1
                            ArrowLine(j) = New Point(Fix(0.5 * SmallAfac + 0.5), Fix(8 * SmallAfac + 0.5))
                            j += 1
                            ArrowLine(j) = New Point(Fix(2.5 * SmallAfac + 0.5), Fix(10 * SmallAfac + 0.5))
                            j += 1
                            ArrowLine(j) = New Point(Fix(3 * SmallAfac + 0.5), Fix(10 * SmallAfac + 0.5))
                            j += 1
                            ArrowLine(j) = New Point(0, 0)
                            j += 1
                            For k = 0 To j - 1
                                ArrowLine(k) = CalcArrowPoint(ArrowLine(k), theta, DrawingItem.EndPt)
                            Next
                            If doc.PrintingActive Then
                                canvas.FillPolygon(UserInnerBrush, ArrowLine)
                            Else
                                doc.screen.GDI_FillPolygon(canvas, UserInnerBrush, ArrowLine, RasterOp)
                            End If


                    End Select
                End If


            ' Loops, the remaining line kinds and the vertical line have empty cases and draw
            ' nothing.
            Case LaceItemType.LACEITEM_LOOP
            Case LaceItemType.LACEITEM_P_THICK_LINE
            Case LaceItemType.LACEITEM_HOR_LINE
            Case LaceItemType.LACEITEM_VERT_LINE


            ' A picture draws only when EndPt lies below and to the right of StartPt, and the
            ' bitmap is stretched to fill that rectangle. While moving, only a dotted frame is
            ' drawn.
            Case LaceItemType.LACEITEM_PICTURE
                If DrawingItem.Picture IsNot Nothing Then

                    If (DrawingItem.EndPt.Y > DrawingItem.StartPt.Y) And (DrawingItem.EndPt.X > DrawingItem.StartPt.X) Then
                        Dim rCrop As Rectangle
                        rCrop = New Rectangle(DrawingItem.StartPt.X, DrawingItem.StartPt.Y, DrawingItem.EndPt.X - DrawingItem.StartPt.X, DrawingItem.EndPt.Y - DrawingItem.StartPt.Y)
                        If DrawingItem.Moving Then
                            doc.screen.GDI_FrameRectangle(canvas, rCrop, Color.Black, 1, LacePanel.PenStyles.PS_DOT, RasterOp)
                        Else
                            ' Same scroll-offset rule as text, without the TextType exception.
                            If Not DrawingItem.ItemIsMotifing And Not doc.LoadPreview And Not doc.PrintingActive Then
                                rCrop.Offset(
                                           doc.screen.AutoScrollPosition.X * -1,
                                           doc.screen.AutoScrollPosition.Y * -1)
                            End If
                            Try
                                canvas.DrawImage(DrawingItem.Picture, rCrop)
                            Catch ex As Exception
                                MsgBox("Error drawing picture")
                            End Try

                        End If
                    End If
                End If
        End Select


        ' The bitmap disposed here is the copy's clone made by CopyItem, so the stored Picture
        ' survives.
        UserOuterPen.Dispose()
        InnerPen.Dispose()
        UserOuterBrush.Dispose()
        UserInnerBrush.Dispose()
        If DrawingItem.Picture IsNot Nothing Then DrawingItem.Picture.Dispose()

        ' Puts back the scale factor read at entry.
        doc.ScaleFactor = sf

        If doc.ExportActive Then
            canvas.ResetClip()
        End If


    End Sub

    '----------------------------------------------------------------------------
    Public Function IsSelectable(doc As frmDocument) As Boolean

        '----------------------------------------------------------------------------
        If Not doc.Layers.Locked(Layer) Then
            ' An item is selectable only when its layer is both unlocked and active; a locked
            ' layer returns False even if active.
            If doc.Layers.Active(Layer) Then Return True
        End If
        Return False

    End Function

    '----------------------------------------------------------------------------
    Public Sub DrawTwists(ByRef canvas As Graphics, doc As frmDocument, LinePen As Pen, item As clsLaceItem)
        '----------------------------------------------------------------------------
        Dim parent As frmMain
        Dim localtwist As Twist

        ' No marks are drawn while dragging, drawing, moving or motifing. None are drawn without a
        ' frmMain parent either, because tick length, spacing and width come from its preferences.
        If doc.DraggingActive Or doc.DrawingActive Or doc.MovingActive Or doc.Motifing Then Exit Sub

        If item.Twists.Count > 0 Then
            parent = TryCast(doc.ParentForm, frmMain)
            If parent Is Nothing Then Exit Sub

            Dim dx, dy, startx, starty As Double
            ' Base tick size: dx = GetXF × 0.5 × TwistLength%. Each tick later reaches 6 × dx / SF
            ' to either side of the line.
            dx = doc.screen.GetXF(doc)

            ' Decide how long the twist should be
            dx *= 0.5

            ' Adjust for percentage shown in preferences from frmPrefs
            dx = dx * parent.gPrefs.TwistLength / 100

            ' SF = 6 / ScaleFactor, the same ratio DrawItem uses as ArrowSize, so dividing by SF
            ' scales by ScaleFactor / 6 and marks grow with zoom. At ScaleFactor 3, SF is 2 and
            ' raw offsets are halved.
            Dim SF As Single = 6 / doc.ScaleFactor
            ' Calculate spacing of the twist marks along the Gimp
            dy = dx * 3 / SF

            ' Adjust for percentage shown in preferences from frmPrefs
            dy = dy * parent.gPrefs.TwistSpacing / 100

            ' Determine width of line and create a pen
            Dim lw As Integer = parent.gPrefs.TwistWidth
            If lw = 0 Then lw = 1
            ' Printed tick widths are a tenth of the preference; the quotient is rounded back into
            ' an Integer, so a width of 15 prints at 2.
            If doc.PrintingActive Then lw = lw / 10
            ' Ticks take the colour of the pen used for the line.
            Dim BoyCutTwistPen As Pen = New Pen(LinePen.Color, lw)
            Dim hyp, iBoyCutTwistX, iBoyCutTwistY As Double
            Dim midx As Integer, midy As Integer
            Dim theta As Double

            If item.Type = LaceItemType.LACEITEM_GIMP Then
                ' Length and direction of the straight gimp; a vertical line (midx 0) is given
                ' ±90° explicitly instead of calling Atan2.
                hyp = doc.screen.HowFar(item.StartPt.X, item.StartPt.Y, item.EndPt.X, item.EndPt.Y)
                midx = Fix(item.EndPt.X) - Fix(item.StartPt.X)
                midy = Fix(item.EndPt.Y) - Fix(item.StartPt.Y)

                If midx <> 0 Then
                    theta = Math.Atan2(midy, midx)
                Else
                    If midy > 0 Then
                        theta = Math.PI / 2
                    Else
                        theta = -Math.PI / 2
                    End If
                End If

                ' The far end is rebuilt from length and angle; item_endx and item_endy only
                ' decide the tick direction.
                iBoyCutTwistX = hyp * Math.Cos(theta)
                iBoyCutTwistY = hyp * Math.Sin(theta)

                startx = item.StartPt.X
                starty = item.StartPt.Y
                Dim item_endx = item.StartPt.X + iBoyCutTwistX
                Dim item_endy = item.StartPt.Y + iBoyCutTwistY

                Dim BoyCutTwistXoff, BoyCutTwistYoff As Double

                ' Horizontal gimps get vertical ticks and vertical gimps get horizontal ones.
                ' Otherwise g is the perpendicular slope, and cos and sin of its angle give a unit
                ' vector across the line, scaled to 6 × dx and flipped when g is negative. For a
                ' line from (0, 0) to (100, 100), g = −1, giving (0.707, −0.707), which flips to
                ' (−0.707, 0.707).
                If (item_endy = starty) Then
                    BoyCutTwistYoff = dx * 6
                    BoyCutTwistXoff = 0
                End If

                If (item_endx = startx) Then
                    BoyCutTwistXoff = dx * 6
                    BoyCutTwistYoff = 0
                End If

                If (item_endy <> starty) AndAlso (item_endx <> startx) Then
                    Dim g, m As Double
                    g = (startx - item_endx) / (item_endy - starty)
                    g = Math.Atan(g)
                    g = Math.Cos(g)
                    BoyCutTwistXoff = dx * g * 6
                    m = (startx - item_endx) / (item_endy - starty)
                    m = Math.Atan(m)
                    m = Math.Sin(m)
                    BoyCutTwistYoff = dx * m * 6
                    g = (startx - item_endx) / (item_endy - starty)
                    If g < 0 Then
                        BoyCutTwistXoff *= -1
                        BoyCutTwistYoff *= -1
                    End If
                End If
                BoyCutTwistXoff /= SF
                BoyCutTwistYoff /= SF


                ' Draw each twist line
                For Each localtwist In item.Twists
                    ' Ticks are centred on the twist's position, with dy between them. For a
                    ' 200-unit gimp at position 50 with count 3 and dy 4, hyp0 is 96, 100 and 104.
                    ' Each tick runs from the centre plus the offset to the centre minus it.
                    For i As Integer = 0 To localtwist.count - 1
                        Dim hyp0 As Double
                        hyp0 = hyp * (localtwist.position / 100)

                        hyp0 -= ((localtwist.count - 1) / 2 * dy)
                        hyp0 += (i * dy)

                        iBoyCutTwistX = hyp0 * Math.Cos(theta)
                        iBoyCutTwistY = hyp0 * Math.Sin(theta)
                        startx = item.StartPt.X + iBoyCutTwistX
                        starty = item.StartPt.Y + iBoyCutTwistY
                        Dim x = startx + BoyCutTwistXoff
                        Dim y = starty + BoyCutTwistYoff
                        Dim x1 = startx - BoyCutTwistXoff
                        Dim y1 = starty - BoyCutTwistYoff
                        If doc.PrintingActive Then
                            canvas.DrawLine(BoyCutTwistPen, New Point(x, y), New Point(x1, y1))
                        Else
                            doc.screen.GDI_DrawLine(canvas, BoyCutTwistPen, New Point(x, y), New Point(x1, y1), LacePanel.RasterOps.R2_COPYPEN, LacePanel.PenStyles.PS_SOLID)
                        End If

                    Next
                Next
            End If

            ' Curved gimps estimate the tangent from two Bezier points one percent apart,
            ' evaluated by doc.BezierX and BezierY on the screen-space copy.
            If item.Type = LaceItemType.LACEITEM_CURVEDGIMP Then

                For Each localtwist In item.Twists
                    '
                    ' Determine points along curve, and the angle of the curve between these points
                    '
                    Dim parm1, cx1, cy1, parm2, cx2, cy2, curveslope, curveintercept, BoyCutTwistXoff, BoyCutTwistYoff As Double

                    ' position is a percentage, so 25 maps to the Bezier parameter 0.25.
                    parm1 = localtwist.position / 100
                    cx1 = doc.BezierX(parm1, item)
                    cy1 = doc.BezierY(parm1, item)

                    parm2 = (localtwist.position + 1) / 100
                    cx2 = doc.BezierX(parm2, item)
                    cy2 = doc.BezierY(parm2, item)

                    Dim x = cx1 - cx2
                    Dim y = cy1 - cy2

                    ' The perpendicular is built the same way as for straight gimps, but the flip
                    ' follows the sign of cy1 − cy2 instead of the slope; a horizontal step
                    ' running leftward flips as well.
                    If cy2 = cy1 Then
                        BoyCutTwistYoff = dx * 6
                        BoyCutTwistXoff = 0
                        If x > 0 Then BoyCutTwistYoff = -BoyCutTwistYoff
                    End If
                    If cx2 = cx1 Then
                        BoyCutTwistXoff = dx * 6
                        BoyCutTwistYoff = 0
                    End If
                    If cy2 <> cy1 AndAlso cx2 <> cx1 Then
                        curveslope = (cx1 - cx2) / (cy2 - cy1)
                        curveslope = Math.Atan(curveslope)
                        curveslope = Math.Cos(curveslope)
                        BoyCutTwistXoff = dx * curveslope * 6
                        curveintercept = (cx1 - cx2) / (cy2 - cy1)
                        curveintercept = Math.Atan(curveintercept)
                        curveintercept = Math.Sin(curveintercept)
                        BoyCutTwistYoff = dx * curveintercept * 6

                    End If
                    If y < 0 Then
                        BoyCutTwistYoff *= -1
                        BoyCutTwistXoff *= -1
                    End If
                    BoyCutTwistXoff /= SF
                    BoyCutTwistYoff /= SF

                    '
                    ' From previous code, we can calculate the twist marks off the curve
                    '
                    Dim xoffset, yoffset As Double
                    xoffset = 0 : yoffset = 0
                    ' The sample points are rounded to whole units before the spacing direction is
                    ' derived from them.
                    cx1 = Math.Round(cx1) : cx2 = Math.Round(cx2)
                    cy1 = Math.Round(cy1) : cy2 = Math.Round(cy2)
                    Dim cslope, tlen As Double
                    ' With more than one tick, the step is (−cslope, 1) normalised to length dy,
                    ' which lies along the tangent with yoffset positive. A horizontal tangent
                    ' instead steps dy / √2 along x.
                    If localtwist.count > 1 Then
                        If cy2 <> cy1 Then
                            cslope = (cx1 - cx2) / (cy2 - cy1)
                            tlen = dy / Math.Sqrt(1 + cslope * cslope)
                            yoffset = tlen
                            xoffset = -cslope * tlen
                        Else
                            cslope = 1
                            tlen = dy / Math.Sqrt(1 + cslope * cslope)
                            yoffset = 0
                            xoffset = tlen
                        End If
                    End If

                    ' Draw each twist line
                    For C = 0 To localtwist.count - 1
                        Dim startx1, starty1, start2x, start2y As Double

                        startx1 = cx1 + BoyCutTwistXoff
                        starty1 = cy1 + BoyCutTwistYoff
                        start2x = cx1 - BoyCutTwistXoff
                        start2y = cy1 - BoyCutTwistYoff

                        If doc.PrintingActive Then
                            canvas.DrawLine(BoyCutTwistPen, New Point(startx1, starty1), New Point(start2x, start2y))
                        Else
                            doc.screen.GDI_DrawLine(canvas, BoyCutTwistPen, New Point(startx1, starty1), New Point(start2x, start2y), LacePanel.RasterOps.R2_COPYPEN, LacePanel.PenStyles.PS_SOLID)
                        End If

                        ' After each tick the centre moves one step along the tangent, so in this
                        ' branch the first tick sits on the sampled point and the rest run forward
                        ' from it.
                        cx1 += xoffset : cy1 += yoffset
                    Next
                Next
            End If

            ' Super-curves take their tangent from consecutive entries of Curve100Points rather
            ' than evaluating the spline directly.
            If item.Type = LaceItemType.LACEITEM_SUPERCURVE Then

                ' A super-curve with no control points has nothing to sample.
                If item.Elements.Count = 0 Then Exit Sub

                ' This is recomputed on every draw because twist positions index directly into
                ' Curve100Points. Printing takes them from the print-shifted copy.
                Dim CurvePts As clsLaceItem = If(doc.PrintingActive, item, Me)
                CurvePts.CalculateCurve100Points(doc)

                For Each localtwist In item.Twists
                    '
                    ' Determine points along curve, and the angle of the curve between these points
                    '
                    Dim cx1, cy1, cx2, cy2, curveslope, curveintercept, BoyCutTwistXoff, BoyCutTwistYoff As Double

                    ' Positions index Curve100Points directly, so position must be 0 to 98 for
                    ' position + 1 to stay inside the 100 samples; GetPositionOfClickPoint returns
                    ' 1 to 98 for super-curves. The samples are in document coordinates and are
                    ' converted to screen coordinates here.
                    Dim pt1 = New Point(CurvePts.Curve100Points(localtwist.position))
                    doc.screen.ToScreen(doc, pt1, False)
                    cx1 = pt1.X
                    cy1 = pt1.Y
                    Dim pt2 = New Point(CurvePts.Curve100Points(localtwist.position + 1))
                    doc.screen.ToScreen(doc, pt2, False)
                    cx2 = pt2.X
                    cy2 = pt2.Y

                    Dim x = cx1 - cx2
                    Dim y = cy1 - cy2

                    If cy2 = cy1 Then
                        BoyCutTwistYoff = dx * 6
                        BoyCutTwistXoff = 0
                        If x > 0 Then BoyCutTwistYoff = -BoyCutTwistYoff
                    End If
                    If cx2 = cx1 Then
                        BoyCutTwistXoff = dx * 6
                        BoyCutTwistYoff = 0
                    End If
                    If cy2 <> cy1 AndAlso cx2 <> cx1 Then
                        curveslope = (cx1 - cx2) / (cy2 - cy1)
                        curveslope = Math.Atan(curveslope)
                        curveslope = Math.Cos(curveslope)
                        BoyCutTwistXoff = dx * curveslope * 6
                        curveintercept = (cx1 - cx2) / (cy2 - cy1)
                        curveintercept = Math.Atan(curveintercept)
                        curveintercept = Math.Sin(curveintercept)
                        BoyCutTwistYoff = dx * curveintercept * 6

                    End If
                    If y < 0 Then
                        BoyCutTwistYoff *= -1
                        BoyCutTwistXoff *= -1
                    End If
                    BoyCutTwistXoff /= SF
                    BoyCutTwistYoff /= SF

                    '
                    ' From previous code, we can calculate the twist marks off the curve
                    '
                    Dim xoffset, yoffset As Double
                    xoffset = 0 : yoffset = 0
                    cx1 = Math.Round(cx1) : cx2 = Math.Round(cx2)
                    cy1 = Math.Round(cy1) : cy2 = Math.Round(cy2)
                    Dim cslope, tlen As Double
                    If localtwist.count > 1 Then
                        If cy2 <> cy1 Then
                            cslope = (cx1 - cx2) / (cy2 - cy1)
                            tlen = dy / Math.Sqrt(1 + cslope * cslope)
                            yoffset = tlen
                            xoffset = -cslope * tlen
                        Else
                            cslope = 1
                            tlen = dy / Math.Sqrt(1 + cslope * cslope)
                            yoffset = 0
                            xoffset = tlen
                        End If
                    End If

                    ' The run is centred by backing up half its length first: with count 3 the
                    ' first tick sits one step before the sample point.
                    cx1 -= (localtwist.count - 1) / 2 * xoffset : cy1 -= (localtwist.count - 1) / 2 * yoffset

                    ' Draw each twist line
                    For C = 0 To localtwist.count - 1
                        Dim startx1, starty1, start2x, start2y As Double

                        startx1 = cx1 + BoyCutTwistXoff
                        starty1 = cy1 + BoyCutTwistYoff
                        start2x = cx1 - BoyCutTwistXoff
                        start2y = cy1 - BoyCutTwistYoff

                        If doc.PrintingActive Then
                            canvas.DrawLine(BoyCutTwistPen, New Point(startx1, starty1), New Point(start2x, start2y))
                        Else
                            doc.screen.GDI_DrawLine(canvas, BoyCutTwistPen, New Point(startx1, starty1), New Point(start2x, start2y), LacePanel.RasterOps.R2_COPYPEN, LacePanel.PenStyles.PS_SOLID)
                        End If

                        cx1 += xoffset : cy1 += yoffset
                    Next
                Next
            End If
        End If

    End Sub

    '----------------------------------------------------------------------------
    Public Shared Function GetTextRect(ByVal doc As frmDocument, ByRef canvas As Graphics, ByVal AnItem As clsLaceItem, Optional ByVal TestText As String = "") As TRect

        '----------------------------------------------------------------------------
        Dim fs As Single
        Dim fnt As Font
        ' A Size of 0 is raised to 1 on the item passed in, which changes that item itself.
        If AnItem.Size = 0 Then AnItem.Size = 1

        ' Same font-size rule as DrawItem's text branch; the two must stay identical.
        If AnItem.TextType <> 100 Then
            fs = Fix(CDbl(IIf(AnItem.TextType = 0, 1, 3)) * AnItem.Size * doc.ScaleFactor)
        Else
            fs = Fix(AnItem.Size * doc.ScaleFactor)
        End If
        If fs = 0 Then fs = 1

        fnt = New Font(AnItem.TextFontFace, fs, AnItem.TextFontStyle, GraphicsUnit.Pixel)
        canvas.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        Dim sz As Drawing.SizeF

        Dim align As StringFormat = New StringFormat(StringFormat.GenericTypographic)
        align.Alignment = StringAlignment.Near
        align.LineAlignment = StringAlignment.Near
        ' Measured with the typographic format, near alignment, no clipping and a 10000-unit
        ' layout width, so lines shorter than that are not wrapped.
        align.FormatFlags = StringFormatFlags.NoClip

        ' TestText lets a caller measure other text in this item's font; otherwise the item's own
        ' Text is measured.
        If TestText = "" Then
            sz = canvas.MeasureString(AnItem.Text, fnt, 10000, align)
        Else
            sz = canvas.MeasureString(TestText, fnt, 10000, align)
        End If

        fnt.Dispose()
        align.Dispose()
        ' The box's top-left is StartPt; the measured floating-point size is converted to whole
        ' units.
        Dim rTextRect = New Rectangle(AnItem.StartPt.X, AnItem.StartPt.Y, sz.Width, sz.Height)
        Return New TRect(rTextRect)


    End Function

    '----------------------------------------------------------------------------
    Private Function CalcArrowPoint(ByVal p As Point, theta As Double, Start As Point) As Point
        '----------------------------------------------------------------------------
        Dim x As Single
        Dim y As Single

        ' The result is Start + p.Y·(cosθ, sinθ) + p.X·(−sinθ, cosθ). p.Y is distance along
        ' direction θ and p.X is the sideways offset. For example, θ = 0, p = (−3, 10) and
        ' Start = (100, 50) give (110, 47).
        y = p.X * Math.Cos(theta) + p.Y * Math.Sin(theta)
        x = -(p.X) * Math.Sin(theta) + p.Y * Math.Cos(theta)
        x += Start.X
        y += Start.Y

        ' Converting the Single sums to the Point's Integer fields rounds them to whole units.
        Return New Point(x, y)


    End Function


    '----------------------------------------------------------------------------
    Public Function RotatePoint(ByVal p As Point, theta As Integer, mid As Point) As Point
        '----------------------------------------------------------------------------
        Dim stheta As Double = theta
        Dim tx As Double
        Dim ty As Double

        ' Degrees are converted to radians, and the point is rotated about mid. With Y pointing
        ' down, positive angles turn clockwise on screen: (110, 100) about (100, 100) by 90
        ' becomes (100, 110).
        stheta = stheta * 2 * Math.PI / 360
        p.Offset(-mid.X * 1, -mid.Y * 1)   ' Take copy of the point, and place object centre at 0,0 for rotation
        tx = p.X * Math.Cos(stheta) - p.Y * Math.Sin(stheta)
        ty = p.X * Math.Sin(stheta) + p.Y * Math.Cos(stheta)
        ' Adding 0.5 before Fix rounds non-negative results to the nearest whole unit.
        p.X = Fix(tx + 0.5)
        p.Y = Fix(ty + 0.5)

        p.Offset(mid.X, mid.Y)

        Return p

    End Function


    '----------------------------------------------------------------------------
    Public Sub DrawLeaf(doc As frmDocument, ByRef canvas As Graphics, Item As clsLaceItem, RasterOp As LacePanel.RasterOps)
        '----------------------------------------------------------------------------
        Dim parent As frmMain
        parent = TryCast(doc.ParentForm, frmMain)
        Dim defaultcolor As Boolean
        ' Without a frmMain parent, the black-and-white leaf preference counts as off.
        If parent Is Nothing Then defaultcolor = False Else defaultcolor = parent.gPrefs.BWLeafColWhite

        Dim Col As Color

        ' Printing in black and white turns every non-white leaf black, or white when
        ' BWLeafColWhite is set. White leaves, colour printing and screen drawing keep the item
        ' colour, and ForceBlack then overrides all of these.
        If doc.PrintingActive Then
            If Not doc.PrintItems.PrintInColour And Item.Colour <> Color.White Then
                If Not defaultcolor Then
                    Col = Color.Black
                Else
                    Col = Color.White
                End If
            Else
                Col = Item.Colour
            End If
        Else
            Col = Item.Colour
        End If

        ' Override BW back to all black (printing and export)
        If doc.ForceBlack Then Col = Color.Black

        ' A zero-length leaf draws nothing.
        If Item.StartPt.X = Item.EndPt.X And Item.StartPt.Y = Item.EndPt.Y Then Exit Sub
        ' First set the ctrl points for the fan
        Dim Item1, Item2 As clsLaceItem
        ' The leaf is two fan curves on temporary copies: Item1 runs Start→End and Item2
        ' End→Start, each with depth Width × 3 and outline width 1. SetFanControlPoints always
        ' offsets to the same side of the travel direction, so reversing the second curve puts its
        ' bulge opposite the first and the two close into a lens.
        Item1 = New clsLaceItem(Item)
        Item1.Size = Item.Width * 3     ' LeafDepth
        Item1.Width = 1                 ' outlinewidth
        Item1.SetFanControlPoints(doc, Item1, doc.ScaleFactor)
        Item2 = New clsLaceItem(Item)
        Item2.Size = Item.Width * 3     ' LeafDepth
        Item2.Width = 1                 ' outlinewidth
        Item2.StartPt = Item1.EndPt
        Item2.EndPt = Item1.StartPt
        Item2.SetFanControlPoints(doc, Item2, doc.ScaleFactor)

        If doc.PrintingActive Then
            Dim gp As Drawing2D.GraphicsPath
            gp = New Drawing2D.GraphicsPath

            gp.AddBezier(Item1.StartPt, Item1.CtrlPt1, Item1.CtrlPt2, Item1.EndPt)
            gp.AddBezier(Item2.StartPt, Item2.CtrlPt1, Item2.CtrlPt2, Item2.EndPt)

            ' Printing fills the closed path in Col and outlines it with a 0.1-wide black pen.
            gp.CloseFigure()
            canvas.FillPath(New SolidBrush(Col), gp)

            Dim p As Pen = New Pen(Brushes.Black, 0.1F)
            canvas.DrawPath(p, gp)

        Else
            ' On screen both halves go to GDI_Leaf with the chosen colour and raster operation.
            doc.screen.GDI_Leaf(canvas, Col, Item1, Item2, RasterOp)
        End If


    End Sub

    '----------------------------------------------------------------------------
    Public Sub CalculateLeafPoints(ByRef canvas As Graphics, ByVal r As Rectangle, Item As clsLaceItem, ByRef StartAngle As Single, ByRef EndAngle As Single, ByRef SweepAngle As Single, Reverse As Boolean, CenColour As Color)
        '----------------------------------------------------------------------------
        Dim Cx, Cy As Integer
        Dim Ane, Awe, Ans, Aws As Integer

        ' The angles of StartPt and EndPt are taken about the centre of r. The vectors run from
        ' each point to the centre, so adding 180 after converting radians to degrees turns them
        ' into centre-to-point angles between 0 and 360.
        Cx = r.Left + (r.Width / 2)
        Cy = r.Top + (r.Height / 2)

        Ane = Cx - Item.StartPt.X
        Aws = Cy - Item.StartPt.Y
        Awe = Cx - Item.EndPt.X
        Ans = Cy - Item.EndPt.Y

        StartAngle = 0.0
        EndAngle = 0.0
        If Ane <> 0 Then
            StartAngle = Math.Atan2(Aws, Ane)
        Else
            If Aws > 0 Then
                StartAngle = Math.PI / 2
            Else
                StartAngle = -Math.PI / 2
            End If
        End If
        If Awe <> 0 Then
            EndAngle = Math.Atan2(Ans, Awe)
        Else
            If Ans > 0 Then
                EndAngle = Math.PI / 2
            Else
                EndAngle = -Math.PI / 2
            End If
        End If
        StartAngle *= 57.2957795

        StartAngle += 180
        EndAngle *= 57.2957795
        EndAngle += 180

        ' The sweep is the shorter way round: 350° to 10° gives −340, then 20.
        SweepAngle = (EndAngle - StartAngle)
        If SweepAngle < 0 Then
            SweepAngle = 360 + SweepAngle
        End If
        If SweepAngle > 180 Then
            SweepAngle = 360 - SweepAngle
        End If

        If Reverse Then
            StartAngle = EndAngle
        End If


    End Sub

    '----------------------------------------------------------------------------
    Public Function SetFanControlPoints(doc As frmDocument, ByRef Item As clsLaceItem, SF As Double) As Boolean
        '----------------------------------------------------------------------------
        ' Sets the control points and arrow details for this fan
        Dim theta As Double
        Dim x, y As Single
        ' Zero-length items get control points equal to their ends and return False, which makes
        ' DrawFan stop without drawing.
        If Item.StartPt.X = Item.EndPt.X And Item.StartPt.Y = Item.EndPt.Y Then
            Item.CtrlPt1 = Item.StartPt
            Item.CtrlPt2 = Item.EndPt
            Return (False)
        End If
        If Item.StartPt = Item.EndPt Then
            Item.CtrlPt1 = Item.StartPt
            Item.CtrlPt2 = Item.EndPt
            Return False
        End If
        ' theta points from EndPt toward StartPt.
        theta = Math.Atan2(Item.StartPt.Y - Item.EndPt.Y, Item.StartPt.X - Item.EndPt.X)
        'hypotenuse

        Dim hyp As Double
        x = Item.StartPt.X - Item.EndPt.X
        y = Item.StartPt.Y - Item.EndPt.Y
        If ((x * x) + (y * y)) > 0 Then
            hyp = Math.Sqrt(x * x + y * y)
        Else
            hyp = 0
        End If

        Dim ArrowLine As New Point
        Dim ArrowLine1 As New Point
        Dim SC As Double
        SC = doc.screen.GetXF(doc)
        ' The control points sit a quarter and three quarters of the way from StartPt to EndPt,
        ' since a negative Y moves against theta. Both are offset sideways by −round(GetXF × SF ×
        ' Size / 10). With Start (0, 0), End (100, 0) and an offset of 8 they land at (25, 8) and
        ' (75, 8). Swapping the ends gives (75, −8) and (25, −8), on the other side.
        ArrowLine.Y = Fix(-(hyp / 4))
        ArrowLine.X = Fix((SC * SF * Item.Size / 10) + 0.5)

        ArrowLine1.Y = Fix(-3 * (hyp / 4))
        ArrowLine1.X = ArrowLine.X

        ArrowLine.X = ArrowLine.X * -1
        ArrowLine1.X = ArrowLine1.X * -1

        Item.CtrlPt1 = CalcArrowPoint(ArrowLine, theta, Item.StartPt)
        Item.CtrlPt2 = CalcArrowPoint(ArrowLine1, theta, Item.StartPt)

        Return True
    End Function

    '----------------------------------------------------------------------------
    Public Sub DrawFan(doc As frmDocument, ByRef canvas As Graphics, Item As clsLaceItem, DrawPen As Pen, Optional RasterOp As LacePanel.RasterOps = LacePanel.RasterOps.R2_COPYPEN)
        '----------------------------------------------------------------------------

        If Item.Size > 0 Then   ' When dropped into place initially, size will be zero
            ' The control points are recomputed on the item passed in, so DrawItem's copy gets
            ' them from its screen-space ends.
            If Not (SetFanControlPoints(doc, Item, doc.ScaleFactor)) Then Exit Sub
        End If

        If doc.PrintingActive Then
            canvas.DrawBezier(DrawPen, Item.StartPt, Item.CtrlPt1, Item.CtrlPt2, Item.EndPt)
        Else
            doc.screen.GDI_DrawBezier(canvas, DrawPen, Item, RasterOp)
        End If

    End Sub

    '----------------------------------------------------------------------------
    Public Sub DrawShape(doc As frmDocument, ByRef canvas As Graphics, Item As clsLaceItem, Create As Boolean, shapepen As Pen, RasterOp As LacePanel.RasterOps)
        '----------------------------------------------------------------------------
        Dim RW, RH, Intrim, IntrimH As Integer
        ' While the fill tool is drawing, the outline switches to a dotted black 1-unit pen
        ' instead of the caller's pen.
        If doc.CurrentTool = ToolType.TOOL_FILL And doc.DrawingActive Then
            shapepen = New Pen(Color.Black, 1)
            shapepen.DashStyle = Drawing2D.DashStyle.Dot
        End If

        ' Reverted to old GDI drawing; Graphics do not draw properly, with space
        ' and bleeding outlines.
        Select Case Item.Shape

            Case ShapeType.SHAPE_CIRCLE
                RW = Item.EndPt.X - Item.StartPt.X
                RH = Item.EndPt.Y - Item.StartPt.Y
                ' While a circle is being dragged with Shift held, StartPt is the centre and EndPt
                ' − StartPt gives the radii. Otherwise StartPt and EndPt are opposite corners of
                ' the bounding box.
                If doc.DrawingActive AndAlso (doc.CurrentShape = ShapeType.SHAPE_CIRCLE) AndAlso doc.ShiftPressed Then

                    Dim R As New Rectangle(Item.StartPt.X - RW, Item.StartPt.Y - RH, RW * 2, RH * 2)
                    If doc.PrintingActive Then
                        canvas.DrawEllipse(shapepen, R)
                    Else
                        ' The pen's DashStyle is cast straight to LacePanel.PenStyles, so this
                        ' relies on the two enumerations' numeric values lining up.
                        doc.screen.GDI_FrameEllipse(canvas, R, shapepen.Color, shapepen.Width, CType(shapepen.DashStyle, LacePanel.PenStyles), RasterOp)
                    End If
                Else
                    Dim R As New Rectangle(Item.StartPt.X, Item.StartPt.Y, RW, RH)
                    If doc.PrintingActive Then
                        canvas.DrawEllipse(shapepen, R)
                    Else
                        doc.screen.GDI_FrameEllipse(canvas, R, shapepen.Color, shapepen.Width, CType(shapepen.DashStyle, LacePanel.PenStyles), RasterOp)
                    End If
                End If

            Case ShapeType.SHAPE_SQUARE
                RW = Item.EndPt.X - Item.StartPt.X
                RH = Item.EndPt.Y - Item.StartPt.Y
                Dim R As New Rectangle(Item.StartPt.X, Item.StartPt.Y, RW, RH)
                ' The rectangle from StartPt with size EndPt − StartPt is passed through
                ' doc.BestRect before drawing.
                doc.BestRect(R, R, R)
                If doc.PrintingActive Then
                    canvas.DrawRectangle(shapepen, R)
                Else
                    doc.screen.GDI_FrameRectangle(canvas, R, shapepen.Color, shapepen.Width, CType(shapepen.DashStyle, LacePanel.PenStyles), RasterOp)
                End If

            Case ShapeType.SHAPE_DIAMOND
                Dim ShapeLine(3) As Point
                ' Vertices at the midpoints of the bounding box's sides: Start (0, 0) and End (40,
                ' 20) give (20, 0), (40, 10), (20, 20) and (0, 10).
                ShapeLine(0) = New Point((Item.StartPt.X + Item.EndPt.X) / 2, Item.StartPt.Y)
                ShapeLine(1) = New Point(Item.EndPt.X, (Item.StartPt.Y + Item.EndPt.Y) / 2)
                ShapeLine(2) = New Point((Item.StartPt.X + Item.EndPt.X) / 2, Item.EndPt.Y)
                ShapeLine(3) = New Point(Item.StartPt.X, (Item.StartPt.Y + Item.EndPt.Y) / 2)
                If doc.PrintingActive Then
                    canvas.DrawPolygon(shapepen, ShapeLine)
                Else
                    doc.screen.GDI_FramePolygon(canvas, shapepen, ShapeLine, RasterOp)
                End If

            Case ShapeType.SHAPE_HEXAGON
                Dim ShapeLine(5) As Point
                ' Vertices lie on an ellipse with radii RW and RH around the box centre, starting
                ' at −90° plus Angle (straight up on screen). Odd-numbered vertices sit on the
                ' ellipse and even-numbered ones are pulled in to (100 − Size)%. Size 50 puts
                ' vertices 0, 2 and 4 halfway in.
                RW = Math.Abs(Item.EndPt.X - Item.StartPt.X) / 2
                RH = Math.Abs(Item.EndPt.Y - Item.StartPt.Y) / 2
                Dim C As Point = New Point((Item.StartPt.X + Item.EndPt.X) / 2, (Item.StartPt.Y + Item.EndPt.Y) / 2)
                Dim NumPoints As Integer = 6
                Dim NumA As Single
                For X As Integer = 0 To NumPoints - 1
                    NumA = (X * (360 / NumPoints) + Item.Angle - 90) * Math.PI / 180
                    If X Mod 2 Then Intrim = RW Else Intrim = RW * (100 - Item.Size) / 100
                    If X Mod 2 Then IntrimH = RH Else IntrimH = RH * (100 - Item.Size) / 100
                    ShapeLine(X) = New Point(Intrim * Math.Cos(NumA), IntrimH * Math.Sin(NumA))
                    ShapeLine(X).Offset(C.X, C.Y)
                Next
                If doc.PrintingActive Then
                    canvas.DrawPolygon(shapepen, ShapeLine)
                Else
                    doc.screen.GDI_FramePolygon(canvas, shapepen, ShapeLine, RasterOp)
                End If

            Case ShapeType.SHAPE_PENTAGON
                Dim ShapeLine(4) As Point
                ' Same construction with five vertices; with an odd count, vertices 0, 2 and 4 are
                ' the inset ones.
                RW = Math.Abs(Item.EndPt.X - Item.StartPt.X) / 2
                RH = Math.Abs(Item.EndPt.Y - Item.StartPt.Y) / 2
                Dim C As Point = New Point((Item.StartPt.X + Item.EndPt.X) / 2, (Item.StartPt.Y + Item.EndPt.Y) / 2)
                Dim NumPoints As Integer = 5
                Dim NumA As Single
                For X As Integer = 0 To NumPoints - 1
                    NumA = (X * (360 / NumPoints) + Item.Angle - 90) * Math.PI / 180
                    If X Mod 2 Then Intrim = RW Else Intrim = RW * (100 - Item.Size) / 100
                    If X Mod 2 Then IntrimH = RH Else IntrimH = RH * (100 - Item.Size) / 100
                    ShapeLine(X) = New Point(Intrim * Math.Cos(NumA), IntrimH * Math.Sin(NumA))
                    ShapeLine(X).Offset(C.X, C.Y)
                Next
                If doc.PrintingActive Then
                    canvas.DrawPolygon(shapepen, ShapeLine)
                Else
                    doc.screen.GDI_FramePolygon(canvas, shapepen, ShapeLine, RasterOp)
                End If

            Case ShapeType.SHAPE_TRIANGLE
                Dim ShapeLine(2) As Point
                ' Three vertices: 0 and 2 are inset by Size percent and 1 stays on the ellipse.
                RW = Math.Abs(Item.EndPt.X - Item.StartPt.X) / 2
                RH = Math.Abs(Item.EndPt.Y - Item.StartPt.Y) / 2
                Dim C As Point = New Point((Item.StartPt.X + Item.EndPt.X) / 2, (Item.StartPt.Y + Item.EndPt.Y) / 2)
                Dim NumPoints As Integer = 3
                Dim NumA As Single
                For X As Integer = 0 To NumPoints - 1
                    NumA = (X * (360 / NumPoints) + Item.Angle - 90) * Math.PI / 180
                    If X Mod 2 Then Intrim = RW Else Intrim = RW * (100 - Item.Size) / 100
                    If X Mod 2 Then IntrimH = RH Else IntrimH = RH * (100 - Item.Size) / 100
                    ShapeLine(X) = New Point(Intrim * Math.Cos(NumA), IntrimH * Math.Sin(NumA))
                    ShapeLine(X).Offset(C.X, C.Y)
                Next
                If doc.PrintingActive Then
                    canvas.DrawPolygon(shapepen, ShapeLine)
                Else
                    doc.screen.GDI_FramePolygon(canvas, shapepen, ShapeLine, RasterOp)
                End If

            Case ShapeType.SHAPE_STAR
                ' TextType × 2 vertices (6 when TextType is 0), alternating inner and outer,
                ' starting at Angle without the −90° shift. TextType 5 gives 10 vertices: five
                ' points on the ellipse and five at (100 − Size)% of the radii.
                Dim NumPoints As Integer = Item.TextType * 2
                If NumPoints = 0 Then NumPoints = 6
                Dim ShapeLine(NumPoints - 1) As Point
                RW = Math.Abs(Item.EndPt.X - Item.StartPt.X) / 2
                RH = Math.Abs(Item.EndPt.Y - Item.StartPt.Y) / 2
                Dim C As Point = New Point((Item.StartPt.X + Item.EndPt.X) / 2, (Item.StartPt.Y + Item.EndPt.Y) / 2)
                Dim NumA As Single

                For X As Integer = 0 To NumPoints - 1
                    NumA = (X * (360 / NumPoints) + Item.Angle) * Math.PI / 180
                    If X Mod 2 Then Intrim = RW Else Intrim = RW * (100 - Item.Size) / 100
                    If X Mod 2 Then IntrimH = RH Else IntrimH = RH * (100 - Item.Size) / 100
                    ShapeLine(X) = New Point(Intrim * Math.Cos(NumA), IntrimH * Math.Sin(NumA))
                    ShapeLine(X).Offset(C.X, C.Y)
                Next
                If doc.PrintingActive Then
                    canvas.DrawPolygon(shapepen, ShapeLine)
                Else
                    doc.screen.GDI_FramePolygon(canvas, shapepen, ShapeLine, RasterOp)
                End If

            Case ShapeType.SHAPE_ROTSQUARE
                Dim rotlength As Integer
                Dim rotwidth As Integer
                Dim ShapeLine(3) As Point
                ' Square built on the edge from StartPt to EndPt: the other two corners add
                ' (rotwidth, −rotlength), the edge vector turned a quarter turn. Start (0, 0) and
                ' End (10, 0) give corners (10, −10) and (0, −10).
                rotlength = Item.EndPt.X - Item.StartPt.X
                rotwidth = Item.EndPt.Y - Item.StartPt.Y
                ShapeLine(0) = Item.StartPt
                ShapeLine(1) = Item.EndPt
                ShapeLine(2).X = Item.EndPt.X + (rotwidth)
                ShapeLine(2).Y = Item.EndPt.Y - (rotlength)
                ShapeLine(3).X = Item.StartPt.X + (rotwidth)
                ShapeLine(3).Y = Item.StartPt.Y - (rotlength)
                If doc.PrintingActive Then
                    canvas.DrawPolygon(shapepen, ShapeLine)
                Else
                    doc.screen.GDI_FramePolygon(canvas, shapepen, ShapeLine, RasterOp)
                End If

            Case Else
                Dim R As New Rectangle(Item.StartPt.X, Item.StartPt.Y, RW, RH)
                doc.screen.GDI_DrawRectangle(canvas, shapepen, R, LacePanel.RasterOps.R2_COPYPEN)
        End Select


    End Sub


    '----------------------------------------------------------------------------
    Public Sub DrawSuperCurve(doc As frmDocument, ByRef canvas As Graphics, CurvePen As Pen, Item As clsLaceItem, RasterOp As LacePanel.RasterOps)
        '----------------------------------------------------------------------------
        Dim parent As frmMain = TryCast(doc.ParentForm, frmMain)
        Dim nSteps As Integer
        Dim p As Integer
        ' The step count comes from CurveSteps in the preferences, or 200 without a frmMain
        ' parent.
        If parent Is Nothing Then
            nSteps = 200
        Else
            nSteps = parent.gPrefs.CurveSteps
        End If

        If Item.Elements Is Nothing Then Exit Sub
        If Item.Elements.Count = 0 Then Exit Sub

        ' The control points are copied into the document's shared spline input and evaluated by
        ' BSpline. CalculateCurve100Points overwrites the same buffers, so results must be read
        ' before the other method runs.
        For p = 0 To Item.Elements.Count - 1
            doc.AddCurve(p) = Item.Elements(p).Point
        Next
        doc.BSpline(Item.Elements.Count, 3, nSteps)

        ' Each of the nSteps output points is read from doc.DrawCurve and converted to screen
        ' coordinates in the local array, leaving Elements untouched.
        Dim Curve(nSteps - 1) As PointF
        For p = 0 To nSteps - 1
            Curve(p) = doc.DrawCurve(p)
            doc.screen.ToScreenF(doc, Curve(p), False)
        Next

        ' Printing joins consecutive points with nSteps − 1 line segments, while the screen path
        ' hands the whole array to GDI_DrawCurves.
        If doc.PrintingActive Then
            For p = 0 To nSteps - 2
                canvas.DrawLine(CurvePen, Curve(p), Curve(p + 1))
            Next

        Else
            doc.screen.GDI_DrawCurves(canvas, Curve, CurvePen, RasterOp)
        End If
    End Sub


    '----------------------------------------------------------------------------
    Public Function Write(ByRef writer As BinaryWriter, Optional newID As Boolean = False) As Boolean
        '----------------------------------------------------------------------------

        Try
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    '----------------------------------------------------------------------------
    Public Function Read(ByRef reader As BinaryReader, ByVal LaceVer As Integer) As Boolean
        '----------------------------------------------------------------------------
        Dim sValue As Integer
        Dim r, g, b As Integer

        Try
            ' Fixed part of the binary layout: a type byte, then four points as unsigned 16-bit
            ' values in BinaryReader's little-endian order, so coordinates run from 0 to 65535.
            Type = reader.ReadByte
            StartPt.X = reader.ReadUInt16
            StartPt.Y = reader.ReadUInt16
            EndPt.X = reader.ReadUInt16
            EndPt.Y = reader.ReadUInt16
            CtrlPt1.X = reader.ReadUInt16
            CtrlPt1.Y = reader.ReadUInt16
            CtrlPt2.X = reader.ReadUInt16
            CtrlPt2.Y = reader.ReadUInt16
            r = reader.ReadByte
            g = reader.ReadByte
            b = reader.ReadByte
            ' Built from red, green and blue only, so a loaded colour is always opaque.
            Colour = System.Drawing.Color.FromArgb(r, g, b)
            sValue = reader.ReadByte

            ' Files with LaceVer 7 carry variable-length text, an angle, super-curve points and a
            ' shape byte. Every other version uses the fixed 30-byte text block below.
            If LaceVer = 7 Then
                Dim nTextLength As Integer

                ' The text length is stored high byte first, unlike the points: bytes 1 and 4 give
                ' 260.
                nTextLength = reader.ReadByte
                nTextLength = nTextLength << 8
                nTextLength += reader.ReadByte

                ' TextAlign is present in the stream only when there is text; empty text leaves it
                ' at 0.
                If nTextLength > 0 Then
                    Dim Bytes As Byte() = reader.ReadBytes(nTextLength)
                    ' The bytes are decoded as UTF-7 and cut at the first null character.
                    Me.Text = System.Text.Encoding.UTF7.GetString(Bytes)
                    Me.Text = StripNulls(Me.Text)
                    Me.TextAlign = reader.ReadByte
                Else
                    Me.Text = ""
                    Me.TextAlign = 0
                End If
                Me.TextType = reader.ReadByte

                Me.Size = reader.ReadByte
                ' Text items that read a Size below 1 get 10.
                If Me.Type = LaceItemType.LACEITEM_TEXT And Me.Size < 1 Then Me.Size = 10

                ' Arrow items from this format always get the RXP arrowhead.
                If Me.Type = LaceItemType.LACEITEM_ARROW Then
                    Me.ArrowType = modEnums.ArrowType.RXP_ARROW
                End If

                ' Another high-byte-first 16-bit value: bytes 1 and 14 give an angle of 270.
                Me.Angle = reader.ReadByte
                Me.Angle = Me.Angle << 8
                Me.Angle += reader.ReadByte

                Dim ElementCount As Integer
                ElementCount = reader.ReadByte
                ElementCount = ElementCount << 8
                ElementCount += reader.ReadByte
                ' Element points are read only for super-curves, each as two unsigned 32-bit
                ' values; for every other type only the count is read.
                If Me.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                    If ElementCount > 0 Then
                        For b1 As Integer = 0 To ElementCount - 1
                            Dim pt As New Point
                            pt.X = reader.ReadUInt32
                            pt.Y = reader.ReadUInt32
                            Me.Elements.Add(New ilsPoint(pt))
                        Next
                    End If
                End If

                Me.Shape = CType(reader.ReadByte, ShapeType)
            Else


                ' old file format 

                ' for shape items (old files), set to undefined shape to CIRCLE
                If Me.Type = LaceItemType.LACEITEM_SHAPE Then Me.Shape = ShapeType.SHAPE_CIRCLE

                Dim buff() As Byte
                ' Old layout: a fixed 30-byte text field in which every byte from the first zero
                ' onward is zeroed before decoding.
                buff = reader.ReadBytes(30)
                Dim blen As Boolean = False
                For i As Integer = 0 To 29

                    If buff(i) = 0 Then blen = True
                    If blen = True Then buff(i) = 0

                Next
                Me.Text = System.Text.Encoding.UTF7.GetString(buff)

                ' Non-text items discard the decoded text and text settings, and text items get
                ' Size 10.
                If Me.Type <> LaceItemType.LACEITEM_TEXT Then
                    Me.Text = ""
                    Me.TextAlign = 0
                    Me.TextType = 0
                Else

                    Me.Size = 10

                End If
            End If

            ' Width is another high-byte-first 16-bit value, followed by a single layer byte.
            Me.Width = reader.ReadByte
            Me.Width = Me.Width << 8
            Me.Width += reader.ReadByte


            Me.Layer = reader.ReadByte
            ' Freehand items are read like any other but report False.
            If Me.Type <> LaceItemType.LACEITEM_FREEHAND Then Return True Else Return False

        Catch ex As Exception
            ' Any read error, including running off the end of the stream, returns False, and
            ' fields read before the error keep their new values.
            Return False

        End Try

    End Function

    '----------------------------------------------------------------------------
    Private Function StripNulls(OriginalStr As String) As String
        '----------------------------------------------------------------------------
        ' This removes everything from the first null character onwards
        If InStr(OriginalStr, vbNullChar) > 0 Then OriginalStr = Left(OriginalStr, InStr(OriginalStr, vbNullChar) - 1)
        ' InStr is 1-based: for "Lace" followed by a null and "xx" it finds the null at 5, and
        ' Left keeps the first 4 characters.
        StripNulls = OriginalStr
    End Function

    '----------------------------------------------------------------------------
    Public Function GetPositionOfClickPoint(doc As frmDocument, p As Point) As Integer
        '----------------------------------------------------------------------------
        Dim pct As Integer = -1
        Dim perp As Point
        Dim dist As Double
        Dim d2 As Double
        Dim TempP As Integer

        ' A straight gimp needs the click within 20 units of the segment. The result is the
        ' distance from StartPt to the closest point, as a percentage of the length: Start (0, 0),
        ' End (200, 0) and a click at (50, 5) give 25. Results below 3 or above 98 return −1.
        If Me.Type = LaceItemType.LACEITEM_GIMP Then
            dist = DistanceFromLine(p.X, p.Y, Me.StartPt.X, Me.StartPt.Y, Me.EndPt.X, Me.EndPt.Y, perp)
            If dist < 20.0 Then
                d2 = doc.screen.HowFar(Me.StartPt.X, Me.StartPt.Y, perp.X, perp.Y)
                dist = doc.screen.HowFar(Me.StartPt.X, Me.StartPt.Y, Me.EndPt.X, Me.EndPt.Y)
                If dist > 0 Then
                    pct = d2 / dist * 100
                    pct = Convert.ToInt32(Math.Round(pct, 0))
                    If pct < 3 Or pct > 98 Then Return -1
                End If
            End If
        End If

        If Me.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
            ' Curved gimps use doc.screen.PointOnBez, passing 300 as its last argument; a −1 from
            ' it leaves the result at −1.
            TempP = doc.screen.PointOnBez(doc, p, Me, 300)
            If TempP <> -1 Then
                pct = TempP
            End If

        End If

        If Me.Type = LaceItemType.LACEITEM_SUPERCURVE Then

            ' Super-curves scan samples 1 to 98 of Curve100Points, which must already be computed,
            ' and the last sample within 20 units wins. The click is compared in the same
            ' coordinates as those samples, the coordinates of Elements.
            For i As Integer = 1 To 98
                dist = doc.screen.HowFar(Me.Curve100Points(i), p)
                If dist < 20.0 Then
                    pct = i
                End If
            Next

        End If


        ' −1 means no position was found; types other than the three above always get −1.
        Return pct
    End Function

    '----------------------------------------------------------------------------
    Private Function DistanceFromLine(cx As Double, cy As Double, ax As Double, ay As Double, bx As Double, by As Double, ByRef ClosestPoint As Point) As Double
        '----------------------------------------------------------------------------

        Dim distAB2, t, dist, dist2, x, y, TR As Double


        ' t is C's projection onto AB as a fraction of AB (0 at A, 1 at B), and (x, y) is the foot
        ' point. TR × |AB| is the perpendicular distance: A (0, 0), B (10, 0) and C (5, 3) give t
        ' 0.5, foot (5, 0) and distance 3.
        distAB2 = (bx - ax) * (bx - ax) + (by - ay) * (by - ay)
        t = ((cx - ax) * (bx - ax) + (cy - ay) * (by - ay)) / distAB2
        x = ax + t * (bx - ax)
        y = ay + t * (by - ay)
        TR = ((ay - cy) * (bx - ax) - (ax - cx) * (by - ay)) / distAB2

        dist = Math.Abs(TR) * Math.Sqrt(distAB2)

        ' Outside the segment, the nearer endpoint becomes both the closest point and the
        ' distance: C (15, 4) gives t 1.5 and B at √41 ≈ 6.4.
        If t >= 0.0 And t <= 1.0 Then
            dist2 = dist
        Else
            Dim dist1 = (cx - ax) * (cx - ax) + (cy - ay) * (cy - ay)
            dist2 = (cx - bx) * (cx - bx) + (cy - by) * (cy - by)
            If dist1 < dist2 Then
                x = ax : y = ay
                dist2 = Math.Sqrt(dist1)
            Else
                x = bx : y = by
                dist2 = Math.Sqrt(dist2)
            End If
        End If

        ' The closest point is rounded to whole units when stored in the Point.
        ClosestPoint.X = x : ClosestPoint.Y = y
        Return dist2

    End Function

    '----------------------------------------------------------------------------
    Public Sub CalculateCurve100Points(doc As frmDocument)
        '----------------------------------------------------------------------------
        Dim i As Integer
        Dim length As Double
        Dim CP As Integer

        ' With no elements, the previous samples are left as they were.
        If Me.Elements.Count = 0 Then Exit Sub

        i = 0
        For Each ilsP In Me.Elements
            doc.AddCurve(i) = ilsP.Point
            i += 1
        Next

        ' Globals.NUMPOINTS is a shared setting that this method sets to 1000 before evaluating
        ' the spline.
        Globals.NUMPOINTS = 1000
        doc.BSpline(Me.Elements.Count, 3, Globals.NUMPOINTS)
        ' The curve length is split into 99 equal parts, so samples 0 and 99 fall at distance 0
        ' and at the full length; a 990-unit curve is sampled every 10 units.
        length = doc.CurveLength
        length /= 99

        For CP = 0 To 99
            Me.Curve100Points(CP) = doc.CurveLengthPoint(length * CP)
        Next

    End Sub


End Class
