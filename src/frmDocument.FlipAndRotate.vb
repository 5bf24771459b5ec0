' Mirrors or rotates the selected lace items by building edited copies, and adds helpers for
' bitmap bytes, motif saving, XML attributes and deleting a supercurve node on double-click. Flip
' and Rotate each show a dialog and take the box around the selection from GetSurroundRect,
' snapped to the grid. Each eligible selected item gets a copy with a number from the shared GUID
' counter; the copy is transformed, with supercurves passed to FlipCurve or RotateCurve. Group IDs
' are remapped so the copies form their own groups. Originals that are not kept are marked
' DeleteIt with undo records, removed after the loop, and the copies are then appended with undo
' records of their own.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Text and picture items are never flipped; every other selected type, shapes included, gets a
    ''' mirrored copy. With SelLeaveOriginal the original stays but is deselected; otherwise it is
    ''' removed only when its copy passes ItemValid. A copy that fails ItemValid is dropped without
    ''' any message.
    ''' </summary>
    Public Sub Flip()
        Dim fflip As New Forms.FrmFlip
        If fflip.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' FirstTime is True only for the first SaveUndo call of this operation, across both loops,
        ' and False for every later call.
        Dim FirstTime As Boolean = True
        Dim r As TRect = GetSurroundRect()
        ' SnapIsGlobal is raised only for these two SnapToGrid calls and lowered right after them.
        SnapIsGlobal = True
        Dim tl As New System.Drawing.Point(r.TopLeft)
        SnapToGrid(Me, tl, True)
        Dim br As New System.Drawing.Point(r.BottomRight)
        SnapToGrid(Me, br, True)
        SnapIsGlobal = False
        ' If snapping pulled an edge inward past the selection, the edge is set 6 screen-scaled
        ' steps outward from the snapped value (GetXF or GetYF times 6); otherwise the snapped
        ' value is used. Example: left 103 snapped to 110 with a factor of 2 gives 98.
        If tl.X > r.left Then
            r.left = tl.X - screen.GetXF(Me) * 6
        Else
            r.left = tl.X
        End If
        If tl.Y > r.top Then
            r.top = tl.Y - screen.GetYF(Me) * 6
        Else
            r.top = tl.Y
        End If
        If br.X < r.right Then
            r.right = br.X + screen.GetXF(Me) * 6
        Else
            r.right = br.X
        End If
        If br.Y < r.bottom Then
            r.bottom = br.Y + screen.GetYF(Me) * 6
        Else
            r.bottom = br.Y
        End If
        ' These sizes, taken after snapping, are the widths of the bands that the mirror formulas
        ' below reflect into.
        Dim vheight As Integer = r.bottom - r.top
        Dim vWidth As Integer = r.right - r.left
        ' Only one of vpos and hpos is set, depending on the flip axis; the other stays 0.
        Dim vpos As Integer
        If fflip.SelVertical Then vpos = fflip.SelPosition
        Dim hpos As Integer
        If Not fflip.SelVertical Then hpos = fflip.SelPosition
        Dim newitems As New List(Of clsLaceItem)
        Dim groups As New Dictionary(Of String, String)
        For Each s As clsLaceItem In Items
            If s.Selected Then
                If s.Type <> LaceItemType.LACEITEM_TEXT Then
                    If s.Type <> LaceItemType.LACEITEM_PICTURE Then
                        Dim c As New clsLaceItem(s)
                        ' GUID is the document's shared ID counter; each copy takes its current
                        ' value and advances it.
                        c.ID = GUID
                        GUID += 1
                        c.Selected = False
                        If fflip.SelLeaveOriginal Then
                            s.Selected = False
                        End If
                        If c.Type <> LaceItemType.LACEITEM_SUPERCURVE Then
                            Dim topnow As Integer
                            If fflip.SelVertical Then
                                If vpos = 0 Then
                                    'old op
                                    topnow = r.top - vheight
                                End If
                                If vpos = 1 Then
                                    'same spot
                                    topnow = r.top
                                End If
                                If vpos = 2 Then
                                    'new op
                                    topnow = r.top + vheight
                                End If
                                c.StartPt.Y = topnow + (vheight - (c.StartPt.Y - r.top))
                                c.EndPt.Y = topnow + (vheight - (c.EndPt.Y - r.top))
                                c.CtrlPt1.Y = topnow + (vheight - (c.CtrlPt1.Y - r.top))
                                c.CtrlPt2.Y = topnow + (vheight - (c.CtrlPt2.Y - r.top))
                            Else
                                If hpos = 0 Then
                                    'old op
                                    topnow = r.left - vWidth
                                End If
                                If hpos = 1 Then
                                    'same spot
                                    topnow = r.left
                                End If
                                If hpos = 2 Then
                                    'new op
                                    topnow = r.left + vWidth
                                End If
                                ' Same mirror on X, using r.left and vWidth; topnow here holds a
                                ' left edge.
                                c.StartPt.X = topnow + (vWidth - (c.StartPt.X - r.left))
                                c.EndPt.X = topnow + (vWidth - (c.EndPt.X - r.left))
                                c.CtrlPt1.X = topnow + (vWidth - (c.CtrlPt1.X - r.left))
                                c.CtrlPt2.X = topnow + (vWidth - (c.CtrlPt2.X - r.left))
                            End If
                            ' Fans get their start and end swapped on either axis, shapes only on
                            ' vertical flips; all other types keep their point order.
                            If (fflip.SelVertical AndAlso (c.Type = LaceItemType.LACEITEM_FAN OrElse c.Type = LaceItemType.LACEITEM_SHAPE)) OrElse (Not fflip.SelVertical AndAlso c.Type = LaceItemType.LACEITEM_FAN) Then
                                'have to swap pts so will still fan
                                Dim pt As Point = c.StartPt
                                c.StartPt = c.EndPt
                                c.EndPt = pt
                            End If
                        Else
                            ' Supercurves are mirrored point by point with the same box, axis and
                            ' position.
                            FlipCurve(c, r, fflip.SelVertical, fflip.SelLeaveOriginal, hpos, vpos)
                        End If
                        ' All copies from one source group share a single fresh Guid string. The
                        ' first copy creates it and stores it keyed by the source's group ID, and
                        ' later copies from that group look it up, so copies never share a group
                        ' with their originals.
                        If c.GroupID <> "" Then
                            If groups.ContainsKey(c.GroupID) Then
                                c.GroupID = groups.Item(c.GroupID)
                            Else
                                c.GroupID = System.Guid.NewGuid.ToString
                                groups.Add(s.GroupID, c.GroupID)
                            End If
                        End If
                        ' A valid copy is selected and queued; only then, when originals are not
                        ' kept, does the original get its undo delete record and DeleteIt mark. An
                        ' invalid copy leaves its original in place.
                        If ItemValid(c) Then
                            c.Selected = True
                            newitems.Add(c)
                            If Not fflip.SelLeaveOriginal Then
                                SaveUndo(s, UndoType.UNDO_DELETE, FirstTime)
                                FirstTime = False
                                s.DeleteIt = True
                            End If
                        Else
                        End If
                    End If
                End If
            End If
        Next
        ' Removal waits until after the loop because changing a List while For Each enumerates it
        ' throws.
        Items.RemoveAll(Function(p) p.DeleteIt)
        ' Each queued copy is copied once more before it is added to Items; the undo record names
        ' the queued object s, not the added c.
        For Each s As clsLaceItem In newitems
            Dim c As New clsLaceItem(s)
            Items.Add(c)
            SaveUndo(s, UndoType.UNDO_ADD, FirstTime)
            FirstTime = False
        Next

        screen.Refresh()
        UpdateStatusBar()
    End Sub
    ''' <summary>
    ''' Mirrors each supercurve element in place with Flip's formula: the coordinate becomes the
    ''' band start plus the box size minus its offset from the box edge. An empty curve returns at
    ''' once.
    ''' </summary>
    Public Sub FlipCurve(ByRef Item As clsLaceItem, ByVal rtot As TRect, ByVal Vert As Boolean, _
                         ByVal KeepOrig As Boolean, ByVal HPos As Integer, ByVal VPos As Integer)
        Dim vheight As Integer = rtot.bottom - rtot.top
        Dim vWidth As Integer = rtot.right - rtot.left
        If Item.Elements.Count = 0 Then Exit Sub
        For Each e As ilsPoint In Item.Elements
            If Vert Then
                Dim topnow As Integer
                If VPos = 0 Then
                    'old op
                    topnow = rtot.top - vheight
                End If
                If VPos = 1 Then
                    'same spot
                    topnow = rtot.top
                End If
                If VPos = 2 Then
                    'new op
                    topnow = rtot.top + vheight
                End If
                e.y = topnow + (vheight - (e.y - rtot.top))
            Else
                Dim lnow As Integer
                If HPos = 0 Then 'old op
                    lnow = rtot.left - vWidth
                End If
                If HPos = 1 Then
                    'same spot
                    lnow = rtot.left
                End If
                If HPos = 2 Then
                    'new op
                    lnow = rtot.left + vWidth
                End If
                ' Example: rtot.left 0, vWidth 40, HPos 1 and x 10 give 0 + (40 - 10) = 30.
                e.x = lnow + (vWidth - (e.x - rtot.left))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Turns copies of the selected items by the dialog's angle about the snapped centre of the
    ''' surround box, skipping text, shape and picture items. Unlike Flip, an original that is not
    ''' kept is marked for deletion before its copy is checked. That order is why a failing copy
    ''' forces the rollback below.
    ''' </summary>
    Public Sub Rotate()
        Dim fRot As New frmRotate
        If fRot.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim FirstTime As Boolean = True
        ' This list copy is taken before any SaveUndo call so it can be put back if a copy proves
        ' invalid.
        Dim undoBefore As New List(Of clsLaceItem)(UndoItems)
        Dim Angle As Double = fRot.selAngle
        ' Converts degrees to radians: 90 becomes π/2, about 1.5708.
        Angle = Angle * 2 * Math.PI / 360
        Dim r As TRect = GetSurroundRect()
        Dim vheight As Integer = r.bottom - r.top
        Dim vWidth As Integer = r.right - r.left
        ' "/" divides in floating point, and the Integer assignment rounds halves to even:
        ' (10+15)/2 = 12.5 gives 12, while (10+17)/2 = 13.5 gives 14.
        Dim l As Integer = (r.right + r.left) / 2
        Dim t As Integer = (r.bottom + r.top) / 2
        Dim mid As New Point(l, t)
        ' Snapping the centre puts the pivot on the grid; SnapIsGlobal is raised only around this
        ' call.
        SnapIsGlobal = True
        SnapToGrid(Me, mid, True)
        l = mid.X
        t = mid.Y
        SnapIsGlobal = False
        Dim newitems As New List(Of clsLaceItem)
        Dim groups As New Dictionary(Of String, String)
        For Each s As clsLaceItem In Items
            If s.Selected Then
                If s.Type <> LaceItemType.LACEITEM_TEXT Then
                    If s.Type <> LaceItemType.LACEITEM_SHAPE Then
                        If s.Type <> LaceItemType.LACEITEM_PICTURE Then
                            Dim c As New clsLaceItem(s)
                            c.ID = GUID
                            GUID += 1
                            c.Selected = False
                            If fRot.selLeaveOriginal Then
                            Else
                                'need to SaveUndo old one
                                SaveUndo(s, UndoType.UNDO_DELETE, FirstTime)
                                FirstTime = False
                                s.DeleteIt = True
                            End If
                            ' On non-polar grids, each point is shifted so the pivot is the
                            ' origin, turned by the rotation matrix, rounded and shifted back.
                            ' Example: pivot (100,100), point (110,100), 90 degrees. The offset
                            ' (10,0) becomes (0,10), so the point lands at (100,110); positive
                            ' angles turn +X toward +Y.
                            If Grid.Type <> GridType.Polar Then
                                If c.Type <> LaceItemType.LACEITEM_SUPERCURVE Then
                                    c.StartPt.Offset(-1 * l, -1 * t)
                                    Dim newx As Double = c.StartPt.X * Math.Cos(Angle) - c.StartPt.Y * Math.Sin(Angle)
                                    Dim newy As Double = c.StartPt.X * Math.Sin(Angle) + c.StartPt.Y * Math.Cos(Angle)
                                    ' Round goes to the nearest integer, so 12.9 becomes 13 and
                                    ' -12.9 becomes -13. Each rotation can move a point by at most
                                    ' half a unit.
                                    c.StartPt.X = CInt(Math.Round(newx))
                                    c.StartPt.Y = CInt(Math.Round(newy))
                                    c.StartPt.Offset(l, t)

                                    c.EndPt.Offset(-1 * l, -1 * t)
                                    newx = c.EndPt.X * Math.Cos(Angle) - c.EndPt.Y * Math.Sin(Angle)
                                    newy = c.EndPt.X * Math.Sin(Angle) + c.EndPt.Y * Math.Cos(Angle)
                                    c.EndPt.X = CInt(Math.Round(newx))
                                    c.EndPt.Y = CInt(Math.Round(newy))
                                    c.EndPt.Offset(l, t)

                                    ' Control points are turned only for curved gimps; other types
                                    ' keep theirs as copied.
                                    If c.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                                        c.CtrlPt1.Offset(-1 * l, -1 * t)
                                        newx = c.CtrlPt1.X * Math.Cos(Angle) - c.CtrlPt1.Y * Math.Sin(Angle)
                                        newy = c.CtrlPt1.X * Math.Sin(Angle) + c.CtrlPt1.Y * Math.Cos(Angle)
                                        c.CtrlPt1.X = CInt(Math.Round(newx))
                                        c.CtrlPt1.Y = CInt(Math.Round(newy))
                                        c.CtrlPt1.Offset(l, t)

                                        c.CtrlPt2.Offset(-1 * l, -1 * t)
                                        newx = c.CtrlPt2.X * Math.Cos(Angle) - c.CtrlPt2.Y * Math.Sin(Angle)
                                        newy = c.CtrlPt2.X * Math.Sin(Angle) + c.CtrlPt2.Y * Math.Cos(Angle)
                                        c.CtrlPt2.X = CInt(Math.Round(newx))
                                        c.CtrlPt2.Y = CInt(Math.Round(newy))
                                        c.CtrlPt2.Offset(l, t)
                                    End If
                                Else
                                    RotateCurve(c, Angle, New Point(l, t), fRot.selLeaveOriginal)
                                End If
                            Else
                                ' On a polar grid, each point goes to ModForPaste with the angle
                                ' and 0, and the pivot (l, t) is not used.
                                ModForPaste(c.StartPt, Angle, 0)
                                ModForPaste(c.EndPt, Angle, 0)
                                If c.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                                    ModForPaste(c.CtrlPt1, Angle, 0)
                                    ModForPaste(c.CtrlPt2, Angle, 0)
                                End If
                            End If
                            c.Selected = True
                            ' Same group remapping as in Flip: one fresh group ID per source
                            ' group.
                            If c.GroupID <> "" Then
                                If groups.ContainsKey(c.GroupID) Then
                                    c.GroupID = groups.Item(c.GroupID)
                                Else
                                    c.GroupID = System.Guid.NewGuid.ToString
                                    groups.Add(s.GroupID, c.GroupID)
                                End If
                            End If
                            If ItemValid(c) Then
                                newitems.Add(c)
                            Else
                                'item lost/damaged
                                DevComponents.DotNetBar.MessageBoxEx.Show(My.Resources.Rotated_item_or_items_would_be_off_the_grid___, My.Resources.Rotate__, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                                ' The first invalid copy stops the whole rotation. Earlier copies
                                ' are discarded, and no item is added to or removed from Items:
                                ' the originals' marks and undo records are taken back.
                                c = Nothing
                                Items.ForEach(Sub(i) i.DeleteIt = False)
                                UndoItems = undoBefore
                                screen.Refresh()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' Originals of the rotated types are deselected so that only the new copies end up
        ' selected; text, shape and picture items keep their selection.
        For Each pt As clsLaceItem In Items
            If pt.Selected Then
                If pt.Type <> LaceItemType.LACEITEM_TEXT Then
                    If pt.Type <> LaceItemType.LACEITEM_SHAPE Then
                        If pt.Type <> LaceItemType.LACEITEM_PICTURE Then
                            pt.Selected = False
                        End If
                    End If
                End If
            End If
        Next
        ' As in Flip, marked originals are removed only after iteration, and a further copy of
        ' each queued item is appended with an undo record for the queued object.
        Items.RemoveAll(Function(p) p.DeleteIt)
        For Each s As clsLaceItem In newitems
            Dim c As New clsLaceItem(s)
            Items.Add(c)
            SaveUndo(s, UndoType.UNDO_ADD, FirstTime)
            FirstTime = False
        Next
        screen.Refresh()
    End Sub
    ''' <summary>
    ''' Turns each supercurve element about mid on non-polar grids, with no Math.Round, so newx +
    ''' mid.X goes straight into x. The grid type is checked for each element; on polar grids every
    ''' element goes to ModForPaste instead.
    ''' </summary>
    Public Sub RotateCurve(ByRef Item As clsLaceItem, ByVal Angle As Double, ByVal mid As Point, ByVal KeepOrig As Boolean)
        For Each s As ilsPoint In Item.Elements
            If Grid.Type <> GridType.Polar Then
                s.Offset(-1 * mid.X, -1 * mid.Y)
                Dim newx As Double = s.x * Math.Cos(Angle) - s.y * Math.Sin(Angle)
                Dim newy As Double = s.x * Math.Sin(Angle) + s.y * Math.Cos(Angle)
                s.x = newx + mid.X
                s.y = newy + mid.Y
            Else
                ModForPaste(s, Angle, 0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The bytes come from the TypeConverter registered for the bitmap's runtime type, and the
    ''' result is returned through the function name. A Nothing bitmap gives Nothing.
    ''' </summary>
    Public Function PictureToByteArray(ByVal picture As Bitmap) As Byte()
        If Not (picture Is Nothing) Then
            If Not (picture Is Nothing) Then
                Dim tc As TypeConverter = TypeDescriptor.GetConverter(picture.GetType)
                PictureToByteArray = tc.ConvertTo(picture, GetType(Byte()))
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' The MemoryStream is left open, since a GDI+ Bitmap built from a stream needs that stream for
    ''' its lifetime. A Nothing array gives Nothing, and bytes that are not an image make the Bitmap
    ''' constructor throw ArgumentException.
    ''' </summary>
    Public Function PictureFromByteArray(ByVal arr() As Byte) As Bitmap
        If Not arr Is Nothing Then
            Dim ms As New IO.MemoryStream(arr)
            PictureFromByteArray = New Bitmap(ms)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Runs only when the containing form is a frmMain. MyMotifs is reloaded before the dialog
    ''' opens, and the dialog receives this document through doc; nothing further happens here once
    ''' the dialog closes, whatever its result.
    ''' </summary>
    Private Sub CommandSaveMotif_Executed(sender As Object, e As EventArgs) Handles CommandSaveMotif.Executed
        Dim fm As frmMain = TryCast(ParentForm, frmMain)
        If fm Is Nothing Then Exit Sub
        Me.MyMotifs = MotifCollection.LoadDefault("")
        Dim fsm As New frmSaveMotif()
        fsm.doc = Me
        If fsm.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
    End Sub

    ''' <summary>
    ''' XmlAttributeCollection.Append replaces any existing attribute with the same name instead of
    ''' adding a second one.
    ''' </summary>
    Public Sub AddAttribute(ByRef xmldoc As System.Xml.XmlDocument, ByRef node As System.Xml.XmlNode, ByVal attname As String, ByVal attvalue As String)
        Dim attr As System.Xml.XmlAttribute = xmldoc.CreateAttribute(attname)
        attr.Value = attvalue
        node.Attributes.Append(attr)
    End Sub

    Public Sub DocLeftMouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Not binds tighter than Or, so this exits when the current layer is inactive or when it
        ' is locked; Or evaluates both sides.
        If Not Me.Layers.CurrentLayerActive Or Me.Layers.CurrentLayerLocked Then
            Exit Sub 'ignore mouse
        End If
        ' The comparison binds tighter than Not, so only the edit tool with an item being edited
        ' goes on.
        If Not Me.CurrentTool = ToolType.TOOL_EDIT Or Me.EditItem Is Nothing Then
            Exit Sub
        End If
        'we get to delete a node hopefully
        If Me.EditItem.Type <> LaceItemType.LACEITEM_SUPERCURVE Then
            Exit Sub
        End If
        ' A SelPoint of -1 means no node is selected.
        If Me.SelPoint = -1 Then Exit Sub
        If Not DeleteCurveNode(Me.EditItem, Me.SelPoint) Then
            Dim strDesc As String = My.Resources.Sorry__you_must_leave_at_least_4_nodes_in_a_curve___
            Dim strCap As String = My.Resources.Delete_curve_node__
            DevComponents.DotNetBar.MessageBoxEx.Show(strDesc, strCap, _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ' These resets and the DocumentChanged flag run whether or not the node was actually
        ' removed.
        Me.SelPoint = -1
        Me.SelectedPoint = -1
        Me.DocumentChanged = True
        Me.UpdateStatusBar()
        Me.screen.Refresh()
        Exit Sub
    End Sub

    Public Function DeleteCurveNode(ByRef Item As clsLaceItem, ByVal SelPoint As Integer) As Boolean
        ' An empty curve returns True with nothing removed. Only a count of exactly 4 is refused,
        ' and the caller then shows the warning; every other count goes on to the removal.
        If Item.Elements.Count = 0 Then Return True
        'check count ==4 then don't delete 
        If Item.Elements.Count = 4 Then
            Return False
        End If
        Dim i As Integer
        ' The snapshot takes a number from the shared GUID counter. The loop reads points from the
        ' snapshot because Item.Elements is emptied before it is rebuilt.
        Dim snapshot As New clsLaceItem(Me.GUID)
        Me.GUID += 1
        snapshot.CopyItem(Item)
        Item.Elements.Clear()
        Dim AddedElements As Integer = 0
        ' Each kept point is added as a new ilsPoint. Example: with 6 points and SelPoint 2,
        ' points 0, 1, 3, 4 and 5 remain. A SelPoint outside 0 to Count-1 removes nothing, yet the
        ' function still returns True.
        For i = 0 To snapshot.Elements.Count - 1
            If Not i = SelPoint Then
                Item.Elements.Add(New ilsPoint(snapshot.Elements(i)))
                AddedElements += 1
            End If
        Next
        snapshot = Nothing
        Return True
    End Function


End Class
