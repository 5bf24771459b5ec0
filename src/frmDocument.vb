' Holds the per-document state of the lace drawing form: the DotNetBar commands it answers, the
' flags for drawing, dragging, printing and export, the undo, redo and motif item lists, and the
' items themselves. It also has two geometry helpers. BestRect builds a normalised rectangle
' around two rectangles, in either the document's TRect type or a System.Drawing Rectangle.
' GetSurroundRect walks Items and collects points from each selected item. For selected text items
' it measures the text through a Graphics made from the screen panel and scales that size by
' ScaleFactor, so the panel and a nonzero ScaleFactor must be in place before it is called.
Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Imports DevComponents.DotNetBar
Imports System.Xml.Serialization
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms


Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

    ' Document variables (AddCurve, DrawCurve, DocumentChanged and FileName are properties in
    ' frmDocument.Declarations.vb)

    Public WithEvents CommandUndo As DevComponents.DotNetBar.Command
    Public WithEvents CommandCut As DevComponents.DotNetBar.Command
    Public WithEvents CommandCopy As DevComponents.DotNetBar.Command
    Public WithEvents CommandPaste As DevComponents.DotNetBar.Command
    Public WithEvents CommandDelete As DevComponents.DotNetBar.Command
    Public WithEvents CommandSelectAll As DevComponents.DotNetBar.Command
    ''' <summary>
    ''' Unlike the commands around it, this one is declared without WithEvents, so no Handles clause
    ''' can bind to its events.
    ''' </summary>
    Public CommandStatus As DevComponents.DotNetBar.Command
    Public WithEvents CommandZoom As DevComponents.DotNetBar.Command
    Public WithEvents LastSaveTimer As System.Windows.Forms.Timer

    Public WithEvents hRuler As ucRuler 'user control for the top ruler
    Public WithEvents vRuler As ucRuler 'user control for the left ruler
    ''' <summary>
    ''' GetSurroundRect creates its measuring Graphics from this panel, so the panel must exist
    ''' before that function meets a selected text item.
    ''' </summary>
    Public WithEvents screen As LacePanel
    Public WithEvents lblHPos As Label

    Public WithEvents CommandShowGrid As DevComponents.DotNetBar.Command
    Public WithEvents CommandTinyDots As DevComponents.DotNetBar.Command
    Public WithEvents CommandStandardDots As DevComponents.DotNetBar.Command
    Public WithEvents CommandDeselectAll As DevComponents.DotNetBar.Command
    Public WithEvents CommandDuplicate As DevComponents.DotNetBar.Command
    Public WithEvents CommandChangeColour As DevComponents.DotNetBar.Command
    Public WithEvents CommandEdit As DevComponents.DotNetBar.Command
    Public WithEvents CommandChangeSize As DevComponents.DotNetBar.Command
    Public WithEvents CommandRedo As DevComponents.DotNetBar.Command
    Public WithEvents CommandToDots As DevComponents.DotNetBar.Command
    Public WithEvents CommandToDotDash As DevComponents.DotNetBar.Command
    Public WithEvents CommandToTrail As DevComponents.DotNetBar.Command
    Public WithEvents CommandToFootside As DevComponents.DotNetBar.Command
    Public WithEvents CommandColoursAndWidths As DevComponents.DotNetBar.Command
    Public WithEvents CommandDeleteAllTwists As DevComponents.DotNetBar.Command
    Public WithEvents Command1Twist As DevComponents.DotNetBar.Command
    Public WithEvents Command2Twists As DevComponents.DotNetBar.Command
    Public WithEvents Command3Twists As DevComponents.DotNetBar.Command
    Public WithEvents Command4Twists As DevComponents.DotNetBar.Command
    Public WithEvents CommandDelTwists As DevComponents.DotNetBar.Command
    Public WithEvents CommandSelectAllLayer As DevComponents.DotNetBar.Command
    Public WithEvents CommandSelectAllType As DevComponents.DotNetBar.Command
    Public WithEvents CommandShowRulers As DevComponents.DotNetBar.Command
    Public WithEvents CommandRulerCMorInch As DevComponents.DotNetBar.Command
    Public WithEvents CommandArrowType As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolPicture As DevComponents.DotNetBar.Command
    Public WithEvents OpenBitmapDialog As System.Windows.Forms.OpenFileDialog
    Public WithEvents CommandFlip As DevComponents.DotNetBar.Command
    Public WithEvents CommandRotate As DevComponents.DotNetBar.Command
    Public WithEvents CommandGroup As DevComponents.DotNetBar.Command
    Public WithEvents CommandUngroup As DevComponents.DotNetBar.Command
    Public WithEvents CommandRotateRoundPoint As DevComponents.DotNetBar.Command
    Public WithEvents CommandSavePreferences As DevComponents.DotNetBar.Command
    Public WithEvents CommandClose As DevComponents.DotNetBar.Command
    Public WithEvents CommandResetToDefault As DevComponents.DotNetBar.Command

    Public WithEvents CommandSetAngle As DevComponents.DotNetBar.Command
    Public WithEvents CommandToFront As DevComponents.DotNetBar.Command
    Public WithEvents CommandToBack As DevComponents.DotNetBar.Command
    Public WithEvents CommandForward1Layer As DevComponents.DotNetBar.Command
    Public WithEvents CommandBack1Layer As DevComponents.DotNetBar.Command
    Public WithEvents CommandToCurrentLayer As DevComponents.DotNetBar.Command
    Public WithEvents CommandSelectDuplicates As DevComponents.DotNetBar.Command
    Public WithEvents CommandBackgroundOn As DevComponents.DotNetBar.Command
    Public WithEvents CommandBackgroundAngle As DevComponents.DotNetBar.Command
    Public WithEvents CommandLoadBackground As DevComponents.DotNetBar.Command
    Public WithEvents CommandClearBackground As DevComponents.DotNetBar.Command
    Public WithEvents CommandStarPoints As DevComponents.DotNetBar.Command
    Public WithEvents CommandStarDepth As DevComponents.DotNetBar.Command
    Public WithEvents CommandCurveNodesVisible As DevComponents.DotNetBar.Command
    Public WithEvents CommandLoadMotif As DevComponents.DotNetBar.Command
    Public WithEvents CommandDupX As DevComponents.DotNetBar.Command
    Public WithEvents CommandDupY As DevComponents.DotNetBar.Command
    Public WithEvents CommandSaveMotif As DevComponents.DotNetBar.Command
    Public WithEvents saveMotifDialog As System.Windows.Forms.SaveFileDialog

    Public StartTime As DateTime
    ''' <summary>
    ''' GetSurroundRect divides a text item's measured size by this value, so it must be nonzero
    ''' whenever a text item is selected; a zero would give an infinite quotient that CInt cannot
    ''' convert.
    ''' </summary>
    Public ScaleFactor As Double 'used by hRuler and vRuler - all dimensions in LACE units are divided by this value where 1 unit = 1cm
    Public FillActive As Boolean
    Public ExportActive As Boolean
    Public PrintingActive As Boolean
    Public Printbox As Rectangle
    Public Reviewing As Boolean
    Public DrawingSelectBox As Boolean
    Public DraggingBG As Boolean
    Public DrawingTwists As Integer
    Public FillID As Integer
    Public GUID As Long
    Public GroupGUID As Guid
    Public ForceBlack As Boolean
    Public SnapIsGlobal As Boolean
    Public ControlPressed As Boolean
    Public SelectBox As TRect
    Public DragStart As Point
    Public DragEnd As Point
    Public DragCtrl1 As Point
    Public DragCtrl2 As Point
    Public DragSize As Integer
    Public CPer As Integer
    Public LoadPreview As Boolean
    Public MovingActive As Boolean
    Public DrawingActive As Boolean
    Public DraggingActive As Boolean
    Public ShiftPressed As Boolean 'Shift button pressed
    Public DraggingOrigin As Boolean
    Public DraggingGuideline As Boolean
    Public Motifing As Boolean
    Public Pasting As Boolean
    Public CurrentTool As ToolType
    Public AddingCurve As Boolean
    Public AddCurveIndex As Integer
    Public UndoItems As List(Of clsLaceItem)
    Public RedoItems As List(Of clsLaceItem)
    Public MotifItems As List(Of clsLaceItem)
    Public copybackground As clsBackground
    Public BGClickHandle As Integer
    Public BGDragPoint As Point
    Public gPageOffX As Single
    Public gPageOffY As Single
    Public CurveClick As Point
    Public turning As Boolean
    Public PastePoint As Point
    Public CurrentMotifPath As String
    Public LassooList As List(Of Point) 'List of points used in lassoo selection
    Public MPressed As Boolean
    Public SelPoint As Integer
    Public SelectedPoint As Integer
    Public EditItem As clsLaceItem
    Public LassooCurveHeader As LaceCurveHeader
    Public CurrentShape As ShapeType
    Public MotifPoint As Point
    Public MotifOffset As Point
    Public UndoPossible As Boolean 'flags to indicate undo status
    Public RedoPossible As Boolean 'flags to indicate undo status
    Public GlobalPrintXOff As Integer
    Public GlobalPrintYOff As Integer


    'PDF export parameters
    Public PDFTopMargin As Single
    Public PDFLeftMargin As Single
    Public PDFBottomMargin As Single
    Public PDFRightMargin As Single
    Public PDFScaleFactor As Single

    ' Motif variables
    '-----------------------------
    Public MotifFolder As String
    Public MotifSection As String
    Public MyMotifs As MotifCollection
    Public PrintThread As String

    Public zooming As Boolean
    Public Grid As clsGridParams
    Public RulerPrefs As clsRulerPrefs
    Public RulerOrigin As Point
    Public Draw As DrawParams
    Public PrintItems As PrintItemsStruct

    Public Colours As DrawColours
    Public Layers As LaceLayers
    Public Guidelines As List(Of Guideline)
    Public background As clsBackground

    ''' <summary>
    ''' GetSurroundRect reads only Selected, Type, StartPt, EndPt and Elements from these items, and
    ''' their order in the list does not change its result.
    ''' </summary>
    Public Items As List(Of clsLaceItem)
    Public WithEvents openMotifBackupDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents CommandExportJPG As DevComponents.DotNetBar.Command
    Public WithEvents CommandExportPNG As DevComponents.DotNetBar.Command
    Public WithEvents TimerAutobackup As System.Windows.Forms.Timer
    Public WithEvents CommandShowGridOnTop As Command
    Public IsLogGrid As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Sets dest to the normalised rectangle round a and b (like UnionRect), so BestRect(r, r, r)
    ''' normalises r.
    ''' </summary>
    Public Sub BestRect(ByRef dest As TRect, a As TRect, b As TRect)
        ' Each corner is the min or max over all four edges of both inputs, so reversed edges are
        ' fixed too: a = (10,20)-(0,5) and b = (3,30)-(4,1) give left 0, top 1, right 10, bottom
        ' 30.
        dest = New TRect(Math.Min(Math.Min(a.left, a.right), Math.Min(b.left, b.right)),
                         Math.Min(Math.Min(a.top, a.bottom), Math.Min(b.top, b.bottom)),
                         Math.Max(Math.Max(a.left, a.right), Math.Max(b.left, b.right)),
                         Math.Max(Math.Max(a.top, a.bottom), Math.Max(b.top, b.bottom)))
    End Sub

    Public Sub BestRect(ByRef dest As Rectangle, a As Rectangle, b As Rectangle)
        ' A Rectangle with negative width or height has Right left of Left or Bottom above Top;
        ' for example (10,10,-4,6) has Left 10 and Right 6. Taking the min and max of both edges
        ' lets FromLTRB always receive left <= right and top <= bottom.
        dest = Rectangle.FromLTRB(Math.Min(Math.Min(a.Left, a.Right), Math.Min(b.Left, b.Right)),
                                  Math.Min(Math.Min(a.Top, a.Bottom), Math.Min(b.Top, b.Bottom)),
                                  Math.Max(Math.Max(a.Left, a.Right), Math.Max(b.Left, b.Right)),
                                  Math.Max(Math.Max(a.Top, a.Bottom), Math.Max(b.Top, b.Bottom)))
    End Sub

    ''' <summary>
    ''' The rectangle (document units) round all selected items: their start points, the end points
    ''' of lines, curved gimps, leaves and the later types, the nodes of smooth curves and the
    ''' extent of text. With nothing selected it is an empty rectangle at (0, 0).
    ''' </summary>
    Public Function GetSurroundRect() As TRect
        ' Starting from Nothing lets the first collected point seed the box. Seeding with a zero
        ' rectangle would stretch every result to take in the origin.
        Dim r As TRect = Nothing
        ' The Graphics is created only when the first selected text item is found, and that one
        ' instance is reused for any later text items.
        Dim g As Graphics = Nothing
        For Each i As clsLaceItem In Items
            If Not i.Selected Then Continue For
            Dim pts As New List(Of Point)
            ' A smooth curve adds only its element points, not StartPt, so its box follows its
            ' nodes.
            If i.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                For Each e As ilsPoint In i.Elements
                    pts.Add(e.Point)
                Next
            Else
                pts.Add(i.StartPt)
                If i.Type = LaceItemType.LACEITEM_GIMP OrElse i.Type = LaceItemType.LACEITEM_CURVEDGIMP OrElse
                   i.Type = LaceItemType.LACEITEM_LEAF OrElse (i.Type > LaceItemType.LACEITEM_ROSEGROUND AndAlso i.Type <> LaceItemType.LACEITEM_TEXT) Then
                    pts.Add(i.EndPt)
                End If
                If i.Type = LaceItemType.LACEITEM_TEXT Then
                    ' The text's size is measured in pixels at the current zoom.
                    If g Is Nothing Then g = screen.CreateGraphics
                    Dim t As TRect = clsLaceItem.GetTextRect(Me, g, i, "")
                    ' The measured width and height are multiplied by 6 and divided by ScaleFactor
                    ' before being added to the start point. For example, text measuring 40 by 10
                    ' with ScaleFactor 3 adds (80, 20) to StartPt.
                    pts.Add(New Point(i.StartPt.X + CInt(t.Width * 6 / ScaleFactor), i.StartPt.Y + CInt(t.Height * 6 / ScaleFactor)))
                End If
            End If
            For Each p As Point In pts
                ' The first point makes a zero-size box at that point. Each later point only
                ' widens the box, so the edges stay ordered without a final normalising step.
                If r Is Nothing Then
                    r = New TRect(p, p)
                Else
                    r.left = Math.Min(r.left, p.X)
                    r.top = Math.Min(r.top, p.Y)
                    r.right = Math.Max(r.right, p.X)
                    r.bottom = Math.Max(r.bottom, p.Y)
                End If
            Next
        Next
        ' Disposed only when a text item caused it to be created.
        If g IsNot Nothing Then g.Dispose()
        ' With no selected items the function still returns an object rather than Nothing, so
        ' callers can read its edges without a null check.
        If r Is Nothing Then r = New TRect
        Return r
    End Function

End Class
