Imports System.IO
Imports System.Xml.Serialization

Public Module modStructures

    ''' <summary>
    ''' Widths and sizes given to new items (doc.Draw). The defaults are kept in widths.xml
    ''' (frmColoursAndWidths "Save as Default"), and the class is stored inside .lc8 designs.
    ''' </summary>
    Public Class DrawParams
        Public GimpWidth As Integer
        Public CurvedGimpWidth As Integer
        Public SmoothWidth As Integer
        Public LeafWidth As Integer
        Public ArrowWidth As Integer
        Public ArrowSize As Integer
        Public FanDepth As Integer
        Public TallySize As Integer
        Public RosegroundSize As Integer

        ''' <summary>
        ''' The built-in defaults, within the 1 to 10 range of frmColoursAndWidths. XmlSerializer
        ''' runs this first, so fields missing from a file keep these values.
        ''' </summary>
        Public Sub New()
            GimpWidth = 3
            CurvedGimpWidth = 3
            SmoothWidth = 2
            LeafWidth = 1
            ArrowWidth = 2
            ArrowSize = 2
            FanDepth = 2
            TallySize = 1
            RosegroundSize = 1
        End Sub

        ''' <summary>
        ''' Never Nothing: the saved defaults, or the built-in ones when widths.xml is absent or
        ''' empty. A read error shows a message and also gives the built-in ones.
        ''' </summary>
        Public Shared Function LoadDefault() As DrawParams
            Return If(LoadXml(Of DrawParams)("widths.xml", My.Resources.Error_loading_default_widths_file____), New DrawParams)
        End Function

        ''' <summary>
        ''' widths.xml is overwritten in full. Errors are shown in a message box and give False.
        ''' </summary>
        Public Function SaveDefault() As Boolean
            Return SaveXml(Me, GetType(DrawParams), "widths.xml", My.Resources.Error_saving_widths_file___)
        End Function
    End Class

    ''' <summary>
    ''' Colours given to new items (doc.Colours). The defaults are kept in colours.xml. Colours are
    ''' saved through the string properties below, as clsLaceItem saves its colour.
    ''' </summary>
    Public Class DrawColours
        <XmlIgnore()> Public Dot As Color
        <XmlIgnore()> Public Gimp As Color
        <XmlIgnore()> Public CurvedGimp As Color
        <XmlIgnore()> Public Tally As Color
        <XmlIgnore()> Public Rose As Color
        <XmlIgnore()> Public Leaf As Color
        <XmlIgnore()> Public Text As Color
        <XmlIgnore()> Public SmoothCurve As Color
        <XmlIgnore()> Public Arrow As Color

        Public Sub New()
            Dot = Color.Black
            Gimp = Color.Red
            CurvedGimp = Color.Red
            Tally = Color.Blue
            Rose = Color.Green
            Leaf = Color.Purple
            Text = Color.Black
            SmoothCurve = Color.Black
            Arrow = Color.DarkOrange
        End Sub

        <XmlElement("Dot")>
        Public Property DotHtml As String
            Get
                Return ColorTranslator.ToHtml(Dot)
            End Get
            Set(value As String)
                Dot = ColorTranslator.FromHtml(value)
            End Set
        End Property

        <XmlElement("Gimp")>
        Public Property GimpHtml As String
            Get
                Return ColorTranslator.ToHtml(Gimp)
            End Get
            Set(value As String)
                Gimp = ColorTranslator.FromHtml(value)
            End Set
        End Property

        <XmlElement("CurvedGimp")>
        Public Property CurvedGimpHtml As String
            Get
                Return ColorTranslator.ToHtml(CurvedGimp)
            End Get
            Set(value As String)
                CurvedGimp = ColorTranslator.FromHtml(value)
            End Set
        End Property

        <XmlElement("Tally")>
        Public Property TallyHtml As String
            Get
                Return ColorTranslator.ToHtml(Tally)
            End Get
            Set(value As String)
                Tally = ColorTranslator.FromHtml(value)
            End Set
        End Property

        <XmlElement("Rose")>
        Public Property RoseHtml As String
            Get
                Return ColorTranslator.ToHtml(Rose)
            End Get
            Set(value As String)
                Rose = ColorTranslator.FromHtml(value)
            End Set
        End Property

        <XmlElement("Leaf")>
        Public Property LeafHtml As String
            Get
                Return ColorTranslator.ToHtml(Leaf)
            End Get
            Set(value As String)
                Leaf = ColorTranslator.FromHtml(value)
            End Set
        End Property

        <XmlElement("Text")>
        Public Property TextHtml As String
            Get
                Return ColorTranslator.ToHtml(Text)
            End Get
            Set(value As String)
                Text = ColorTranslator.FromHtml(value)
            End Set
        End Property

        <XmlElement("SmoothCurve")>
        Public Property SmoothCurveHtml As String
            Get
                Return ColorTranslator.ToHtml(SmoothCurve)
            End Get
            Set(value As String)
                SmoothCurve = ColorTranslator.FromHtml(value)
            End Set
        End Property

        <XmlElement("Arrow")>
        Public Property ArrowHtml As String
            Get
                Return ColorTranslator.ToHtml(Arrow)
            End Get
            Set(value As String)
                Arrow = ColorTranslator.FromHtml(value)
            End Set
        End Property

        ''' <summary>
        ''' Never Nothing: the saved defaults, or the built-in ones when colours.xml is absent,
        ''' empty or unreadable.
        ''' </summary>
        Public Shared Function LoadDefault() As DrawColours
            Return If(LoadXml(Of DrawColours)("colours.xml"), New DrawColours)
        End Function

        Public Function SaveDefault() As Boolean
            Return SaveXml(Me, GetType(DrawColours), "colours.xml", My.Resources.Error_saving_colours_file___)
        End Function
    End Class

    ''' <summary>
    ''' The design's layers (doc.Layers): 20 user layers, index 0 to 19, plus slot 20, which legacy
    ''' files also carry. A new instance has every layer visible and unlocked, each with its own
    ''' colour, and empty names (the document fills them in). The defaults are kept in layers.xml.
    ''' </summary>
    Public Class LaceLayers
        Public Const Slots As Integer = 21
        Public LayerName(Slots - 1) As String
        Public Active(Slots - 1) As Boolean
        Public Locked(Slots - 1) As Boolean
        <XmlIgnore()> Public Colour(Slots - 1) As Color
        Public CurrentLayer As Byte
        Public UseLayerColours As Boolean

        Private Shared ReadOnly DefaultColours() As Color = {Color.Black, Color.Red, Color.Blue, Color.Green, Color.DarkOrange,
            Color.Purple, Color.Brown, Color.Teal, Color.Magenta, Color.Navy, Color.Olive, Color.Maroon, Color.DarkCyan,
            Color.DeepPink, Color.DarkGreen, Color.SlateBlue, Color.Chocolate, Color.DarkGoldenrod, Color.Crimson,
            Color.DimGray, Color.Gray}

        Public Sub New()
            For i As Integer = 0 To Slots - 1
                LayerName(i) = ""
                Active(i) = True
                Locked(i) = False
                Colour(i) = DefaultColours(i)
            Next
            CurrentLayer = 0
            UseLayerColours = False
        End Sub

        <XmlArray("Colour")>
        Public Property ColourHtml As String()
            Get
                Dim s(Colour.Length - 1) As String
                For i As Integer = 0 To Colour.Length - 1
                    s(i) = ColorTranslator.ToHtml(Colour(i))
                Next
                Return s
            End Get
            Set(value As String())
                If value Is Nothing Then Exit Property
                For i As Integer = 0 To Math.Min(value.Length, Slots) - 1
                    Colour(i) = ColorTranslator.FromHtml(value(i))
                Next
            End Set
        End Property

        Public ReadOnly Property CurrentLayerActive As Boolean
            Get
                Return Active(CurrentLayer)
            End Get
        End Property

        Public ReadOnly Property CurrentLayerLocked As Boolean
            Get
                Return Locked(CurrentLayer)
            End Get
        End Property

        ''' <summary>
        ''' A stored file may hold fewer than 21 entries per array (XmlSerializer makes the arrays
        ''' as long as the file's lists); this gives each array its 21 slots again, with defaults
        ''' in the missing ones.
        ''' </summary>
        Friend Sub FillSlots()
            Dim d As New LaceLayers
            LayerName = Refill(LayerName, d.LayerName)
            Active = Refill(Active, d.Active)
            Locked = Refill(Locked, d.Locked)
        End Sub

        Private Shared Function Refill(Of T)(a As T(), d As T()) As T()
            If a IsNot Nothing Then
                For i As Integer = 0 To Math.Min(a.Length, d.Length) - 1
                    d(i) = a(i)
                Next
            End If
            Return d
        End Function

        ''' <summary>
        ''' The saved layer defaults, or Nothing when no layers have been saved as default (the
        ''' document then builds 20 numbered layers). A read error shows a message and gives
        ''' Nothing too.
        ''' </summary>
        Public Shared Function LoadDefault() As LaceLayers
            Dim l = LoadXml(Of LaceLayers)("layers.xml", My.Resources.Error_loading_default_layers____)
            If l IsNot Nothing Then l.FillSlots()
            Return l
        End Function

        Public Function SaveDefault() As Boolean
            Return SaveXml(Me, GetType(LaceLayers), "layers.xml", My.Resources.Error_saving_layers___)
        End Function
    End Class

    ''' <summary>
    ''' Writes a settings object as XML to AppSettingsFolder, creating the folder when needed.
    ''' Errors are shown with the given message prefix and give False.
    ''' </summary>
    Public Function SaveXml(o As Object, t As Type, fileName As String, errorPrefix As String) As Boolean
        Try
            If Not Directory.Exists(AppSettingsFolder) Then
                Directory.CreateDirectory(AppSettingsFolder)
            End If
            Dim sw = New StreamWriter(AppSettingsFolder & fileName)
            Dim x = New XmlSerializer(t)
            x.Serialize(sw, o)
            sw.Close()
            Return True
        Catch ex As Exception
            MsgBox(errorPrefix & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads a settings object written by SaveXml, or Nothing when the file is absent or empty. A
    ''' read error shows a message with errorPrefix (none when it is "") and gives Nothing too.
    ''' </summary>
    Public Function LoadXml(Of T As Class)(fileName As String, Optional errorPrefix As String = "") As T
        Dim FName As String = AppSettingsFolder & fileName
        Try
            If File.Exists(FName) AndAlso New FileInfo(FName).Length > 0 Then
                Using sr As New StreamReader(FName)
                    Return CType(New XmlSerializer(GetType(T)).Deserialize(sr), T)
                End Using
            End If
        Catch ex As Exception
            If errorPrefix <> "" Then MsgBox(errorPrefix & ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' One row of the print grid list (frmSelectGrid). UserVal -1 marks the "User Defined" row.
    ''' </summary>
    Public Class printgrid
        Public Name As String
        Public GridSize As String
        Public Direction As String
        Public UserVal As Single
        Public UserInch As Boolean
        Public UserStraight As Boolean
    End Class

    ''' <summary>
    ''' A ruler guideline (doc.Guidelines), in document units. xypos.X = -1 marks a horizontal line
    ''' at xypos.Y; otherwise it is a vertical line at xypos.X.
    ''' </summary>
    Public Class Guideline
        Public xypos As Point
        <XmlIgnore()> Public selected As Boolean

        Public Sub New()
        End Sub

        ''' <summary>
        ''' p is the drop point; a negative X (dragged from the top ruler) gives a horizontal line.
        ''' </summary>
        Public Sub New(p As Point)
            xypos = p
            If xypos.X < 0 Then xypos.X = -1
        End Sub

        ''' <summary>
        ''' Reads one guideline of a version 7 file: Int32 X, then Int32 Y (X of 0 or less marks a
        ''' horizontal line). Gives False at the end of the stream.
        ''' </summary>
        Public Function Read(reader As BinaryReader) As Boolean
            If reader.BaseStream.Length - reader.BaseStream.Position < 8 Then Return False
            xypos.X = reader.ReadInt32
            xypos.Y = reader.ReadInt32
            If xypos.X <= 0 Then xypos.X = -1
            selected = False
            Return True
        End Function
    End Class

    ''' <summary>
    ''' The header of a legacy motif file (*.lcm): 16 bytes of ASCII ID, NUL padded (a Lace R XP
    ''' motif has an ID containing "LACERXP"), then the UInt16 format version (1). Read leaves the
    ''' reader at the first item record.
    ''' </summary>
    Public Class clsMotifHeader
        Public Version As Integer
        Public ID As String = ""

        Public Sub Read(doc As frmDocument, fs As FileStream, br As BinaryReader)
            Version = 0
            ID = ""
            If fs.Length - fs.Position < 18 Then Exit Sub
            ID = doc.ConvertToString(br.ReadBytes(16))
            Version = br.ReadUInt16
        End Sub
    End Class

    ''' <summary>
    ''' The header of a curve record in a version 6 file, also used for the lasso. NumElements -1
    ''' ends the list of curves.
    ''' </summary>
    Public Class LaceCurveHeader
        Public NumElements As Integer
        Public Colour As Color
        Public Width As Integer
        Public Layer As Integer
        Public Selected As Boolean
    End Class

    ''' <summary>
    ''' What is printed (doc.PrintItems): the layers, the 12 item kinds of frmPrintItems, and
    ''' colour or black. Everything is printed in colour by default.
    ''' </summary>
    Public Class PrintItemsStruct
        Public Layers(19) As Boolean
        Public DrawnItems(11) As Boolean
        Public PrintInColour As Boolean

        Public Sub New()
            For i As Integer = 0 To 19
                Layers(i) = True
            Next
            For i As Integer = 0 To 11
                DrawnItems(i) = True
            Next
            PrintInColour = True
        End Sub

        ''' <summary>
        ''' Gives the arrays their full length again after XmlSerializer has read shorter lists.
        ''' </summary>
        Friend Sub FillSlots()
            Dim d As New PrintItemsStruct
            If Layers IsNot Nothing Then Array.Copy(Layers, d.Layers, Math.Min(Layers.Length, d.Layers.Length))
            If DrawnItems IsNot Nothing Then Array.Copy(DrawnItems, d.DrawnItems, Math.Min(DrawnItems.Length, d.DrawnItems.Length))
            Layers = d.Layers
            DrawnItems = d.DrawnItems
        End Sub
    End Class

    ''' <summary>
    ''' The Windows LOGFONT record of version 6 and 7 files (32-bit fields). The fields are Long so
    ''' that both ReadUInt32 and ReadInt32 values fit.
    ''' </summary>
    Public Structure LOGFONT
        Public lfHeight As Long
        Public lfWidth As Long
        Public lfEscapement As Long
        Public lfOrientation As Long
        Public lfWeight As Long
        Public lfItalic As Byte
        Public lfUnderline As Byte
        Public lfStrikeOut As Byte
        Public lfCharSet As Byte
        Public lfOutPrecision As Byte
        Public lfClipPrecision As Byte
        Public lfQuality As Byte
        Public lfPitchAndFamily As Byte
        Public lfFaceName As Byte()
    End Structure

    ''' <summary>
    ''' The 16-bit font record of version 5 files.
    ''' </summary>
    Public Structure ILSLOGFONT
        Public lfHeight As Short
        Public lfWidth As Short
        Public lfEscapement As Short
        Public lfOrientation As Short
        Public lfWeight As Short
        Public lfItalic As Byte
        Public lfUnderline As Byte
        Public lfStrikeOut As Byte
        Public lfCharSet As Byte
        Public lfOutPrecision As Byte
        Public lfClipPrecision As Byte
        Public lfQuality As Byte
        Public lfPitchAndFamily As Byte
        Public lfFaceName As Byte()
    End Structure
End Module
