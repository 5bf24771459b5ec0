Imports System.IO

Public Module modStructures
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
        Public Shared Function LoadDefault() As DrawParams
            Return New DrawParams
        End Function
        Public Function SaveDefault() As Boolean
            Return True
        End Function
    End Class
    Public Class DrawColours
        Public Dot As Color
        Public Gimp As Color
        Public CurvedGimp As Color
        Public Tally As Color
        Public Rose As Color
        Public Leaf As Color
        Public Text As Color
        Public SmoothCurve As Color
        Public Arrow As Color
        Public Shared Function LoadDefault() As DrawColours
            Return New DrawColours
        End Function
        Public Function SaveDefault() As Boolean
            Return True
        End Function
    End Class
    Public Class LaceLayers
        Public LayerName(20) As String
        Public Active(20) As Boolean
        Public Locked(20) As Boolean
        Public Colour(20) As Color
        Public CurrentLayer As Byte
        Public UseLayerColours As Boolean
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
        Public Shared Function LoadDefault() As LaceLayers
            Return Nothing
        End Function
    End Class
    Public Class printgrid
        Public Name As String
        Public GridSize As String
        Public Direction As String
        Public UserVal As Single
        Public UserInch As Boolean
        Public UserStraight As Boolean
    End Class
    Public Class Guideline
        Public xypos As Point
        Public selected As Boolean
        Public Sub New()
        End Sub
        Public Sub New(p As Point)
        End Sub
        Public Function Read(reader As BinaryReader) As Boolean
            Return False
        End Function
    End Class
    Public Class clsMotifHeader
        Public Version As Integer
        Public ID As String
        Public Sub Read(doc As frmDocument, fs As FileStream, br As BinaryReader)
        End Sub
    End Class
    Public Class LaceCurveHeader
        Public NumElements As Integer
        Public Colour As Color
        Public Width As Integer
        Public Layer As Integer
        Public Selected As Boolean
    End Class
    Public Class PrintItemsStruct
        Public Layers(19) As Boolean
        Public DrawnItems(11) As Boolean
        Public PrintInColour As Boolean
    End Class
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
