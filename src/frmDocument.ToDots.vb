' Turns a selected lace item into a row of dot items, optionally with short gimp segments between
' neighbouring dots, and appends every new item to Items with an undo record. DoDotDash reads the
' dot count, offset angle and options from a dialog, then branches on the item type: supercurves
' go to CurveToDotDash, while straight gimps, curved gimps, shapes and fans are handled inline.
' CurveToDotDash and CurveToFootLine copy control points into AddCurve, set NUMPOINTS to 1000 and
' call BSpline before CurveLength, CurveLengthPoint and CurvePoint read DrawCurve, so those
' helpers depend on that shared state. Each new item takes the next value of the shared GUID
' counter, and the original is removed unless the user keeps it.
Option Strict Off
Option Explicit On
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports System.Math
Imports ExpTreeLib
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports ABCpdf

Partial Public Class frmDocument

    Inherits Office2007Form

    ''' <summary>
    ''' When Dashing is True, a gimp segment is laid across the middle of each gap between
    ''' consecutive dots; when False, only dots are made. Open paths divide their length by
    ''' NumOfDots - 1 and the closed ellipse divides by NumOfDots, so the spacing assumes at least
    ''' two dots. FirstItem is passed as True only to the first SaveUndo call of a conversion and as
    ''' False afterwards.
    ''' </summary>
    Private Sub DoDotDash(ByVal Dashing As Boolean)

        Dim r As New TRect
        Dim NumOfDots As Integer
        NumOfDots = 10
        Dim f As New frmDotDash
        ' The offset angle option is offered only for circle shapes, and the angle is used only in
        ' the shape branch below.
        f.ShowAngle = EditItem.Type = LaceItemType.LACEITEM_SHAPE And EditItem.Shape = ShapeType.SHAPE_CIRCLE

        ' Cancelling leaves the document untouched, because nothing has been created, unselected
        ' or recorded at this point.
        If f.ShowDialog() = DialogResult.Cancel Then Exit Sub
        NumOfDots = f.selNumOfDots
        Dim OffsetAngle As Integer = f.selOffsetAngle

        ' The selection is cleared once, after the dialog is accepted and before any item is
        ' created.
        UnselectAll()

        ' Supercurves are converted by CurveToDotDash, which takes no offset angle. Exit Sub keeps
        ' the type checks below from running.
        If EditItem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
            CurveToDotDash(EditItem, NumOfDots, Dashing, f.selLeaveOriginal, f.selSpaceEvenly)
            Exit Sub
        End If

        Dim FirstItem As Boolean = True

        ' A straight gimp gets dots at equal steps from StartPt to EndPt, both ends included.
        ' Example: StartPt (0,0), EndPt (90,0) and 10 dots give GimpSpaces 90 / 9 = 10, theta 0,
        ' XDiff 10 and YDiff 0, so dots fall at x = 0, 10, ..., 90.
        If EditItem.Type = LaceItemType.LACEITEM_GIMP Then

            '10 dots 9 spaces
            Dim GimpSpaces As Double = screen.HowFar(EditItem.StartPt.X, EditItem.StartPt.Y, EditItem.EndPt.X, EditItem.EndPt.Y)
            GimpSpaces = GimpSpaces / (NumOfDots - 1)
            Dim XDiff, YDiff As Double
            Dim w, h As Integer
            w = Fix(EditItem.EndPt.X - EditItem.StartPt.X)
            h = Fix(EditItem.EndPt.Y - EditItem.StartPt.Y)

            Dim theta As Double
            ' Vertical lines get plus or minus a quarter turn by hand. A zero-length line (w and h
            ' both 0) gets -π/2 but also a zero step, so every dot lands on StartPt.
            If w <> 0 Then
                theta = Atan2(h, w)
            Else
                If h > 0 Then
                    theta = 1.5707963267948966
                Else
                    theta = -1.5707963267948966
                End If
            End If

            XDiff = GimpSpaces * Cos(theta)
            YDiff = GimpSpaces * Sin(theta)
            Dim e As Integer
            Dim d, d3 As clsLaceItem
            Dim FirstDot As Boolean = True
            Dim cX, cY As Double
            For e = 0 To NumOfDots - 1

                ' Each position is StartPt plus e whole steps rather than the previous dot plus
                ' one step, so truncation by Fix never accumulates along the line.
                cX = EditItem.StartPt.X + (XDiff * e)
                cY = EditItem.StartPt.Y + (YDiff * e)
                d = New clsLaceItem(GUID)
                GUID = GUID + 1
                d.Type = LaceItemType.LACEITEM_DOT
                d.Colour = Colours.Dot
                d.Layer = EditItem.Layer
                d.Selected = False
                d.Width = 1
                d.StartPt.X = CInt(Fix(cX))
                d.StartPt.Y = CInt(Fix(cY))
                d.EndPt = d.StartPt
                Items.Add(d)
                SaveUndo(d, UndoType.UNDO_ADD, FirstItem)
                FirstItem = False
                ' From the second dot on, a gimp covers the gap back to dot e - 1. It starts 0.2
                ' of a step past that dot and ends 0.2 of a step short of this one, so with the
                ' 10-unit step above, the gap from x = 0 to 10 gets a gimp from 2 to 8.
                If Dashing Then
                    If Not FirstDot Then
                        'Add a gimp space - except before the first dot
                        d3 = New clsLaceItem(GUID)
                        GUID = GUID + 1
                        d3.Colour = Colours.Gimp
                        d3.Width = Draw.GimpWidth
                        d3.Type = LaceItemType.LACEITEM_GIMP
                        d3.Layer = EditItem.Layer
                        d3.Selected = False
                        'start point is backwards from this dot
                        cX = EditItem.StartPt.X + ((e - 1) * XDiff)
                        cY = EditItem.StartPt.Y + ((e - 1) * YDiff)
                        d3.StartPt.X = (CInt(Fix(cX)) + (XDiff * 0.2))
                        d3.StartPt.Y = (CInt(Fix(cY)) + (YDiff * 0.2))
                        'end point is forwards from this dot
                        cX = EditItem.StartPt.X + (e * XDiff)
                        cY = EditItem.StartPt.Y + (e * YDiff)
                        d3.EndPt.X = (CInt(Fix(cX)) - (XDiff * 0.2))
                        d3.EndPt.Y = (CInt(Fix(cY)) - (YDiff * 0.2))
                        Items.Add(d3)
                        SaveUndo(d3, UndoType.UNDO_ADD, FirstItem)
                        FirstItem = False
                    Else
                        FirstDot = False
                    End If
                End If
            Next e
            ' Only when the user did not choose to keep the original is it recorded as deleted and
            ' taken out of Items, after all the adds. The new dots stay either way.
            If Not f.selLeaveOriginal Then
                SaveUndo(EditItem, UndoType.UNDO_DELETE, FirstItem)
                FirstItem = False
                Items.Remove(EditItem)

            End If
        Else
            ' The blocks below test EditItem.Type separately and at most one of them matches.
            ' FirstItem is reset before each so that whichever block runs passes True to its first
            ' SaveUndo call.
            FirstItem = True

            ' Without even spacing, dots sit at equal steps of the value passed to
            ' CalcBezierPoint. With even spacing, they sit at equal distances found through
            ' BezLength and BezPoint. Only the even branch makes dashes.
            If EditItem.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                'make an old curve into dots
                If Not f.selSpaceEvenly Then
                    Dim numOfIncs As Double = 1 / (NumOfDots - 1)
                    'first dot
                    Dim d1 As New clsLaceItem(GUID)
                    GUID = GUID + 1
                    d1.Type = LaceItemType.LACEITEM_DOT
                    d1.Colour = Colours.Dot
                    d1.Layer = EditItem.Layer
                    d1.Selected = False
                    d1.Width = 1
                    d1.StartPt = New Point(EditItem.StartPt)
                    d1.EndPt = d1.StartPt
                    Items.Add(d1)
                    SaveUndo(d1, UndoType.UNDO_ADD, FirstItem)
                    FirstItem = False
                    Dim CurPos As Double
                    ' For 10 dots numOfIncs is 1/9, and CurPos runs 1/9, 2/9, ..., 8/9, giving 8
                    ' inner dots beside the two end dots, 10 in all. The limit of 1 minus half a
                    ' step stops Double rounding in the repeated addition from yielding an extra
                    ' dot at 1.
                    For CurPos = numOfIncs To 1 - numOfIncs / 2 Step numOfIncs
                        d1 = New clsLaceItem(GUID)
                        GUID = GUID + 1
                        d1.Type = LaceItemType.LACEITEM_DOT
                        d1.Colour = Colours.Dot
                        d1.Layer = EditItem.Layer
                        d1.Selected = False
                        d1.Width = 1
                        d1.StartPt = CalcBezierPoint(CurPos, EditItem)
                        d1.EndPt = d1.StartPt
                        Items.Add(d1)
                        SaveUndo(d1, UndoType.UNDO_ADD, FirstItem)
                        FirstItem = False
                    Next
                    ' The last dot is taken from the gimp's EndPt rather than evaluated on the
                    ' curve.
                    d1 = New clsLaceItem(GUID)
                    GUID = GUID + 1
                    d1.Type = LaceItemType.LACEITEM_DOT
                    d1.Colour = Colours.Dot
                    d1.Layer = EditItem.Layer
                    d1.Selected = False
                    d1.Width = 1
                    d1.StartPt = New Point(EditItem.EndPt)
                    d1.EndPt = d1.StartPt
                    Items.Add(d1)
                    SaveUndo(d1, UndoType.UNDO_ADD, FirstItem)
                    FirstItem = False
                Else
                    Dim GapLength As Double
                    GapLength = BezLength(EditItem)
                    ' Each dot's distance along the curve is turned into a parameter by BezPoint,
                    ' and CalcBezierPoint turns that parameter into a point. Dash ends follow the
                    ' same two steps.
                    GapLength = GapLength / (NumOfDots - 1)

                    Dim BezPos As Integer
                    Dim d, d3 As clsLaceItem
                    Dim FirstDot As Boolean = True
                    Dim BezT As Double
                    For BezPos = 0 To NumOfDots - 1

                        BezT = BezPoint(GapLength * BezPos, EditItem)
                        d = New clsLaceItem(GUID)
                        GUID = GUID + 1
                        d.Type = LaceItemType.LACEITEM_DOT
                        d.Colour = Colours.Dot
                        d.Layer = EditItem.Layer
                        d.Width = 1
                        d.StartPt = CalcBezierPoint(BezT, EditItem)
                        d.EndPt = d.StartPt
                        Items.Add(d)
                        SaveUndo(d, UndoType.UNDO_ADD, FirstItem)
                        FirstItem = False
                        If Dashing Then
                            If Not FirstDot Then
                                'make a gimp space between all but the first dot
                                d3 = New clsLaceItem(GUID)
                                GUID = GUID + 1
                                d3.Colour = Colours.Gimp
                                d3.Width = Draw.GimpWidth
                                d3.Type = LaceItemType.LACEITEM_GIMP
                                d3.Layer = EditItem.Layer
                                d3.Selected = False
                                ' With a step of 30, the dash before dot 2 runs from distance 30 +
                                ' 6 = 36 to 60 - 6 = 54, covering the middle 60 percent of the
                                ' gap.
                                BezT = BezPoint((GapLength * (BezPos - 1)) + (GapLength * 0.2), EditItem)
                                d3.StartPt = CalcBezierPoint(BezT, EditItem)
                                BezT = BezPoint(GapLength * BezPos - (GapLength * 0.2), EditItem)
                                d3.EndPt = CalcBezierPoint(BezT, EditItem)
                                Items.Add(d3)
                                SaveUndo(d3, UndoType.UNDO_ADD, FirstItem)
                                FirstDot = False
                            Else
                                FirstDot = False
                            End If

                        End If

                    Next BezPos
                End If
                If Not f.selLeaveOriginal Then
                    SaveUndo(EditItem, UndoType.UNDO_DELETE, FirstItem)
                    FirstItem = False
                    Items.Remove(EditItem)

                End If
            End If
            FirstItem = True
            If EditItem.Type = LaceItemType.LACEITEM_SHAPE Then
                Dim cX, cY As Integer
                ' The centre and half sizes are Integers, so the Double result of / is rounded to
                ' the nearest whole number, halves to even. A width of 101 gives a half size of
                ' 50.5, stored as 50.
                cX = (EditItem.StartPt.X + EditItem.EndPt.X) / 2
                cY = (EditItem.StartPt.Y + EditItem.EndPt.Y) / 2

                Dim cXs, cYS As Integer
                cXs = Math.Abs(EditItem.EndPt.X - EditItem.StartPt.X) / 2
                cYS = Math.Abs((EditItem.EndPt.Y - EditItem.StartPt.Y) / 2)
                Dim offang As Single
                ' OffsetAngle in degrees becomes radians and rotates every dot round the outline.
                ' For example, 90 gives about 1.5708.
                offang = (PI * OffsetAngle) / 180

                ' Equal angle steps are used when even spacing is off, or when the half sizes
                ' match so equal angles already give equal arcs. Only a true ellipse with even
                ' spacing needs the length-based branch.
                If Not f.selSpaceEvenly OrElse cXs = cYS Then

                    Dim diff As Double
                    diff = (PI * 2) / NumOfDots
                    Dim CircPos As Double
                    Dim d4 As clsLaceItem
                    ' The loop starts at offang and stops half a step short of a full turn, so
                    ' exactly NumOfDots angles are used despite Double rounding.
                    For CircPos = offang To offang + PI * 2 - diff / 2 Step diff

                        d4 = New clsLaceItem(GUID)
                        GUID = GUID + 1
                        d4.Type = LaceItemType.LACEITEM_DOT
                        d4.Colour = Colours.Dot
                        d4.Layer = EditItem.Layer
                        d4.Width = 1
                        Dim X As Double
                        ' Adding π puts angle 0 at (cX, cY - cYS), and larger angles move toward
                        ' smaller X. Example: bounds (0,0) to (100,60) with 4 dots and offset 0
                        ' give cX 50, cY 30, cXs 50, cYS 30, and dots at (50,0), (0,30), (50,60)
                        ' and (100,30).
                        X = cXs * Math.Sin(CircPos + PI)
                        Dim Y As Double
                        Y = cYS * Math.Cos(CircPos + PI)
                        d4.StartPt.X = cX + CInt(Fix(X))
                        d4.StartPt.Y = cY + CInt(Fix(Y))
                        d4.EndPt = d4.StartPt
                        Items.Add(d4)
                        SaveUndo(d4, UndoType.UNDO_ADD, FirstItem)
                        FirstItem = False
                    Next

                Else
                    'Calc even distribution around a non circlular ellipse
                    Dim circum As Double = CircleLength(EditItem)

                    ' The outline is closed, so it is split into NumOfDots gaps rather than
                    ' NumOfDots - 1. The last gap runs from the final dot back to the first.
                    circum = circum / (NumOfDots)
                    Dim FirstDot As Boolean = True
                    Dim CircPos As Double
                    Dim ndot As clsLaceItem
                    Dim d3 As clsLaceItem
                    Dim OutlineAngle As Double
                    Dim d4 As clsLaceItem
                    Dim e As Integer

                    For e = 0 To NumOfDots - 1
                        ndot = New clsLaceItem(GUID)
                        GUID = GUID + 1
                        ndot.Type = LaceItemType.LACEITEM_DOT
                        ndot.Colour = Colours.Dot
                        ndot.Layer = EditItem.Layer
                        ndot.Width = 1
                        ' CirclePoint's result for distance circum * e is used as an angle,
                        ' shifted by offang, and placed with the same sine and cosine formulas as
                        ' the equal-angle branch.
                        OutlineAngle = CirclePoint(circum * e, EditItem)
                        CircPos = OutlineAngle + offang
                        ndot.StartPt.X = cX + (cXs * Math.Sin(CircPos + PI))
                        ndot.StartPt.Y = cY + (cYS * Math.Cos(CircPos + PI))
                        ndot.EndPt = ndot.StartPt
                        Items.Add(ndot)
                        SaveUndo(ndot, UndoType.UNDO_ADD, FirstItem)
                        FirstItem = False
                        If Dashing Then
                            If Not FirstDot Then
                                'make a gimp space between all but the first dot
                                d3 = New clsLaceItem(GUID)
                                GUID = GUID + 1
                                d3.Colour = Colours.Gimp
                                d3.Width = Draw.GimpWidth
                                d3.Type = LaceItemType.LACEITEM_GIMP
                                d3.Layer = EditItem.Layer
                                d3.Selected = False
                                ' As in the other cases, each dash covers 0.2 to 0.8 of the way
                                ' from the previous dot to this one, measured along the outline.
                                OutlineAngle = CirclePoint(circum * (e - 1) + (circum * 0.2), EditItem)
                                CircPos = OutlineAngle + offang
                                d3.StartPt.X = (cX + (cXs * Math.Sin(CircPos + PI)))
                                d3.StartPt.Y = (cY + (cYS * Math.Cos(CircPos + PI)))
                                'End point is 0.2 x spacing before the current dot
                                OutlineAngle = CirclePoint(circum * e - (circum * 0.2), EditItem)
                                CircPos = OutlineAngle + offang
                                d3.EndPt.X = (cX + (cXs * Math.Sin(CircPos + PI)))
                                d3.EndPt.Y = (cY + (cYS * Math.Cos(CircPos + PI)))
                                Items.Add(d3)
                                SaveUndo(d3, UndoType.UNDO_ADD, FirstItem)
                                FirstDot = False
                            Else
                                FirstDot = False
                            End If
                        End If
                    Next e
                    'show the last gap between first and last dot
                    If Dashing Then

                        d4 = New clsLaceItem(GUID)
                        GUID = GUID + 1
                        d4.Colour = Colours.Gimp
                        d4.Width = Draw.GimpWidth
                        d4.Type = LaceItemType.LACEITEM_GIMP
                        d4.Layer = EditItem.Layer
                        d4.Selected = False
                        ' After the For loop, e equals NumOfDots, so circum * (e - 1) is the last
                        ' dot's position. This closing dash runs from just past that dot to 0.2 of
                        ' a gap before circum * NumOfDots, the full outline length that wraps back
                        ' to the first dot.
                        OutlineAngle = CirclePoint(circum * (e - 1) + (circum * 0.2), EditItem)
                        CircPos = OutlineAngle + offang
                        d4.StartPt.X = (cX + (cXs * Math.Sin(CircPos + PI)))
                        d4.StartPt.Y = (cY + (cYS * Math.Cos(CircPos + PI)))
                        'End point is 0.2 x spacing before the current dot
                        OutlineAngle = CirclePoint(circum * NumOfDots - (circum * 0.2), EditItem)
                        CircPos = OutlineAngle + offang
                        d4.EndPt.X = (cX + (cXs * Math.Sin(CircPos + PI)))
                        d4.EndPt.Y = (cY + (cYS * Math.Cos(CircPos + PI)))
                        Items.Add(d4)
                        SaveUndo(d4, UndoType.UNDO_ADD, FirstItem)
                        FirstItem = False
                    End If

                End If
                'end circle
                If Not f.selLeaveOriginal Then
                    SaveUndo(EditItem, UndoType.UNDO_DELETE, FirstItem)
                    FirstItem = False
                    Items.Remove(EditItem)

                End If
            End If
            ' Fans are converted through the working copy d3, whose fan control points are
            ' rebuilt. EditItem itself is only read here and, at most, removed.
            FirstItem = True
            If EditItem.Type = LaceItemType.LACEITEM_FAN Then
                'fans
                Dim d3 As New clsLaceItem(GUID)
                GUID = GUID + 1
                d3.CopyItem(EditItem)
                ' ScaleFactor is form state. It is set to 6 only for the SetFanControlPoints call
                ' and restored straight after, so the form's value is unchanged once the copy is
                ' built.
                Dim sfx As Single = ScaleFactor
                ScaleFactor = 6
                d3.SetFanControlPoints(Me, d3, ScaleFactor)
                ScaleFactor = sfx

                'make a curve with gimp dots
                If Not f.selSpaceEvenly Then
                    Dim GimpSpaces As Double
                    GimpSpaces = (1 / (NumOfDots - 1))
                    Dim d4 As New clsLaceItem(GUID)
                    GUID = GUID + 1
                    d4.Type = LaceItemType.LACEITEM_DOT
                    d4.Colour = Colours.Dot
                    d4.Layer = d3.Layer
                    d4.Selected = False
                    d4.Width = 1
                    d4.StartPt = New Point(d3.StartPt)
                    d4.EndPt = d4.StartPt
                    Items.Add(d4)
                    SaveUndo(d4, UndoType.UNDO_ADD, FirstItem)
                    FirstItem = False

                    Dim BezPos As Double
                    ' As with curved gimps, the first dot sits at d3.StartPt, NumOfDots - 2 inner
                    ' dots sit at parameters 1/(N-1) to (N-2)/(N-1), and the last dot sits at
                    ' d3.EndPt. No dashes are made in this branch, whatever Dashing says.
                    For BezPos = GimpSpaces To 1 - GimpSpaces / 2 Step GimpSpaces
                        d4 = New clsLaceItem(GUID)
                        GUID = GUID + 1
                        d4.Type = LaceItemType.LACEITEM_DOT
                        d4.Colour = Colours.Dot
                        d4.Layer = d3.Layer
                        d4.Selected = False
                        d4.Width = 1
                        d4.StartPt = CalcBezierPoint(BezPos, d3)
                        d4.EndPt = d4.StartPt
                        Items.Add(d4)
                        SaveUndo(d4, UndoType.UNDO_ADD, FirstItem)
                        FirstItem = False
                    Next BezPos
                    d4 = New clsLaceItem(GUID)
                    GUID = GUID + 1
                    d4.Type = LaceItemType.LACEITEM_DOT
                    d4.Colour = Colours.Dot
                    d4.Layer = d3.Layer
                    d4.Selected = False
                    d4.Width = 1
                    d4.StartPt = New Point(d3.EndPt)
                    d4.EndPt = d4.StartPt
                    Items.Add(d4)
                    SaveUndo(d4, UndoType.UNDO_ADD, FirstItem)
                    FirstItem = False

                Else
                    'make a curve with gimp spaces
                    Dim BezLen As Double
                    ' Even spacing works as for curved gimps but on d3. Each dash between the dots
                    ' at BezLen * (BezPos - 1) and BezLen * BezPos covers 0.2 to 0.8 of that gap.
                    BezLen = BezLength(d3)
                    BezLen = BezLen / (NumOfDots - 1)

                    Dim BezPos As Integer
                    Dim BezT As Double
                    Dim d4, d5 As clsLaceItem
                    Dim FirstDot As Boolean = True
                    For BezPos = 0 To NumOfDots - 1

                        BezT = BezPoint(BezLen * BezPos, d3)
                        d4 = New clsLaceItem(GUID)
                        GUID = GUID + 1
                        d4.Type = LaceItemType.LACEITEM_DOT
                        d4.Colour = Colours.Dot
                        d4.Layer = d3.Layer
                        d4.Width = 1
                        d4.StartPt = CalcBezierPoint(BezT, d3)
                        d4.EndPt = d4.StartPt
                        Items.Add(d4)
                        SaveUndo(d4, UndoType.UNDO_ADD, FirstItem)
                        FirstItem = False
                        If Dashing Then
                            If Not FirstDot Then
                                'make a gimp space between all but the first dot
                                d5 = New clsLaceItem(GUID)
                                GUID = GUID + 1
                                d5.Colour = Colours.Gimp
                                d5.Width = Draw.GimpWidth
                                d5.Type = LaceItemType.LACEITEM_GIMP
                                d5.Layer = d3.Layer
                                d5.Selected = False
                                BezT = BezPoint((BezLen * (BezPos - 1)) + (BezLen * 0.2), d3)
                                d5.StartPt = CalcBezierPoint(BezT, d3)
                                BezT = BezPoint(BezLen * BezPos - (BezLen * 0.2), d3)
                                d5.EndPt = CalcBezierPoint(BezT, d3)
                                Items.Add(d5)
                                SaveUndo(d5, UndoType.UNDO_ADD, FirstItem)
                                FirstDot = False
                            Else
                                FirstDot = False
                            End If

                        End If

                    Next BezPos
                End If
                If Not f.selLeaveOriginal Then
                    SaveUndo(EditItem, UndoType.UNDO_DELETE, FirstItem)
                    FirstItem = False
                    Items.Remove(EditItem)

                End If
                ' d3 was never added to Items, so dropping the reference discards it, although its
                ' GUID value has already been consumed.
                d3 = Nothing
            End If
        End If
    End Sub


    ''' <summary>
    ''' Approximates the sampled curve's length by summing straight distances between successive
    ''' DrawCurve points, from index 0 up to NUMPOINTS - 2. Example: with NUMPOINTS 4 and samples
    ''' (0,0), (3,4), (6,8), the loop covers i = 1 and 2 and returns 5 + 5 = 10.
    ''' </summary>
    Public Function CurveLength() As Double

        Dim l As Double
        Dim length As Double = 0
        Dim i As Integer
        Dim x1 As Double = DrawCurve(0).X
        Dim y1 As Double = DrawCurve(0).Y
        Dim x2, y2, ptX, ptY As Double
        For i = 1 To NUMPOINTS - 2
            'location of next point
            ptX = DrawCurve(i).X
            ptY = DrawCurve(i).Y
            'distance between the two
            x2 = ptX - x1
            y2 = ptY - y1
            If x2 = 0 AndAlso y2 = 0 Then
                l = 0
            Else
                l = Math.Sqrt(x2 * x2 + y2 * y2)
            End If
            length = length + l
            x1 = ptX
            y1 = ptY
        Next i
        Return length

    End Function

    ''' <summary>
    ''' Walks the same samples as CurveLength, adding step lengths until the total reaches
    ''' reqlength, then returns the sample at the already advanced index i. With steps of 5 and
    ''' reqlength 7, two steps are added (total 10) and DrawCurve(3) is returned. A reqlength of 0
    ''' or less skips the loop and returns DrawCurve(1).
    ''' </summary>
    Public Function CurveLengthPoint(ByVal reqlength As Double) As Point

        Dim l As Double
        Dim length As Double = 0
        Dim i As Integer
        Dim x1 As Double = DrawCurve(0).X
        Dim y1 As Double = DrawCurve(0).Y
        Dim x2, y2, ptX, ptY As Double
        i = 1
        ' The index limit stops i at NUMPOINTS - 1, so a request longer than the curve returns
        ' DrawCurve(NUMPOINTS - 1).
        Do While i < NUMPOINTS - 1 AndAlso length < reqlength
            'location of next point
            ptX = DrawCurve(i).X
            ptY = DrawCurve(i).Y
            'distance between the two
            x2 = ptX - x1
            y2 = ptY - y1
            If x2 = 0 AndAlso y2 = 0 Then
                l = 0
            Else
                l = Math.Sqrt(x2 * x2 + y2 * y2)
            End If
            length = length + l
            x1 = ptX
            y1 = ptY
            i += 1
        Loop

        Return New Point(DrawCurve(i).X, DrawCurve(i).Y)

    End Function

    ''' <summary>
    ''' Picks a sample by index rather than by length: roughly a / NumOfDots of the way through the
    ''' NUMPOINTS samples.
    ''' </summary>
    Public Function CurvePoint(ByVal a As Integer, ByVal NumOfDots As Integer) As Point
        'forget lengths, just divide into NUMPOINTS pieces

        Dim cd As Double = (NUMPOINTS * a + 1) / NumOfDots
        ' The Double is rounded to the nearest Integer, halves to even. With NUMPOINTS 1000,
        ' NumOfDots 9 and a = 1, 1001 / 9 ≈ 111.2 gives DrawCurve(111).
        Dim i As Integer = cd
        Return New Point(DrawCurve(i).X, DrawCurve(i).Y)
    End Function

    ''' <summary>
    ''' Converts a supercurve, whose control points are in Item.Elements, into dots along its
    ''' B-spline. Dashing is an Integer, so the Boolean True from DoDotDash arrives as -1, and any
    ''' nonzero value turns dashes on, but only the even-spacing branch makes them.
    ''' </summary>
    Public Sub CurveToDotDash(ByRef Item As clsLaceItem, ByVal NumOfDots As Integer, ByVal Dashing As Integer, ByVal LeaveOrig As Boolean, ByVal EvenDots As Boolean)
        ' An item with no control points is left as it is, and nothing is recorded for undo.
        If Item.Elements.Count = 0 Then Exit Sub
        'does the actual conversion of an old curve to dots
        Dim j As Integer
        j = 0
        Dim FirstItem As Boolean = True
        For Each p As ilsPoint In Item.Elements
            AddCurve(j) = p.Point
            j += 1
        Next
        ' BSpline gets the control point count, order 3 and 1000 samples. It must run before the
        ' CurveLength, CurveLengthPoint and CurvePoint calls below, which read DrawCurve and
        ' NUMPOINTS.
        Globals.NUMPOINTS = 1000
        Call BSpline(Item.Elements.Count, 3, NUMPOINTS)
        Dim ndot As clsLaceItem
        If Not EvenDots Then
            'first dot
            Dim numOfIncs As Double
            ' The first and last dots are the first and last control points themselves. The loop
            ' adds NumOfDots - 2 inner dots, passing j + 1 from 1 to NumOfDots - 2 to CurvePoint
            ' against NumOfDots - 1 divisions.
            numOfIncs = 1 / (NumOfDots - 1)
            ndot = New clsLaceItem(GUID)
            GUID = GUID + 1
            ndot.Type = LaceItemType.LACEITEM_DOT
            ndot.Colour = Colours.Dot
            ndot.Layer = Item.Layer
            ndot.Selected = False
            ndot.Width = 1
            ndot.StartPt = New Point(Item.Elements(0).Point)
            ndot.EndPt = ndot.StartPt
            Items.Add(ndot)
            SaveUndo(ndot, UndoType.UNDO_ADD, FirstItem)
            FirstItem = False

            Dim CurvePos As Point
            For j = 0 To NumOfDots - 2 - 1

                ndot = New clsLaceItem(GUID)
                GUID = GUID + 1
                ndot.Type = LaceItemType.LACEITEM_DOT
                ndot.Colour = Colours.Dot
                ndot.Layer = Item.Layer
                ndot.Selected = False
                ndot.Width = 1
                CurvePos = CurvePoint(j + 1, NumOfDots - 1)
                ndot.StartPt.X = CurvePos.X
                ndot.StartPt.Y = CurvePos.Y
                ndot.EndPt = ndot.StartPt
                Items.Add(ndot)
                SaveUndo(ndot, UndoType.UNDO_ADD, FirstItem)
                FirstItem = False
            Next

            'last point - might have box ends so move last item to the last point
            ndot = New clsLaceItem(GUID)
            GUID = GUID + 1
            ndot.Type = LaceItemType.LACEITEM_DOT
            ndot.Colour = Colours.Dot
            ndot.Layer = Item.Layer
            ndot.Selected = False
            ndot.Width = 1
            ndot.StartPt = New Point(Item.Elements(Item.Elements.Count - 1).Point)
            ndot.EndPt = ndot.StartPt
            Items.Add(ndot)
            SaveUndo(ndot, UndoType.UNDO_ADD, FirstItem)
            FirstItem = False

        Else
            'calc distance between points and evenly space them
            Dim GapLength As Double
            ' Even spacing example: a curve length of 900 with 10 dots gives a gap of 100. Dots
            ' are placed at lengths 0, 100, ..., 900, and each dash runs from 20 to 80 past the
            ' previous dot.
            GapLength = CurveLength()
            GapLength = GapLength / (NumOfDots - 1)

            Dim BezPos As Integer
            Dim d3 As clsLaceItem
            Dim FirstDash As Boolean = True
            For BezPos = 0 To NumOfDots - 1

                ndot = New clsLaceItem(GUID)
                GUID = GUID + 1
                ndot.Type = LaceItemType.LACEITEM_DOT
                ndot.Colour = Colours.Dot
                ndot.Layer = Item.Layer
                ndot.Width = 1
                ndot.StartPt = CurveLengthPoint(GapLength * BezPos)
                ndot.EndPt = ndot.StartPt
                Items.Add(ndot)
                SaveUndo(ndot, UndoType.UNDO_ADD, FirstItem)
                FirstItem = False
                If Dashing Then
                    If Not FirstDash Then
                        'make a gimp space between all but the first dot
                        d3 = New clsLaceItem(GUID)
                        GUID = GUID + 1
                        d3.Colour = Colours.Gimp
                        d3.Width = Draw.GimpWidth
                        d3.Type = LaceItemType.LACEITEM_GIMP
                        d3.Layer = Item.Layer
                        d3.Selected = False
                        d3.StartPt = CurveLengthPoint((GapLength * (BezPos - 1)) + (GapLength * 0.2))
                        d3.EndPt = CurveLengthPoint(GapLength * BezPos - (GapLength * 0.2))
                        Items.Add(d3)
                        SaveUndo(d3, UndoType.UNDO_ADD, FirstItem)
                        FirstItem = False
                    Else
                        FirstDash = False
                    End If

                End If

            Next BezPos

        End If
        ' When LeaveOrig is False, the delete record comes after every added item.
        If Not LeaveOrig Then
            SaveUndo(Item, UndoType.UNDO_DELETE, FirstItem)
            FirstItem = False
            Items.Remove(EditItem)

        End If


    End Sub

    ''' <summary>
    ''' Places dots beside a supercurve, alternating from one side to the other. The dot count comes
    ''' from the curve length unless KeepLine is set, in which case a dialog sets the count and the
    ''' distance.
    ''' </summary>
    Public Sub CurveToFootLine(ByRef Item As clsLaceItem, ByVal KeepLine As Boolean)
        'replaces a curve with dots placed beside the curve (footline of a shoe, for instance)
        If Item.Elements.Count = 0 Then Exit Sub
        Dim FirstItem As Boolean = True

        Dim i As Integer = 0

        For Each p As ilsPoint In Item.Elements
            AddCurve(i) = p.Point
            i += 1
        Next

        Globals.NUMPOINTS = 1000
        Call BSpline(Item.Elements.Count, 3, Globals.NUMPOINTS)
        Dim totalLength As Double = CurveLength()

        ' The default count is the length divided by 6 times screen.GetYF(Me), rounded to an
        ' Integer with halves to even. For example, a length of 600 and a GetYF of 10 give 10
        ' dots.
        Dim NumFootDots As Integer = totalLength / (screen.GetYF(Me) * 6)

        Dim FootLineDist As Integer = screen.GetXF(Me)
        If KeepLine Then
            Dim preferences As New frmTrailOptions
            preferences.selDistanceFromLine = screen.GetXF(Me)
            preferences.selNumOfDots = NumFootDots
            If preferences.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            FootLineDist = preferences.selDistanceFromLine
            ' The distance is clamped to 1..20 and the count to at least 1, but only when the
            ' dialog is shown.
            If FootLineDist < 1 Then FootLineDist = 1
            If FootLineDist > 20 Then FootLineDist = 20
            NumFootDots = preferences.selNumOfDots
            If NumFootDots < 1 Then NumFootDots = 1
        End If

        ' totalLength now holds one step. Dot DotIndex uses the curve points at DotIndex and
        ' DotIndex + 1 steps, and the last dot's second point reaches the full length.
        totalLength /= NumFootDots

        Dim FirstDot As Boolean = False
        Dim DotIndex As Integer
        For DotIndex = 0 To NumFootDots - 1

            Dim linePoint As ilsPoint = New ilsPoint(CurveLengthPoint(totalLength * DotIndex))
            Dim ix As Double = linePoint.X
            Dim iy As Double = linePoint.Y

            linePoint = New ilsPoint(CurveLengthPoint(totalLength * (DotIndex + 1)))
            Dim nx As Double = linePoint.X
            Dim ny As Double = linePoint.Y
            Dim nnx As Double
            Dim nny As Double
            ' calcs for a line from nx, ny to ix, iy
            Dim xdi, ydi, a, z As Double

            ' The offset (nnx, nny) is 6 times FootLineDist long and perpendicular to the chord
            ' from this point to the next. A horizontal chord gives a vertical offset and a
            ' vertical chord a horizontal one. Otherwise, the Atan of the perpendicular's slope,
            ' (ix - nx) / (ny - iy), sets the offset's direction through Cos and Sin.
            xdi = ix - nx
            ydi = iy - ny
            If ny = iy Then
                nny = FootLineDist * 6
                nnx = 0
                If xdi > 0 Then nny = -nny
            End If

            ' A zero-length chord matches both this check and the horizontal one. This check runs
            ' later and wins, so the offset is horizontal.
            If nx = ix Then
                nnx = FootLineDist * 6
                nny = 0
            End If

            If Not ny = iy AndAlso Not nx = ix Then
                a = (ix - nx) / (ny - iy)
                a = Atan(a)
                a = Cos(a)
                nnx = FootLineDist * a * 6
                z = (ix - nx) / (ny - iy)
                z = Atan(z)
                z = Sin(z)
                nny = FootLineDist * z * 6
            End If

            ' After this flip, the offset always points along (-dy, dx), where (dx, dy) runs from
            ' this point to the next. The dots therefore stay on consistent sides relative to the
            ' direction of travel.
            If ydi < 0 Then
                nny = -nny
                nnx = -nnx
            End If
            Dim lx, ly As Double
            ' FirstDot starts False, so the first dot goes to the minus side and later dots
            ' alternate. Example: a chord from (0,0) to (60,0) with FootLineDist 2 gives an offset
            ' of (0, 12) and a first dot at (0, -12).
            If FirstDot Then
                FirstDot = False
                lx = ix + nnx
                ly = iy + nny
            Else
                FirstDot = True
                lx = ix - nnx
                ly = iy - nny
            End If
            Dim footDot As clsLaceItem = New clsLaceItem(GUID)
            GUID = GUID + 1
            footDot.Type = LaceItemType.LACEITEM_DOT
            footDot.Colour = Colours.Dot
            footDot.Layer = Item.Layer
            footDot.Width = 1
            footDot.StartPt.X = CInt(Fix(lx))
            footDot.StartPt.Y = CInt(Fix(ly))
            footDot.EndPt = footDot.StartPt
            Items.Add(footDot)
            SaveUndo(footDot, UndoType.UNDO_ADD, FirstItem)
            FirstItem = False


        Next DotIndex
        ' Without KeepLine, the curve is recorded as deleted after all the foot dots have been
        ' added.
        If Not KeepLine Then
            SaveUndo(Item, UndoType.UNDO_DELETE, FirstItem)
            FirstItem = False
            Items.Remove(EditItem)

        End If

    End Sub


End Class
