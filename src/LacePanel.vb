Imports System.Drawing.Drawing2D

Public Class LacePanel
    Inherits Panel
    Public Enum RasterOps
        R2_BLACK = 1
        R2_NOTMERGEPEN = 2
        R2_MASKNOTPEN = 3
        R2_NOTCOPYPEN = 4
        R2_MASKPENNOT = 5
        R2_NOT = 6
        R2_XORPEN = 7
        R2_NOTMASKPEN = 8
        R2_MASKPEN = 9
        R2_NOTXORPEN = 10
        R2_NOP = 11
        R2_MERGENOTPEN = 12
        R2_COPYPEN = 13
        R2_MERGEPENNOT = 14
        R2_MERGEPEN = 15
        R2_WHITE = 16
    End Enum
    Public Enum PenStyles
        PS_SOLID = 0
        PS_DASH = 1
        PS_DOT = 2
        PS_DASHDOT = 3
        PS_DASHDOTDOT = 4
        PS_NULL = 5
        PS_INSIDEFRAME = 6
    End Enum
    Public OriginDragPoint As Point = New Point(-1, -1)
    Public LastMousePos As Point
    Public Function GetXF(doc As frmDocument) As Double
        Return 1
    End Function
    Public Function GetYF(doc As frmDocument) As Double
        Return 1
    End Function
    Public ReadOnly Property GetRulerPixelSpacing As Double
        Get
            Return 1
        End Get
    End Property
    Public Sub ToGlobal(ByRef p As Point)
    End Sub
    Public Sub ToScreen(doc As frmDocument, ByRef p As Point, flag As Boolean)
    End Sub
    Public Sub ToScreenF(doc As frmDocument, ByRef p As PointF, flag As Boolean)
    End Sub
    Public Function HowFar(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Double
        Return 0
    End Function
    Public Function HowFar(p1 As Point, p2 As Point) As Double
        Return 0
    End Function
    Public Function dist3(x1 As Double, x2 As Double, y1 As Double, y2 As Double, z1 As Double, z2 As Double) As Double
        Return 0
    End Function
    Public Function PointOnBez(doc As frmDocument, p As Point, item As clsLaceItem, steps As Integer) As Integer
        Return -1
    End Function
    Public Sub CheckCurve(doc As frmDocument, item As clsLaceItem, p As Point, flag As Boolean)
    End Sub
    Public Sub ItemSameCheck(item As clsLaceItem)
    End Sub
    Public Sub AddRoseGroundLine(g As Graphics, p1 As Point, p2 As Point, groupID As String)
    End Sub
    Public Function NullItem(item As clsLaceItem) As Boolean
        Return False
    End Function
    Public Sub AdjustLeafEnds(item As clsLaceItem, flag As Boolean)
    End Sub
    Public Sub DrawGrid(g As Graphics, rgn As Region)
    End Sub
    Public Sub DrawSpider(g As Graphics, commit As Boolean)
    End Sub
    Public Sub DrawSelectBox(g As Graphics)
    End Sub
    Public Sub SelectItems(r As TRect)
    End Sub
    Public Sub GDI_DrawLine(g As Graphics, pen As Pen, p1 As Point, p2 As Point, rop As RasterOps, style As PenStyles)
    End Sub
    Public Sub GDI_DrawBezier(g As Graphics, pen As Pen, item As clsLaceItem, rop As RasterOps)
    End Sub
    Public Sub GDI_DrawCurves(g As Graphics, pts As PointF(), pen As Pen, rop As RasterOps)
    End Sub
    Public Sub GDI_DrawRectangle(g As Graphics, pen As Pen, r As Rectangle, rop As RasterOps)
    End Sub
    Public Sub GDI_DrawEllipse(g As Graphics, pen As Pen, r As Rectangle, rop As RasterOps)
    End Sub
    Public Sub GDI_DrawAndFrameEllipse(g As Graphics, pen As Pen, fill As Color, r As Rectangle, rop As RasterOps)
    End Sub
    Public Sub GDI_FillEllipse(g As Graphics, r As Rectangle, col As Color, rop As RasterOps)
    End Sub
    Public Sub GDI_FillPolygon(g As Graphics, br As SolidBrush, pts As Point(), rop As RasterOps)
    End Sub
    Public Sub GDI_FillRectangle(g As Graphics, br As SolidBrush, x As Integer, y As Integer, w As Integer, h As Integer, rop As RasterOps)
    End Sub
    Public Sub GDI_FrameEllipse(g As Graphics, r As Rectangle, col As Color, width As Single, style As PenStyles, rop As RasterOps)
    End Sub
    Public Sub GDI_FramePolygon(g As Graphics, pen As Pen, pts As Point(), rop As RasterOps)
    End Sub
    Public Sub GDI_FrameRectangle(g As Graphics, r As Rectangle, col As Color, width As Single, style As PenStyles, rop As RasterOps)
    End Sub
    Public Sub GDI_Leaf(g As Graphics, col As Color, i1 As clsLaceItem, i2 As clsLaceItem, rop As RasterOps)
    End Sub
End Class
