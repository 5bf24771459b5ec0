' Turns gimp lines and curved gimps into zigzag trails of dots, builds curves, lasso outlines and
' trail-artist chains from the points gathered in AddCurve, and computes fill regions for shape
' items. It also puts the form into twist, paste, rotate and motif cursor modes, checks item
' coordinates against a fixed range, and draws or commits pasted items at PastePoint. New items
' take their ID from the shared GUID counter, which is incremented after each use. They are
' appended to Items and recorded with SaveUndo. Several methods pass True to SaveUndo for the
' first record of a run and False for the rest. Most of the work reads EditItem or the AddCurve
' points, so those must be set before these methods run.
Imports ABCpdf
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form


#Region "members"


#End Region

    ''' <summary>
    ''' Places dots on alternate sides of the edit item, each offset sz*6 pixels at right angles to
    ''' the line. sz comes from the view scale or, when KeepLine is True, from the options dialog
    ''' clamped to 1..20. A straight gimp gets evenly spaced dots beside both ends; a curved gimp
    ''' gets dots spaced by arc length; a supercurve is handed whole to CurveToFootLine. Without
    ''' KeepLine the source item is deleted after its dots are added.
    ''' </summary>
    Public Sub DoFoot(ByVal KeepLine As Boolean)
        Dim sz As Single, selz As Integer
        ' Default offset scale used when no dialog is shown; every dot offset is this value times
        ' 6.
        sz = screen.GetXF(Me)
        ' The copy is taken before UnselectAll, so geometry and type are read from a snapshot,
        ' while EditItem itself is still used for the removal further down.
        Dim OrigItem As New clsLaceItem(EditItem)

        Dim DistanceBetween As Double, NumDots As Double, StepX As Double, StepY As Double

        Dim dx As Integer, dy As Integer, DotAngle As Double, ThisDot As Integer
        Dim P1 As clsLaceItem, Plus As Boolean
        Dim StartPointX As Double, StartPointY As Double, EndPointX As Double, EndPointY As Double
        Dim EndB1 As Double, EndB2 As Double, M As Double

        Dim dX1 As Double, dY1 As Double, DotX2 As Double, DotY2 As Double
        Dim Dot1I As Double, Dot1J As Double

        Dim Tilt As Boolean
        Dim BezLen As Double
        Dim Steps As Integer
        Dim BezPt As Double
        Dim DotItem As clsLaceItem
        Dim fM As Double, sM As Double
        Dim x1 As Double, y1 As Double, x2 As Double, y2 As Double


        Dim FF As Boolean = True
        UnselectAll()
        If OrigItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
            CurveToFootLine(OrigItem, KeepLine)
            Exit Sub
        End If

        If OrigItem.Type = LaceItemType.LACEITEM_GIMP Then
            DistanceBetween = screen.HowFar(OrigItem.StartPt.X, OrigItem.StartPt.Y, OrigItem.EndPt.X, OrigItem.EndPt.Y)

            ' Interval count from length and the vertical scale: a 120-pixel line with GetYF of 2
            ' gives 120 / 12 = 10.
            NumDots = DistanceBetween / (screen.GetYF(Me) * 6)

            If KeepLine Then
                Using f As New frmTrailOptions()
                    f.selDistanceFromLine = screen.GetXF(Me)
                    f.selNumOfDots = NumDots
                    ' Cancel leaves the document as it was, since no item has been added yet.
                    If f.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                    sz = CSng(f.selDistanceFromLine)
                    If sz < 1 Then
                        sz = 1
                    End If
                    If sz > 20 Then sz = 20

                    ' The dialog count is treated as dots, so one is subtracted to get intervals
                    ' (the loop places intervals + 1 dots); the result is kept at 1 or more.
                    selz = f.selNumOfDots - 1

                    If selz < 1.0# Then selz = 1
                    NumDots = selz
                End Using
            End If

            ' Rounds to whole intervals, at least one, and splits the length evenly, so a
            ' 100-pixel line with 4 intervals gets 25-pixel steps.
            NumDots = Math.Max(1.0#, Math.Round(NumDots))
            DistanceBetween = DistanceBetween / NumDots
            ' The direction uses truncated coordinates; a zero dx is handled explicitly, pointing
            ' down the screen for positive dy and up otherwise, since screen Y grows downward.
            dx = Fix(OrigItem.EndPt.X) - Fix(OrigItem.StartPt.X)
            dy = Fix(OrigItem.EndPt.Y) - Fix(OrigItem.StartPt.Y)
            If dx <> 0 Then
                DotAngle = Math.Atan2(dy, dx)
            Else
                If dy > 0 Then
                    DotAngle = Math.PI / 2
                Else
                    DotAngle = -Math.PI / 2
                End If
            End If
            StepX = DistanceBetween * Math.Cos(DotAngle)
            StepY = DistanceBetween * Math.Sin(DotAngle)
            Plus = True
            StartPointX = OrigItem.StartPt.X
            StartPointY = OrigItem.StartPt.Y
            EndPointX = OrigItem.StartPt.X + StepX
            EndPointY = OrigItem.StartPt.Y + StepY
            ' (EndB1, EndB2) is the offset at right angles to the step: a horizontal step gets a
            ' purely vertical offset, a vertical step a purely horizontal one. For a zero-length
            ' line both tests hold and the second wins, so the offset is horizontal.
            If EndPointY = StartPointY Then


                EndB2 = sz * 6
                EndB1 = 0
            End If
            If EndPointX = StartPointX Then
                EndB1 = sz * 6
                EndB2 = 0
            End If
            If Not (EndPointY = StartPointY) And Not (EndPointX = StartPointX) Then

                ' M is the slope of the perpendicular, -StepX/StepY, and the cosine and sine of
                ' its arctangent give a unit vector along it. Example with step (3, 4) and sz 1: M
                ' = -0.75, cos 0.8, sin -0.6, giving (4.8, -3.6), negated because M < 0 to (-4.8,
                ' 3.6), which has length 6 and is at right angles to (3, 4). In this branch EndB2
                ' ends up non-negative.
                M = (StartPointX - EndPointX) / (EndPointY - StartPointY)
                M = Math.Atan(M)
                M = Math.Cos(M)
                EndB1 = sz * M * 6

                M = (StartPointX - EndPointX) / (EndPointY - StartPointY)
                M = Math.Atan(M)
                M = Math.Sin(M)
                EndB2 = sz * M * 6

                M = (StartPointX - EndPointX) / (EndPointY - StartPointY)
                If M < 0 Then
                    EndB1 *= -1
                    EndB2 *= -1
                End If
            End If


            Tilt = False

            ' The bound is inclusive, so NumDots intervals give NumDots + 1 dots, the first beside
            ' the start point and the last beside the end point.
            For ThisDot = 0 To NumDots
                StartPointX = OrigItem.StartPt.X + (ThisDot * StepX)
                StartPointY = OrigItem.StartPt.Y + (ThisDot * StepY)

                ' Tilt starts False, so the first dot goes on the minus side and the sides then
                ' alternate, which makes the zigzag.
                If Tilt Then
                    Tilt = False
                    DotX2 = StartPointX + EndB1
                    DotY2 = StartPointY + EndB2
                Else
                    Tilt = True
                    DotX2 = StartPointX - EndB1
                    DotY2 = StartPointY - EndB2
                End If
                P1 = New clsLaceItem(GUID)
                GUID += 1
                P1.Type = LaceItemType.LACEITEM_DOT
                P1.Colour = Colours.Dot
                P1.Layer = OrigItem.Layer
                P1.Selected = False
                P1.Width = 1
                ' Coordinates are truncated toward zero, and the end point is set to a copy of the
                ' start point.
                P1.StartPt.X = CInt(Fix(DotX2))
                P1.StartPt.Y = CInt(Fix(DotY2))
                P1.EndPt = New Point(P1.StartPt)
                Items.Add(P1)
                ' Only the first SaveUndo of this operation gets True; FF is cleared straight
                ' after.
                SaveUndo(P1, UndoType.UNDO_ADD, FF)
                FF = False
            Next

            ' The original gimp is removed through EditItem rather than the OrigItem copy; its
            ' undo record follows the dots' records with FF already False.
            If Not KeepLine Then
                SaveUndo(EditItem, UndoType.UNDO_DELETE, FF)
                FF = False
                Items.Remove(EditItem)
            End If

        End If
        FF = True


        If OrigItem.Type = LaceItemType.LACEITEM_CURVEDGIMP Then

            BezLen = BezLength(OrigItem)
            ' Assigning the Double quotient to the Integer Steps rounds it to the nearest whole
            ' number, with halves going to the even number.
            Steps = BezLen / (screen.GetYF(Me) * 6)
            If KeepLine Then
                Using f As New frmTrailOptions()
                    f.selDistanceFromLine = screen.GetXF(Me)
                    f.selNumOfDots = Steps
                    If f.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                    sz = f.selDistanceFromLine
                    If sz < 1 Then
                        sz = 1
                    End If
                    If sz > 20 Then sz = 20

                    ' Unlike the straight branch, the dialog count is used without subtracting
                    ' one, and the loop below places exactly Steps dots.
                    Steps = f.selNumOfDots
                End Using
            End If

            If Steps < 1 Then Steps = 1
            ' BezLen becomes the arc length per step; a curve 90 long with 6 steps gets 15 between
            ' dots.
            BezLen = BezLen / Steps

            Tilt = False
            ' Runs Steps times, so the curve's end point gets no dot of its own.
            For ThisDot = 0 To Steps - 1

                ' BezPoint is given the arc distance and its result goes to BezierX/BezierY for
                ' the position; the next step's position supplies the local direction of travel.
                BezPt = BezPoint(BezLen * ThisDot, OrigItem)
                x1 = BezierX(BezPt, OrigItem)
                y1 = BezierY(BezPt, OrigItem)
                BezPt = BezPoint(BezLen * (ThisDot + 1), OrigItem)

                x2 = BezierX(BezPt, OrigItem)
                y2 = BezierY(BezPt, OrigItem)
                fM = x1 - x2
                sM = y1 - y2
                ' The cases below give an offset of length sz*6 at right angles to travel, and the
                ' sign flips (fM > 0 here, sM < 0 afterwards) keep it on one fixed side of the
                ' direction of travel. With sz 1: moving right gives (0, 6), moving left (0, -6),
                ' moving down the screen (-6, 0), moving up (6, 0).
                If y2 = y1 Then
                    dY1 = sz * 6
                    dX1 = 0
                    If fM > 0 Then dY1 = dY1 * -1
                End If
                If x2 = x1 Then
                    dX1 = sz * 6
                    dY1 = 0
                End If
                If Not (x2 = x1) And Not (y2 = y1) Then

                    ' Same perpendicular-slope construction as the straight branch, with StepY and
                    ' StepX reused as scratch values rather than steps.
                    StepY = (x1 - x2) / (y2 - y1)
                    StepY = Math.Atan(StepY)
                    StepY = Math.Cos(StepY)
                    dX1 = sz * StepY * 6
                    StepX = (x1 - x2) / (y2 - y1)
                    StepX = Math.Atan(StepX)
                    StepX = Math.Sin(StepX)
                    dY1 = sz * StepX * 6
                End If
                ' Travel with rising Y flips the offset so its side stays consistent with the
                ' horizontal and vertical cases.
                If sM < 0 Then
                    dY1 = dY1 * -1
                    dX1 = dX1 * -1
                End If
                ' Alternates sides starting on the minus side, as in the straight branch.
                If Tilt Then
                    Tilt = False
                    Dot1I = x1 + dX1
                    Dot1J = y1 + dY1
                Else
                    Tilt = True
                    Dot1I = x1 - dX1
                    Dot1J = y1 - dY1
                End If

                DotItem = New clsLaceItem(GUID)
                GUID += 1
                DotItem.Type = LaceItemType.LACEITEM_DOT
                DotItem.Colour = Colours.Dot
                DotItem.Layer = OrigItem.Layer

                DotItem.Width = 1
                DotItem.StartPt.X = CInt(Fix(Dot1I))
                DotItem.StartPt.Y = CInt(Fix(Dot1J))

                DotItem.EndPt = New Point(DotItem.StartPt)
                Items.Add(DotItem)
                SaveUndo(DotItem, UndoType.UNDO_ADD, FF)
                FF = False
            Next

            ' Without KeepLine the curve is deleted after its dots; FF is already False because at
            ' least one dot was recorded.
            If Not KeepLine Then
                SaveUndo(EditItem, UndoType.UNDO_DELETE, FF)
                Items.Remove(EditItem)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Positive DrawingTwists selects cursor resource 100 + count, so the counts 1 to 4 set by the
    ''' commands below map to 101 to 104; negative values use 105, and zero leaves the cursor
    ''' unchanged.
    ''' </summary>
    Public Sub SetTwistCursor()
        If DrawingTwists > 0 Then
            Me.Cursor = ColorCursor.LoadCursor(100 + DrawingTwists)
        End If
        If DrawingTwists < 0 Then
            Me.Cursor = ColorCursor.LoadCursor(105)
        End If
    End Sub
    ''' <summary>
    ''' The paste, rotate and motif cursors follow the same pattern, each set only while its mode
    ''' flag is on.
    ''' </summary>
    Public Sub SetPasteCursor()
        If Pasting Then
            Me.Cursor = ColorCursor.LoadCursor(106)
        End If
    End Sub
    Public Sub SetRotateCursor()
        If turning Then
            Me.Cursor = ColorCursor.LoadCursor(107)
        End If
    End Sub
    Public Sub SetMotifCursor()
        If Motifing Then
            Me.Cursor = ColorCursor.LoadCursor(108)
        End If
    End Sub

    ''' <summary>
    ''' Removes every twist from the edit item at once, redraws, then resets the cursor for the
    ''' current twist mode; does nothing when no item is being edited.
    ''' </summary>
    Private Sub CommandDeleteAllTwists_Executed(sender As Object, e As EventArgs) Handles CommandDeleteAllTwists.Executed
        If EditItem Is Nothing Then Exit Sub
        EditItem.Twists.Clear()
        screen.Refresh()
        CommandExecuted()
        SetTwistCursor()
    End Sub

    ''' <summary>
    ''' Enters removal mode, marked by a negative DrawingTwists. The curve points are recomputed
    ''' first, and the mouse pointer is confined to the form's client area, converted to screen
    ''' coordinates.
    ''' </summary>
    Private Sub CommandDelTwists_Executed(sender As Object, e As EventArgs) Handles CommandDelTwists.Executed
        If EditItem Is Nothing Then Exit Sub
        DrawingTwists = -1
        EditItem.CalculateCurve100Points(Me)
        System.Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
        SetTwistCursor()

    End Sub

    ''' <summary>
    ''' The 1- to 4-twist commands differ only in the count stored in DrawingTwists, which also
    ''' selects the cursor.
    ''' </summary>
    Private Sub Command1Twist_Executed(sender As Object, e As EventArgs) Handles Command1Twist.Executed
        If EditItem Is Nothing Then Exit Sub
        DrawingTwists = 1

        EditItem.CalculateCurve100Points(Me)
        System.Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
        SetTwistCursor()

    End Sub

    Private Sub Command2Twists_Executed(sender As Object, e As EventArgs) Handles Command2Twists.Executed
        If EditItem Is Nothing Then Exit Sub
        DrawingTwists = 2

        EditItem.CalculateCurve100Points(Me)
        System.Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
        SetTwistCursor()

    End Sub

    Private Sub Command3Twists_Executed(sender As Object, e As EventArgs) Handles Command3Twists.Executed
        If EditItem Is Nothing Then Exit Sub
        DrawingTwists = 3

        EditItem.CalculateCurve100Points(Me)
        System.Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
        SetTwistCursor()

    End Sub

    Private Sub Command4Twists_Executed(sender As Object, e As EventArgs) Handles Command4Twists.Executed
        If EditItem Is Nothing Then Exit Sub
        DrawingTwists = 4

        EditItem.CalculateCurve100Points(Me)
        System.Windows.Forms.Cursor.Clip = Me.RectangleToScreen(Me.ClientRectangle)
        SetTwistCursor()

    End Sub
    ''' <summary>
    ''' Or does not short-circuit, so all ten comparisons are evaluated; the result is True for
    ''' exactly these tools.
    ''' </summary>
    Public Function IsDrawnElement(ByVal tool As ToolType) As Boolean
        Return tool = ToolType.TOOL_CURVEDGIMP Or
                     tool = ToolType.TOOL_DOTS Or
                     tool = ToolType.TOOL_FAN Or
                     tool = ToolType.TOOL_GIMP Or
                     tool = ToolType.TOOL_LEAF Or
                     tool = ToolType.TOOL_ROSEGROUND Or
                     tool = ToolType.TOOL_SHAPE Or
                     tool = ToolType.TOOL_SUPERCURVE Or
                             tool = ToolType.TOOL_TALLY Or
                     tool = ToolType.TOOL_TEXT
    End Function

    ''' <summary>
    ''' Uses AddCurve(0) to AddCurve(AddCurveIndex): with the lasso or free-fill tool the points go
    ''' to LassooList for GetLassooRegion, otherwise they become a new supercurve item recorded for
    ''' undo.
    ''' </summary>
    Public Sub DoAddCurve()

        Dim I As Integer
        ' Fewer than four collected points (index below 3) only redraws and creates nothing.
        If AddCurveIndex < 3 Then

            screen.Refresh()

            Exit Sub

        End If
        Dim P1 As clsLaceItem
        Dim PP1 As ilsPoint
        Dim F As frmMain = TryCast(Me.ParentForm, frmMain)
        If CurrentTool = ToolType.TOOL_LASSOO Or
           CurrentTool = ToolType.TOOL_FREEFILL Then
            LassooCurveHeader = New LaceCurveHeader()
            LassooCurveHeader.NumElements = AddCurveIndex + 1
            LassooCurveHeader.Colour = Colours.SmoothCurve
            LassooCurveHeader.Width = Draw.SmoothWidth
            LassooCurveHeader.Layer = Layers.CurrentLayer
            LassooCurveHeader.Selected = False
            ' Points are appended without clearing LassooList, so earlier entries stay ahead of
            ' them.
            For I = 0 To LassooCurveHeader.NumElements - 1
                Dim PtX As Point = New Point(AddCurve(I))
                LassooList.Add(PtX)
            Next
            screen.Refresh()
        Else

            P1 = New clsLaceItem(GUID)
            GUID += 1


            P1.Type = LaceItemType.LACEITEM_SUPERCURVE
            P1.ShowNodes = F.gPrefs.ShowCurveNodes
            P1.Colour = Colours.SmoothCurve
            P1.Layer = Layers.CurrentLayer
            P1.Width = Draw.SmoothWidth
            P1.Selected = False
            ' Inclusive bound, so all AddCurveIndex + 1 points become nodes.
            For I = 0 To AddCurveIndex
                PP1 = New ilsPoint(AddCurve(I))
                P1.Elements.Add(PP1)
            Next
            Items.Add(P1)
            SaveUndo(P1, UndoType.UNDO_ADD, True)
        End If
        screen.Refresh()
        DocumentChanged = True

    End Sub

    ''' <summary>
    ''' Returns Nothing when there are no lasso points; otherwise a region filled with the winding
    ''' rule.
    ''' </summary>
    Public Function GetLassooRegion() As Region
        GetLassooRegion = Nothing
        If LassooList.Count = 0 Then Exit Function
        Dim C As Integer = 0

        ' VB array bounds are inclusive, so this holds Count + 1 points, and the extra slot
        ' repeats the first point to close the outline; three lasso points give four entries.
        Dim PP(LassooList.Count) As Point
        Dim P As Point
        For Each P In LassooList
            PP(C) = P
            C += 1
        Next
        PP(C) = LassooList.Item(0)
        Dim PT As New Drawing2D.GraphicsPath(FillMode.Winding)
        PT.AddPolygon(PP)
        PT.CloseFigure()

        GetLassooRegion = New Region(PT)

    End Function


    ''' <summary>
    ''' For each pair of consecutive AddCurve points adds a gimp shortened at both ends by the
    ''' TrailArtistSpace preference, and with AddDots also a dot on every point. Exits when the
    ''' parent is not a frmMain.
    ''' </summary>
    Public Sub DoTrailArtist(ByVal AddDots As Boolean)
        Dim LassooCurveHeader As New LaceCurveHeader()
        Dim I As Integer

        Dim FF As Boolean = True
        Dim Pt As Point
        Dim P1 As clsLaceItem
        Dim F As frmMain = TryCast(Me.ParentForm, frmMain)
        If F Is Nothing Then Exit Sub

        For I = 0 To AddCurveIndex
            Pt = AddCurve(I)

            If AddDots Then
                ' FF is set True before each dot, so each dot's record gets True and the gimp
                ' after it gets False; without AddDots every gimp record gets True because FF is
                ' reset after each gimp.
                FF = True
                P1 = New clsLaceItem(GUID)
                GUID += 1
                P1.Type = LaceItemType.LACEITEM_DOT
                P1.StartPt = AddCurve(I)
                P1.EndPt = AddCurve(I)
                P1.Colour = Colours.Dot
                P1.Layer = Layers.CurrentLayer
                P1.Selected = False
                Items.Add(P1)
                SaveUndo(P1, UndoType.UNDO_ADD, FF)
                FF = False
            End If

            If I > 0 Then
                P1 = New clsLaceItem(GUID)
                GUID += 1
                P1.Type = LaceItemType.LACEITEM_GIMP
                P1.StartPt = AddCurve(I - 1)
                P1.EndPt = AddCurve(I)
                P1.Colour = Colours.Gimp
                P1.Width = Draw.GimpWidth
                P1.Layer = Layers.CurrentLayer
                P1.Selected = False

                ' StepX/StepY rebuild the full segment from the exact distance and the angle of
                ' the truncated deltas, so EndPoint lands on the segment end; Space1/Space2 split
                ' the preference spacing along the same direction.
                Dim HowFar As Double = screen.HowFar(P1.StartPt, P1.EndPt)
                Dim dx As Integer = Fix(P1.EndPt.X) - Fix(P1.StartPt.X)
                Dim dy As Integer = Fix(P1.EndPt.Y) - Fix(P1.StartPt.Y)
                Dim Angle As Double
                If dx <> 0 Then
                    Angle = Math.Atan2(dy, dx)
                Else
                    If dy > 0 Then
                        Angle = Math.PI / 2
                    Else
                        Angle = -Math.PI / 2
                    End If
                End If

                Dim StepX As Double = HowFar * Math.Cos(Angle)
                Dim StepY As Double = HowFar * Math.Sin(Angle)

                Dim Space1 As Double = F.gPrefs.TrailArtistSpace * Math.Cos(Angle)
                Dim Space2 As Double = F.gPrefs.TrailArtistSpace * Math.Sin(Angle)

                Dim Plus As Boolean = True

                Dim StartPointX As Double = P1.StartPt.X
                Dim StartPointY As Double = P1.StartPt.Y

                Dim EndPointX As Double = P1.StartPt.X + (1 * StepX)
                Dim EndPointY As Double = P1.StartPt.Y + (1 * StepY)
                Dim PStart As Point
                Dim PP As Point

                ' The start moves forward and the end moves back by the spacing: segment
                ' (0,0)-(100,0) with spacing 10 gives a gimp from (10,0) to (90,0). Adding the
                ' Double spacing and storing into an Integer rounds the result.
                PStart.X = CInt(Fix(StartPointX)) + Space1
                PStart.Y = CInt(Fix(StartPointY)) + Space2

                EndPointX = P1.StartPt.X + (1 * StepX)
                EndPointY = P1.StartPt.Y + (1 * StepY)
                PP.X = CInt(Fix(EndPointX)) - Space1
                PP.Y = CInt(Fix(EndPointY)) - Space2
                P1.StartPt = PStart
                P1.EndPt = PP

                Items.Add(P1)
                SaveUndo(P1, UndoType.UNDO_ADD, FF)
                FF = True
            End If
        Next
        DocumentChanged = True
        screen.Refresh()

    End Sub

    ''' <summary>
    ''' StartPt and EndPt are the corners of the shape's bounding box, except for the rotated
    ''' square, which uses them as one edge. Shapes not listed fall back to the bounding rectangle.
    ''' </summary>
    Public Function MakeShapeRegion(ByVal Item As clsLaceItem) As Region
        Dim RGN As Region
        Dim J, rx, ry, nX, nY As Integer
        Dim ptCentre As Point = Nothing


        Select Case Item.Shape
            Case ShapeType.SHAPE_CIRCLE
                Dim Rect As New TRect(Item.StartPt, Item.EndPt)
                Dim path As New Drawing2D.GraphicsPath(FillMode.Winding)
                path.AddEllipse(Rect.ToRectangle)
                RGN = New Region(path)
            Case ShapeType.SHAPE_SQUARE
                Dim Rect As New TRect(Item.StartPt, Item.EndPt)
                BestRect(Rect, Rect, Rect)
                Dim path As New Drawing2D.GraphicsPath(FillMode.Winding)
                path.AddRectangle(Rect.ToRectangle)
                RGN = New Region(path)
            Case ShapeType.SHAPE_DIAMOND


                Dim path As New Drawing2D.GraphicsPath(FillMode.Winding)
                ' The diamond's corners are the midpoints of the box's top, right, bottom and left
                ' edges.
                Dim pts() As Point = {
            New Point((Item.StartPt.X + Item.EndPt.X) / 2, Item.StartPt.Y),
            New Point(Item.EndPt.X, (Item.StartPt.Y + Item.EndPt.Y) / 2),
            New Point((Item.StartPt.X + Item.EndPt.X) / 2, Item.EndPt.Y),
            New Point(Item.StartPt.X, (Item.StartPt.Y + Item.EndPt.Y) / 2)}
                path.AddPolygon(pts)
                path.CloseFigure()
                RGN = New Region(path)

            ' Regular polygons sit on the ellipse with half-widths rx and ry around the box
            ' centre; the halves are stored in Integers and so rounded.
            Case ShapeType.SHAPE_HEXAGON
                Dim nsides As Integer = 6
                Dim Pt() As Point = New Point(nsides - 1) {}
                rx = Math.Abs(Item.EndPt.X - Item.StartPt.X) / 2
                ry = Math.Abs(Item.EndPt.Y - Item.StartPt.Y) / 2
                ptCentre = New Point((Item.StartPt.X + Item.EndPt.X) / 2,
                           (Item.StartPt.Y + Item.EndPt.Y) / 2)

                For J = 0 To nsides - 1
                    ' Vertex J lies at J * 360/nsides degrees plus Item.Angle, minus 90 so vertex
                    ' 0 points to the top of the screen when Angle is 0.
                    Dim theta As Single = (J * (360 / nsides) + Item.Angle -
                      90) * Math.PI / 180.0

                    ' Even-numbered vertices are pulled in by Item.Size percent, odd ones stay on
                    ' the ellipse: rx 50 with Size 20 gives 50 * 80 / 100 = 40 for vertices 0, 2
                    ' and 4.
                    If J Mod 2 <> 0 Then
                        nX = rx
                    Else
                        nX = rx * (100 - Item.Size) / 100
                    End If
                    If J Mod 2 <> 0 Then
                        nY = ry
                    Else
                        nY = ry * (100 - Item.Size) / 100
                    End If

                    ' Computed around the origin, rounded into a Point, then moved to the centre.
                    Pt(J) = New Point(
                        nX * Math.Cos(theta),
                        nY * Math.Sin(theta))
                    Pt(J).Offset(ptCentre.X, ptCentre.Y)
                Next J

                Dim path As New Drawing2D.GraphicsPath(FillMode.Winding)
                path.AddPolygon(Pt)
                path.CloseFigure()
                RGN = New Region(path)
            ' With five sides, vertices 0, 2 and 4 are pulled in, so two adjacent ones (4 and 0)
            ' both sit inside when Size is non-zero.
            Case ShapeType.SHAPE_PENTAGON
                rx = Math.Abs(Item.EndPt.X - Item.StartPt.X) / 2
                ry = Math.Abs(Item.EndPt.Y - Item.StartPt.Y) / 2
                ptCentre = New Point(
            (Item.StartPt.X + Item.EndPt.X) / 2,
            (Item.StartPt.Y + Item.EndPt.Y) / 2)
                Dim nsides As Integer = 5
                Dim Pt() As Point = New Point(nsides - 1) {}

                For J = 0 To nsides - 1
                    Dim theta As Single = (J * (360 / nsides) + Item.Angle -
                     90) * Math.PI / 180.0

                    If J Mod 2 <> 0 Then
                        nX = rx
                    Else
                        nX = rx * (100 - Item.Size) / 100
                    End If
                    If J Mod 2 <> 0 Then
                        nY = ry
                    Else
                        nY = ry * (100 - Item.Size) / 100
                    End If

                    Pt(J) = New Point(
                        nX * Math.Cos(theta),
                        nY * Math.Sin(theta))
                    Pt(J).Offset(ptCentre.X, ptCentre.Y)
                Next
                Dim path As New Drawing2D.GraphicsPath(FillMode.Winding)
                path.AddPolygon(Pt)
                path.CloseFigure()
                RGN = New Region(path)


            ' For the triangle vertices 0 and 2 are pulled in and vertex 1 is not.
            Case ShapeType.SHAPE_TRIANGLE
                rx = Math.Abs(Item.EndPt.X - Item.StartPt.X) / 2
                ry = Math.Abs(Item.EndPt.Y - Item.StartPt.Y) / 2
                ptCentre = New Point(
            (Item.StartPt.X + Item.EndPt.X) / 2,
            (Item.StartPt.Y + Item.EndPt.Y) / 2)

                Dim nsides As Integer = 3
                Dim Pt() As Point = New Point(nsides - 1) {}
                For J = 0 To nsides - 1
                    Dim theta As Single = (J * (360 / nsides) + Item.Angle -
                     90) * Math.PI / 180.0

                    If J Mod 2 <> 0 Then
                        nX = rx
                    Else
                        nX = rx * (100 - Item.Size) / 100
                    End If
                    If J Mod 2 <> 0 Then
                        nY = ry
                    Else
                        nY = ry * (100 - Item.Size) / 100
                    End If


                    Pt(J) = New Point(
                        nX * Math.Cos(theta),
                        nY * Math.Sin(theta))
                    Pt(J).Offset(ptCentre.X, ptCentre.Y)
                Next
                Dim path As New Drawing2D.GraphicsPath(FillMode.Winding)
                path.AddPolygon(Pt)
                path.CloseFigure()
                RGN = New Region(path)

            Case ShapeType.SHAPE_STAR

                rx = Math.Abs(Item.EndPt.X - Item.StartPt.X) / 2
                ry = Math.Abs(Item.EndPt.Y - Item.StartPt.Y) / 2
                ptCentre = New Point(
            (Item.StartPt.X + Item.EndPt.X) / 2,
            (Item.StartPt.Y + Item.EndPt.Y) / 2)

                ' TextType sets the number of star points, and vertices alternate inner (even J)
                ' and outer (odd J): TextType 5 gives 10 vertices 36 degrees apart, and Size 50
                ' puts the inner ones at half radius. No -90 is applied, so vertex 0 is right of
                ' centre at Angle 0.
                Dim nsides As Integer = Item.TextType * 2
                Dim Pt() As Point = New Point(nsides - 1) {}
                For J = 0 To nsides - 1
                    Dim theta As Single = (J * (360 / nsides) + Item.Angle) * Math.PI /
                  180.0

                    If J Mod 2 <> 0 Then
                        nX = rx
                    Else
                        nX = rx * (100 - Item.Size) / 100
                    End If
                    If J Mod 2 <> 0 Then
                        nY = ry
                    Else
                        nY = ry * (100 - Item.Size) / 100
                    End If


                    Pt(J) = New Point(
                        nX * Math.Cos(theta),
                        nY * Math.Sin(theta))
                    Pt(J).Offset(ptCentre.X, ptCentre.Y)
                Next
                Dim path As New Drawing2D.GraphicsPath(FillMode.Winding)
                path.AddPolygon(Pt)
                path.CloseFigure()
                RGN = New Region(path)

            ' The edge vector (rx, ry) turned a quarter to (ry, -rx) gives the other two corners:
            ' edge (0,0)-(10,0) yields (10,-10) and (0,-10), a 10 by 10 square above the edge.
            Case ShapeType.SHAPE_ROTSQUARE
                rx = Item.EndPt.X - Item.StartPt.X
                ry = Item.EndPt.Y - Item.StartPt.Y
                Dim Pt(3) As Point

                Pt(0) = Item.StartPt
                Pt(1) = Item.EndPt
                Pt(2).X = Item.EndPt.X + ry
                Pt(2).Y = Item.EndPt.Y - rx

                Pt(3).X = Item.StartPt.X + ry
                Pt(3).Y = Item.StartPt.Y - rx

                Dim path As New Drawing2D.GraphicsPath(FillMode.Winding)
                path.AddPolygon(Pt)
                path.CloseFigure()
                RGN = New Region(path)

            Case Else
                Dim Rect As New TRect(Item.StartPt, Item.EndPt)
                Dim path As New Drawing2D.GraphicsPath(FillMode.Winding)
                path.AddRectangle(Rect.ToRectangle)
                RGN = New Region(path)

        End Select
        MakeShapeRegion = RGN
    End Function

    ''' <summary>
    ''' True only when every checked coordinate lies within 0 to 32000 inclusive; the first one
    ''' outside returns False.
    ''' </summary>
    Private Function ItemValid(ByVal Item As clsLaceItem) As Boolean
        If Item.Type = LaceItemType.LACEITEM_SUPERCURVE Then
            ' A supercurve with no nodes is rejected; otherwise each node is checked.
            If Item.Elements.Count = 0 Then Return False
            For Each pt As ilsPoint In Item.Elements
                If pt.x < 0 Then Return False
                If pt.y < 0 Then Return False
                If pt.x > 32000 Then Return False
                If pt.y > 32000 Then Return False
            Next
        Else
            If Item.StartPt.X < 0 Then Return False
            If Item.StartPt.Y < 0 Then Return False
            If Item.StartPt.X > 32000 Then Return False
            If Item.StartPt.Y > 32000 Then Return False

            ' The negated And chain is True for gimp, curved gimp, leaf or fan, and the Or adds
            ' shapes; only these types have their end point checked.
            If Not (Item.Type <> LaceItemType.LACEITEM_GIMP And
               Item.Type <> LaceItemType.LACEITEM_CURVEDGIMP And
               Item.Type <> LaceItemType.LACEITEM_LEAF And
               Item.Type <> LaceItemType.LACEITEM_FAN) Or
               Item.Type = LaceItemType.LACEITEM_SHAPE Then
                If Item.EndPt.X < 0 Then Return False
                If Item.EndPt.Y < 0 Then Return False
                If Item.EndPt.X > 32000 Then Return False
                If Item.EndPt.Y > 32000 Then Return False
            End If

            ' Control points are checked only for curved gimps.
            If Item.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                If Item.CtrlPt1.X < 0 Then Return False
                If Item.CtrlPt1.X > 32000 Then Return False
                If Item.CtrlPt2.X < 0 Then Return False
                If Item.CtrlPt2.X > 32000 Then Return False
                If Item.CtrlPt1.Y < 0 Then Return False
                If Item.CtrlPt1.Y > 32000 Then Return False
                If Item.CtrlPt2.Y < 0 Then Return False
                If Item.CtrlPt2.Y > 32000 Then Return False
            End If
        End If
        Return True
    End Function



    ''' <summary>
    ''' Draws each item on the frmMain paste list moved by PastePoint; with Store True each is also
    ''' added to Items as a new item recorded for undo. Returns without drawing when the parent is
    ''' not a frmMain or the list is empty.
    ''' </summary>
    Public Sub DrawPasteItems(ByRef canvas As Graphics, ByVal Store As Boolean, ByVal rasterop As LacePanel.RasterOps)


        Dim X As Integer = PastePoint.X
        Dim Y As Integer = PastePoint.Y

        Dim FF As Boolean = True

        Dim F As frmMain = TryCast(Me.ParentForm, frmMain)
        If F Is Nothing Then Exit Sub
        If F.PasteItems.Count = 0 Then Exit Sub


        ' Maps each source GroupID to a fresh GUID string for this paste, so items that shared a
        ' group still share one, apart from the source group: two items in group "A" both get the
        ' same new ID.
        Dim GList As New Dictionary(Of String, String)

        For Each Item As clsLaceItem In F.PasteItems
            Dim tmpItem As clsLaceItem

            Dim PItem As New clsLaceItem(Item)
            ' Supercurves move by their node list; other items move all four points, control
            ' points included.
            If Not PItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                PItem.StartPt.Offset(X, Y)
                PItem.EndPt.Offset(X, Y)
                PItem.CtrlPt1.Offset(X, Y)
                PItem.CtrlPt2.Offset(X, Y)
            Else
                For Each PT As ilsPoint In PItem.Elements
                    PT.Offset(X, Y)

                Next
            End If

            PItem.Selected = False

            If Store Then
                ' The stored item is built from PItem by CopyItem and takes a new ID from GUID.
                tmpItem = New clsLaceItem(0)
                tmpItem.CopyItem(PItem)
                tmpItem.ID = GUID : GUID += 1
                If tmpItem.GroupID <> "" Then
                    If GList.ContainsKey(tmpItem.GroupID) Then
                        tmpItem.GroupID = GList(tmpItem.GroupID)
                    Else
                        tmpItem.GroupID = System.Guid.NewGuid().ToString()
                        GList.Add(PItem.GroupID, tmpItem.GroupID)
                    End If

                End If


                ' The undo record is saved before the item joins Items; only the first stored item
                ' gets True.
                SaveUndo(tmpItem, UndoType.UNDO_ADD, FF)
                FF = False
                tmpItem.Selected = False
                tmpItem.Moving = False
                Items.Add(tmpItem)


            End If


            ' TextType 100 is set only on the drawn copy, after any stored item has been taken
            ' from it.
            If PItem.Type = LaceItemType.LACEITEM_TEXT Then
                PItem.TextType = 100
            End If

            ' Items not being stored are drawn with Moving set; stored ones are drawn without it.
            PItem.Moving = Not Store
            PItem.DrawItem(Me, canvas, rasterop)


        Next

    End Sub
End Class
