' Keeps this document form's item edits reversible: it reports the current selection on the main
' form's status bar, moves selected items between layers numbered 0 to 19, stamps motif copies
' onto the drawing, and runs the undo and redo lists. Each edit calls SaveUndo, which appends a
' snapshot to UndoItems and empties RedoItems. A batch of snapshots forms one step, marked by
' IsFirst on its earliest entry. CmUndo walks UndoItems from the end back to that marked entry,
' reverses each entry against Items, and moves the handled entries to RedoItems, while cmRedo does
' the mirror walk. Snapshots are matched to live items by ID, and the Selected flag of list
' entries is borrowed as a temporary marker for which entries to move or drop.
Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Builds the status-bar text for the current selection. The loop counts selected items and
    ''' keeps the properties of the last one seen, which are only used when exactly one item is
    ''' selected.
    ''' </summary>
    Public Sub ShowSelected()

        Dim count As Integer = 0
        Dim type As LaceItemType
        Dim colour As System.Drawing.Color
        Dim width As Integer, layer As Integer, fontsize As Integer, elements As Integer

        For Each itm As clsLaceItem In Items
            If itm.Selected Then
                count += 1
                type = itm.Type
                layer = itm.Layer
                width = itm.width
                colour = itm.Colour
                elements = itm.Elements.Count
                fontsize = itm.Size
            End If
        Next

        ' We have the details, so
        Dim s As String = ""
        Dim sNum As New String(New Char(49) {})
        Dim sHex As New String(New Char(49) {})

        ' With nothing selected this message applies; with several, the text becomes a selection
        ' count, or a group count when every selected item shares one non-empty GroupID.
        If NumSelected() = 0 Then s = My.Resources._0_items_selected__
        If count > 1 Then
            s = My.Resources.Selection_of___ & count.ToString & My.Resources._objects_selected__
            If AllSelectedItemsInOneGroup() Then s = My.Resources.Group_of___ & count.ToString & My.Resources._objects_selected__
        End If

        ' For a single item the message depends on its type. The layer is shown plus one, so
        ' internal layer 0 reads as layer 1, followed by the colour's red, green and blue parts
        ' and a type-specific extra value such as width, font size or element count.
        If count = 1 Then
            ' Show the values
            Select Case type
                Case LaceItemType.LACEITEM_DOT
                    s = String.Format(My.Resources.dot_item__, layer + 1, colour.R, colour.G, colour.B)
                Case LaceItemType.LACEITEM_GIMP
                    s = String.Format(My.Resources.Gimp_Item__, layer + 1, colour.R, colour.G, colour.B, width)
                Case LaceItemType.LACEITEM_CURVEDGIMP
                    s = String.Format(My.Resources.Curved_Gimp_Item__, layer + 1, colour.R, colour.G, colour.B, width)
                Case LaceItemType.LACEITEM_TALLY
                    s = String.Format(My.Resources.Tally_Item__, layer + 1, colour.R, colour.G, colour.B)
                Case LaceItemType.LACEITEM_LEAF
                    s = String.Format(My.Resources.Leaf_Item__, layer + 1, colour.R, colour.G, colour.B, width)
                Case LaceItemType.LACEITEM_ROSEGROUND
                    s = String.Format(My.Resources.Roseground_Item__, layer + 1, colour.R, colour.G, colour.B)
                Case LaceItemType.LACEITEM_FAN
                    s = String.Format(My.Resources.Fan_Item__, layer + 1, colour.R, colour.G, colour.B, width)
                Case LaceItemType.LACEITEM_SHAPE
                    s = String.Format(My.Resources.Shape_Item__, layer + 1, colour.R, colour.G, colour.B, width)
                Case LaceItemType.LACEITEM_TEXT
                    s = String.Format(My.Resources.Text_Item__, layer + 1, colour.R, colour.G, colour.B, fontsize)
                Case LaceItemType.LACEITEM_SUPERCURVE
                    s = String.Format(My.Resources.Curve_Item__, layer + 1, colour.R, colour.G, colour.B, width, elements)
                Case LaceItemType.LACEITEM_PICTURE
                    s = String.Format(My.Resources.Picture_Item__, layer + 1)
            End Select
        End If

        ' The text goes to the parent main form's status label, and this document is made that
        ' form's active control.
        Dim parFrm As frmMain = TryCast(ParentForm, frmMain)
        parFrm.ActiveControl = Me
        parFrm.lblStatusSelected.Text = s
    End Sub

    ''' <summary>
    ''' Returns True when every selected item has the same GroupID and that ID is not empty. The
    ''' sentinel marks that no selected item has been seen yet; the first selected item's GroupID
    ''' replaces it and later ones are compared to it. With nothing selected, the sentinel is never
    ''' replaced and the result stays True.
    ''' </summary>
    Public Function AllSelectedItemsInOneGroup() As Boolean
        AllSelectedItemsInOneGroup = True

        Dim GroupName As String = "xxxXXXXXxxx"

        If NumSelected() > 0 Then
            For Each itm As clsLaceItem In Items
                If itm.Selected Then
                    If GroupName = "xxxXXXXXxxx" Then
                        GroupName = itm.GroupID
                    End If
                    If itm.GroupID <> GroupName Then
                        AllSelectedItemsInOneGroup = False
                    End If
                End If
            Next

        End If
        ' An empty GroupID means ungrouped, so a selection of ungrouped items is not reported as a
        ' group.
        If GroupName = "" Then AllSelectedItemsInOneGroup = False
    End Function

    ''' <summary>
    ''' Moves every selected item to one layer above the highest layer used by any item, selected or
    ''' not. Example: if items occupy layers 2 and 5, the target is 6; if some item is already on
    ''' 19, the target stays 19.
    ''' </summary>
    Private Sub CommandToFront_Executed(sender As Object, e As EventArgs) Handles CommandToFront.Executed

        ' Put all the selected items in the front layer (unless it is locked
        ' find highest layer
        Dim HighestLayer As Integer = 0

        For Each Itm As clsLaceItem In Items
            If Itm.Layer > HighestLayer Then
                HighestLayer = Itm.Layer
            End If
        Next

        If HighestLayer < 19 Then
            HighestLayer += 1
        End If
        ' The whole move is refused with a message if the target layer is hidden or locked, so no
        ' item changes layer.
        If Layers.Active(HighestLayer) = False Or Layers.Locked(HighestLayer) Then
            TaskDialog.Show(New TaskDialogInfo("Lace8",
                                               eTaskDialogIcon.Exclamation,
                                               My.Resources.Cannot_move_to_front__,
                                               My.Resources.Cannot_move_elements_to_layer___ & CStr(HighestLayer) & My.Resources._as_it_is_either_not_visible_or_locked__,
                                               eTaskDialogButton.Ok))

            Exit Sub
        End If

        ' Only the first snapshot is flagged as first, so the whole move forms one undo step that
        ' CmUndo reverses in one go.
        Dim FirstOne As Boolean = True
        For Each Itm As clsLaceItem In Items
            If Itm.Selected Then
                SaveUndo(Itm, UndoType.UNDO_CHANGE, FirstOne)
                FirstOne = False
                Itm.Layer = CByte(HighestLayer)
            End If
        Next

        CommandExecuted()
        UpdateStatusBar()
        screen.Refresh()
    End Sub

    ''' <summary>
    ''' Mirror of the move to front: the target is one below the lowest layer used by any item,
    ''' floored at 0. For example, a lowest used layer of 3 gives target 2.
    ''' </summary>
    Private Sub CommandToBack_Executed(sender As Object, e As EventArgs) Handles CommandToBack.Executed

        ' Put all the selected items in the back layer (unless it is locked
        ' find lowest layer
        Dim LowestLayer As Integer = 19

        For Each Itm As clsLaceItem In Items
            If Itm.Layer < LowestLayer Then
                LowestLayer = Itm.Layer
            End If
        Next

        If LowestLayer > 0 Then
            LowestLayer -= 1
        End If

        If Layers.Active(LowestLayer) = False Or Layers.Locked(LowestLayer) Then
            TaskDialog.Show(New TaskDialogInfo("Lace8",
                                               eTaskDialogIcon.Exclamation,
                                               My.Resources.Cannot_move_to_back__,
                                               My.Resources.Cannot_move_elements_to_layer___ & CStr(LowestLayer) & My.Resources._as_it_is_either_not_visible_or_locked__,
                                               eTaskDialogButton.Ok))
            Exit Sub
        End If

        Dim First As Boolean = True
        For Each Itm As clsLaceItem In Items
            If Itm.Selected Then
                SaveUndo(Itm, UndoType.UNDO_CHANGE, First)
                First = False
                Itm.Layer = CByte(LowestLayer)
            End If
        Next

        CommandExecuted()
        UpdateStatusBar()
        screen.Refresh()

    End Sub

    ''' <summary>
    ''' Each selected item moves up independently. Items on layer 19, or whose next layer is hidden
    ''' or locked, stay where they are, and only the items that move get undo snapshots.
    ''' </summary>
    Private Sub CommandForward1Layer_Executed(sender As Object, e As EventArgs) Handles CommandForward1Layer.Executed

        ' Put all the selected items in one layer higher
        Dim First As Boolean = True
        For Each Itm As clsLaceItem In Items
            If Itm.Layer < 19 Then
                If Itm.Selected Then
                    If Layers.Active(Itm.Layer + 1) AndAlso Not Layers.Locked(Itm.Layer + 1) Then
                        ' The first item that actually moves carries the step marker, so skipped
                        ' items do not leave the step without one.
                        SaveUndo(Itm, UndoType.UNDO_CHANGE, First)
                        First = False
                        Itm.Layer += CByte(1)
                    End If
                End If
            End If
        Next

        CommandExecuted()
        UpdateStatusBar()
        screen.Refresh()
    End Sub

    ''' <summary>
    ''' Same as moving forward one layer, but downward; items on layer 0 cannot go lower.
    ''' </summary>
    Private Sub CommandBack1Layer_Executed(sender As Object, e As EventArgs) Handles CommandBack1Layer.Executed

        ' Put all the selected items in one layer Lower
        Dim First As Boolean = True
        For Each Itm As clsLaceItem In Items
            If Itm.Layer > 0 Then
                If Itm.Selected Then
                    If Layers.Active(Itm.Layer - 1) AndAlso Not Layers.Locked(Itm.Layer - 1) Then
                        SaveUndo(Itm, UndoType.UNDO_CHANGE, First)
                        First = False
                        Itm.Layer -= CByte(1)
                    End If
                End If
            End If
        Next

        CommandExecuted()
        UpdateStatusBar()
        screen.Refresh()
    End Sub

    ''' <summary>
    ''' Unlike the single-layer moves, this is all or nothing: if the current layer is hidden or
    ''' locked, no selected item is moved.
    ''' </summary>
    Private Sub CommandToCurrentLayer_Executed(sender As Object, e As EventArgs) Handles CommandToCurrentLayer.Executed

        ' Put all the selected items in Current Layer
        If Layers.Active(Layers.CurrentLayer) = False Or Layers.Locked(Layers.CurrentLayer) Then
            TaskDialog.Show(New TaskDialogInfo("Lace8",
                                               eTaskDialogIcon.Exclamation,
                                               My.Resources.Cannot_move_to_current_layer__,
                                               My.Resources.Cannot_move_elements_to_current_layer_as_it_is_either_not_visible_or_locked__,
                                               eTaskDialogButton.Ok))
            Exit Sub
        End If

        Dim First As Boolean = True
        For Each Itm As clsLaceItem In Items
            If Itm.Selected Then
                SaveUndo(Itm, UndoType.UNDO_CHANGE, First)
                First = False
                Itm.Layer = Layers.CurrentLayer
            End If
        Next

        CommandExecuted()
        UpdateStatusBar()
        screen.Refresh()
    End Sub

    ''' <summary>
    ''' Draws the motif items offset by MotifPoint with a NOT-XOR pen, so a second draw at the same
    ''' spot removes the first. When store is True the offset copies are also added to Items with
    ''' fresh IDs and recorded as one undo step of additions.
    ''' </summary>
    Public Sub DrawMotifItems(ByRef canvas As System.Drawing.Graphics, store As Boolean)

        ' note this is called with store as true as well as when moving the motif
        Dim parFrm As frmMain = TryCast(ParentForm, frmMain)
        If parFrm Is Nothing Then
            Return
        End If
        Dim Itm As clsLaceItem
        Dim MoveX As Integer
        Dim MoveY As Integer
        Dim first As Boolean = True

        MoveX = MotifPoint.X
        MoveY = MotifPoint.Y
        If MotifItems.Count = 0 Then
            Exit Sub
        End If
        ' All items from one placement share a new GUID string as GroupID, making them one group;
        ' a single item gets an empty GroupID and stays ungrouped.
        Dim GroupName As String = System.Guid.NewGuid.ToString

        If MotifItems.Count = 1 Then
            GroupName = ""
        End If
        ' Work is done on a new clsLaceItem built from each motif item rather than on the motif
        ' item itself.
        For Each Item As clsLaceItem In MotifItems
            Itm = New clsLaceItem(Item)
            ' Supercurves keep their geometry in Elements, so those points are offset instead of
            ' the start, end and control points.
            If Itm.Type <> LaceItemType.LACEITEM_SUPERCURVE Then

                Itm.StartPt.Offset(MoveX, MoveY)
                Itm.EndPt.Offset(MoveX, MoveY)

                Itm.CtrlPt1.Offset(MoveX, MoveY)
                Itm.CtrlPt2.Offset(MoveX, MoveY)
                Itm.Selected = False
            Else
                For Each pt As ilsPoint In Itm.Elements
                    pt.Offset(MoveX, MoveY)
                Next
            End If

            ' Unless the preference keeps the motif's own layers, each item lands on the current
            ' layer.
            If Not parFrm.gPrefs.PasteMotifsToOriginalLayer Then Itm.Layer = Layers.CurrentLayer
            If store Then
                Itm.Selected = False
                Itm.Moving = False
            End If
            ' Draw it
            Itm.DrawItem(Me, canvas, LacePanel.RasterOps.R2_NOTXORPEN)
            ' IDs come from the form's GUID counter, which advances per item so each stored item
            ' has a distinct ID for undo and redo to match on.
            If store Then
                Itm.ID = GUID
                Itm.GroupID = GroupName
                Itm.Selected = False
                Itm.Moving = False
                Itm.ItemIsMotifing = False
                GUID += 1
                Items.Add(Itm)
                SaveUndo(Itm, UndoType.UNDO_ADD, first)
                first = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Records a snapshot of CItem as a separate clsLaceItem entry carrying the undo type and the
    ''' step marker. IsFirst defaults to True so a single call is a complete step; callers recording
    ''' a batch pass True only for the first entry.
    ''' </summary>
    Public Sub SaveUndo(CItem As clsLaceItem, Type As UndoType, Optional IsFirst As Boolean = True)
        Dim debugging As Boolean = False

        CheckUndoLimit()

        If debugging Then
            Select Case Type
                Case UndoType.UNDO_ADD
                    MessageBox.Show("Saving Add")
                Case UndoType.UNDO_DELETE
                    MessageBox.Show("Saving Delete")
                Case UndoType.UNDO_CHANGE
                    MessageBox.Show("Saving Change")
            End Select
        End If

        Dim undo As New clsLaceItem(0)
        undo.CopyItem(CItem)
        undo.UndoType = CType(Type, modEnums.UndoType)
        undo.IsFirst = IsFirst
        UndoItems.Add(undo)
        UndoPossible = True
        CommandUndo.Enabled = UndoPossible
        ' Clear the Redo List - as new item has been done
        RedoItems.Clear()
        RedoPossible = False
        CommandRedo.Enabled = RedoPossible
    End Sub


    ''' <summary>
    ''' Counts steps as the entries flagged IsFirst and, past 100, drops the oldest step: the
    ''' countdown from 2 marks entries from the start of the list until the second flagged entry is
    ''' reached. Example: flags F, -, -, F, - mark the first three entries for removal. Since
    ''' SaveUndo calls this before appending, the list keeps up to 101 steps.
    ''' </summary>
    Public Sub CheckUndoLimit()
        ' Check the number of undo items
        Dim Num As Integer = 0
        If UndoItems.Count = 0 Then
            Exit Sub
        End If

        For Each Itm As clsLaceItem In UndoItems
            If Itm.IsFirst Then
                Num += 1
            End If
        Next
        ' If length is more than the maximum, delete some
        If Num > 100 Then
            Dim NumToDelete As Integer = 2
            For Each Itm As clsLaceItem In UndoItems
                If Itm.IsFirst Then NumToDelete -= 1
                If NumToDelete > 0 Then
                    ' Selected is borrowed as the removal marker for RemoveAll.
                    Itm.Selected = True
                End If
            Next
            UndoItems.RemoveAll(Function(p) p.Selected = True)

        End If
    End Sub

    ''' <summary>
    ''' Reverses the most recent step. Any selection, rotation, paste or motif placement in progress
    ''' is cancelled first, and a motif placement also releases the cursor clip.
    ''' </summary>
    Public Sub CmUndo()
        If NumSelected() > 0 Then
            MovingActive = False
            UnselectAll()
        End If

        If turning Then
            turning = False
        End If
        If Pasting Then
            Pasting = False
        End If

        If Motifing Then
            Cursor.Clip = Nothing
            Motifing = False
        End If

        If UndoItems.Count = 0 Then
            Exit Sub
        End If

        Dim Itm As clsLaceItem
        Dim IsFirst As Boolean
        Dim SecondTime As Boolean

        SecondTime = False
        ' The walk starts at the newest entry and goes backward; it ends after handling the entry
        ' flagged IsFirst, or at the start of the list.
        Dim UIndex As Integer = UndoItems.Count - 1

        ' Clearing Selected first lets it serve as the marker of entries handled in this step.
        For Each UI As clsLaceItem In UndoItems
            UI.Selected = False
        Next

        Do
            Itm = UndoItems.Item(UIndex)
            Itm.Selected = False
            IsFirst = Itm.IsFirst


            ' If we are unstacking an add, then remove the item from Items
            If Itm.UndoType = modEnums.UndoType.UNDO_ADD Then
                Dim FoundItem As clsLaceItem = Nothing
                Dim FoundIDs As Integer = 0

                ' An added item is undone by deleting every item with the same ID, except those on
                ' locked layers; DeleteIt marks them for the RemoveAll below.
                For Each fi As clsLaceItem In Items
                    If Not Layers.Locked(fi.Layer) Then
                        If fi.ID = Itm.ID Then
                            fi.DeleteIt = True
                            FoundIDs += 1
                        End If
                    End If
                Next

                ' More than one match is reported, but all matches are still removed.
                If FoundIDs > 1 Then MsgBox("Found " & FoundIDs.ToString & " versions of ID " & Itm.ID.ToString)
                Items.RemoveAll(Function(p) p.DeleteIt = True)

            End If

            ' If we are unstacking a Delete then add the item back into Items
            If Itm.UndoType = modEnums.UndoType.UNDO_DELETE Then
                ' A deleted item comes back as a new clsLaceItem filled from the snapshot, unless
                ' its layer is locked.
                If Layers.Locked(Itm.Layer) = False Then
                    Dim I As New clsLaceItem(0)
                    I.CopyItem(Itm)
                    Items.Add(I)
                End If
            End If

            ' If we are unstacking a change, then copy one into the other
            If Itm.UndoType = modEnums.UndoType.UNDO_CHANGE Then

                ' A change is undone by swapping states: the live item takes the snapshot's state
                ' and the entry takes the live state, so the same entry can reapply the change on
                ' redo. IsFirst is set back afterwards to keep the step boundary.
                For Each fi As clsLaceItem In Items
                    If Not Layers.Locked(fi.Layer) Then
                        If fi.ID = Itm.ID Then
                            Dim I As New clsLaceItem(0)
                            I.CopyItem(fi)
                            I.UndoType = modEnums.UndoType.UNDO_CHANGE
                            fi.CopyItem(Itm)
                            Itm.CopyItem(I)
                            Itm.IsFirst = IsFirst
                        End If
                    End If
                Next
            End If

            Itm.Selected = True
            UIndex -= 1
        Loop While IsFirst = False AndAlso UIndex >= 0

        ' Handled entries move to RedoItems in their list order, so the step's IsFirst entry stays
        ' the oldest and cmRedo's backward walk ends on it. Example: undo entries A (first), B, C
        ' are handled as C, B, A and land in RedoItems as A, B, C.
        For Each UI As clsLaceItem In UndoItems
            If UI.Selected Then
                Dim RI As New clsLaceItem(0)
                RI.CopyItem(UI)
                RedoItems.Add(RI)
            End If
        Next
        UndoItems.RemoveAll(Function(p) p.Selected = True)

        ' The undo and redo commands are enabled according to whether entries remain in each list.
        UndoPossible = UndoItems.Count > 0
        CommandUndo.Enabled = UndoPossible
        RedoPossible = RedoItems.Count > 0
        CommandRedo.Enabled = RedoPossible

        screen.Refresh()

    End Sub

    ''' <summary>
    ''' Reapplies the most recently undone step, walking RedoItems backward in the same way CmUndo
    ''' walks UndoItems, then moves the handled entries back to UndoItems.
    ''' </summary>
    Public Sub cmRedo()
        If NumSelected() > 0 Then
            MovingActive = False
            UnselectAll()
        End If

        If turning Then
            turning = False
        End If
        If Pasting Then
            Pasting = False
        End If

        If Motifing Then
            Cursor.Clip = Nothing
            Motifing = False
        End If

        If RedoItems.Count = 0 Then
            Exit Sub
        End If

        Dim Itm As clsLaceItem

        Dim ISFirst As Boolean
        Dim UIndex As Integer = RedoItems.Count - 1

        For Each UI As clsLaceItem In RedoItems
            UI.Selected = False
        Next

        Do
            Itm = RedoItems.Item(UIndex)
            Itm.Selected = False
            ISFirst = Itm.IsFirst

            ' If we are re-stacking a delete, remove the item from Items
            If Itm.UndoType = modEnums.UndoType.UNDO_DELETE Then
                Dim FoundItem As clsLaceItem = Nothing

                ' For a redone delete, the last item in Items with the matching ID is removed.
                For Each fi As clsLaceItem In Items
                    If fi.ID = Itm.ID Then
                        FoundItem = fi
                    End If
                Next
                If FoundItem IsNot Nothing Then
                    Items.Remove(FoundItem)
                End If
            End If

            ' If we re-stacking a undo, add the item back into Items
            If Itm.UndoType = modEnums.UndoType.UNDO_ADD Then
                ' A redone add inserts a new item filled from the entry, carrying the ID it was
                ' first stored under.
                Dim I As New clsLaceItem(0)
                I.CopyItem(Itm)
                Items.Add(I)
            End If

            ' If we are re-stacking a change, then copy one into the other
            If Itm.UndoType = modEnums.UndoType.UNDO_CHANGE Then

                ' The same state swap as in CmUndo, so the entry again holds the pre-change state
                ' for a later undo.
                For Each fi As clsLaceItem In Items
                    If fi.ID = Itm.ID Then
                        Dim I As New clsLaceItem(0)
                        I.CopyItem(fi)
                        I.UndoType = modEnums.UndoType.UNDO_CHANGE
                        fi.CopyItem(Itm)
                        Itm.CopyItem(I)
                        Itm.IsFirst = ISFirst
                    End If
                Next
            End If

            Itm.Selected = True
            UIndex -= 1
        Loop While ISFirst = False AndAlso UIndex >= 0

        ' Entries return to UndoItems without going through SaveUndo, so RedoItems is not cleared
        ' and further redo steps stay available.
        For Each RI As clsLaceItem In RedoItems
            If RI.Selected Then
                Dim UI As New clsLaceItem(0)
                UI.CopyItem(RI)
                UndoItems.Add(UI)
            End If
        Next
        RedoItems.RemoveAll(Function(p) p.Selected = True)

        UndoPossible = UndoItems.Count > 0
        CommandUndo.Enabled = UndoPossible
        RedoPossible = RedoItems.Count > 0
        CommandRedo.Enabled = RedoPossible

        screen.Refresh()

    End Sub



End Class
