' Implements the document window's edit menu (undo, redo, cut, copy, paste, delete, duplicate,
' edit, select and recolour/resize), its close prompt, zoom and scroll sizing, and a reader for
' legacy curve records. Commands act on the shared Items list through each item's Selected flag,
' record changes with SaveUndo before or while applying them, and finish by refreshing the screen
' and the parent frmMain status bar. Copy fills the parent form's PasteItems with grid-relative
' copies. Paste either waits for a click on a rectangular grid or, on a polar grid, places them at
' once through DoPaste. Most commands end in CommandExecuted, which marks the document changed and
' updates the selection-dependent commands.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
Imports ABCpdf
Imports ExpTreeLib

Partial Public Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

    'Doc level values

    Public Sub LoadLegacyCurves(ByRef reader As BinaryReader)
        Dim Elem As ilsPoint
        Dim curve As clsLaceItem
        Dim header As New LaceCurveHeader
        Dim i As Integer
        Dim temp As Point
        temp = New Point

        header.NumElements = 0

        Do
            With header
                .NumElements = reader.ReadInt32
                .Colour = ReadColour(reader)
                .Width = reader.ReadInt32
                .Layer = reader.ReadInt32
                .Selected = reader.ReadBoolean
            End With
            If Not header.NumElements = -1 Then
                'new curve
                curve = New clsLaceItem(GUID)
                GUID += 1
                curve.Selected = False
                curve.Type = LaceItemType.LACEITEM_SUPERCURVE
                curve.Colour = header.Colour
                curve.Width = header.Width
                curve.Layer = header.Layer

                ' A count of 0 gives a curve with no elements, which is still added to Items.
                For i = 0 To header.NumElements - 1
                    temp = New Point
                    temp.X = reader.ReadInt32
                    temp.Y = reader.ReadInt32
                    curve.Elements.Add(New ilsPoint(temp))
                Next i

                Items.Add(curve)
            End If
        Loop Until header.NumElements = -1
    End Sub

    ''' <summary>
    ''' Consumes four bytes but builds the colour from the first three only; the fourth is read to
    ''' keep the stream aligned and then dropped. Color.FromArgb with three arguments gives full
    ''' opacity.
    ''' </summary>
    Public Function ReadColour(ByRef reader As BinaryReader) As Color
        Dim R As Byte
        Dim G As Byte
        Dim B As Byte
        Dim X As Byte

        R = reader.ReadByte
        G = reader.ReadByte
        B = reader.ReadByte
        X = reader.ReadByte

        Return (Color.FromArgb(R, G, B))

    End Function

    Public Sub SaveFile()
        MessageBoxEx.Show("Sorry, this function is not possible with the demo version of Lace 8", "Function Not Available", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The cast can fail if the MDI parent is not a frmMain, and the next line dereferences the
    ''' result directly.
    ''' </summary>
    Private Sub frmDocument_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim frm As frmMain
        ' Under Mono a closed MDI child has no ParentForm any more; MdiParent is still set.
        frm = TryCast(Me.MdiParent, frmMain)
        frm.lblStatusSelected.Text = ""
        Me.FormDeactivated()
    End Sub

    ''' <summary>
    ''' Asks only when DocumentChanged is set. Cancel keeps the form open; No closes without saving;
    ''' Yes on an unnamed document first asks the parent to save. If that returns False the close is
    ''' cancelled, and otherwise a name now set lets SaveFile run.
    ''' </summary>
    Private Sub frmDocument_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DocumentChanged Then
            Dim tdi = New TaskDialogInfo("Lace8", eTaskDialogIcon.Exclamation,
                                         My.Resources.Design_has_not_been_saved___,
                                         My.Resources.Document___ & FileName & My.Resources._has_changed_but_not_been_saved_yet___ & vbCrLf & vbCrLf & My.Resources.Would_you_like_to_save_the_changes___,
                                         eTaskDialogButton.Yes Or eTaskDialogButton.No Or eTaskDialogButton.Cancel)
            Dim result As eTaskDialogResult
            result = TaskDialog.Show(tdi)
            If result = eTaskDialogResult.Cancel Then
                e.Cancel = True
            ElseIf result = eTaskDialogResult.Yes Then
                If FileName = "" Then
                    If Not CType(MdiParent, frmMain).SaveDocument(Me) Then e.Cancel = True
                End If
                If FileName <> "" Then SaveFile()
            End If
        End If
    End Sub


#Region "Edit Menu commands"

    Private Sub CommandRedo_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandRedo.Executed
        cmRedo()
        Me.CommandExecuted()
    End Sub

    Private Sub CommandUndo_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandUndo.Executed
        CmUndo()
        Me.CommandExecuted()
    End Sub

    ''' <summary>
    ''' Cut is Copy followed by Delete on the same selection, so the clipboard is filled before the
    ''' selected items are removed and their undo records are saved.
    ''' </summary>
    Private Sub CommandCut_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandCut.Executed
        CommandCopy_Executed(sender, e)
        CommandDelete_Executed(sender, e)
        Me.CommandExecuted()
    End Sub

    ''' <summary>
    ''' Builds grid-relative copies of the selected items in the parent's PasteItems. It first finds
    ''' the top-left of the selection, snaps that point to the grid, and then offsets every copy by
    ''' minus the snapped point, so a later paste can place the group relative to a chosen grid
    ''' point.
    ''' </summary>
    Private Sub CommandCopy_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandCopy.Executed
        Dim i As clsLaceItem
        Dim frm As frmMain = TryCast(Me.ParentForm, frmMain)
        Dim TopLeft As Point, curpoint As Point
        Dim newitem As clsLaceItem
        ' 60000 acts as an upper bound for the minimum search; if nothing is selected, TopLeft
        ' stays at (60000, 60000) and PasteItems ends up empty.
        TopLeft = New Point(60000, 60000)
        frm.PasteItems.Clear()

        For Each i In Items
            If i.Selected Then
                If i.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                    curpoint = GetCurveTL(i)
                    TopLeft.X = System.Math.Min(curpoint.X, TopLeft.X)
                    TopLeft.Y = System.Math.Min(curpoint.Y, TopLeft.Y)
                Else
                    If i.StartPt.X < TopLeft.X Then TopLeft.X = i.StartPt.X
                    If i.StartPt.Y < TopLeft.Y Then TopLeft.Y = i.StartPt.Y
                    ' End points count only for these types and for any type numbered above rose
                    ' ground; for other types the start point alone sets the corner.
                    If i.Type = LaceItemType.LACEITEM_GIMP OrElse i.Type = LaceItemType.LACEITEM_CURVEDGIMP OrElse i.Type = LaceItemType.LACEITEM_LEAF _
                    OrElse i.Type > LaceItemType.LACEITEM_ROSEGROUND Then
                        If i.EndPt.X < TopLeft.X Then TopLeft.X = i.EndPt.X
                        If i.EndPt.Y < TopLeft.Y Then TopLeft.Y = i.EndPt.Y
                    End If
                End If
            End If
        Next
        Dim testpoint As Point
        testpoint = New Point(TopLeft)
        Dim XOFF As Single, YOFF As Single

        If Grid.Type <> GridType.Polar Then
            XOFF = screen.GetXF(Me) * 3 'e.g. 6 - grid = 2, 3 off max
            YOFF = screen.GetYF(Me) * 3 'e.g. 6 - grid = 2, 3 off max
            testpoint.X -= XOFF 'allows beyond closest grid point be rounded to grid
            testpoint.Y -= YOFF
        End If

        ' Snap is forced on and marked global only for this call and then restored, so copying
        ' always snaps regardless of the user's snap setting.
        If Grid.Type <> GridType.Polar Then
            Dim temp As Boolean
            'do snap
            temp = Grid.Snap 'store state
            Grid.Snap = True
            SnapIsGlobal = True
            'call snap to give grid point to rotate round in testpoint
            Call snap.SnapToGrid(Me, testpoint, False)
            SnapIsGlobal = False
            Grid.Snap = temp
        End If

        ' On a polar grid copies keep their absolute coordinates, because DoPaste later
        ' repositions them by angle and radial.
        If Grid.Type = GridType.Polar Then
            'no adjustment
            testpoint = New Point(0, 0)
        End If

        ' Worked example: a selection whose top-left is (130, 95) that snaps to (120, 90) is
        ' stored with every point shifted by (-120, -90).
        For Each i In Items
            If i.Selected Then
                'got selected item
                newitem = New clsLaceItem(0)
                newitem.CopyItem(i) 'note doesn't clone id, just everything else
                newitem.ID = 0 'set dodgy ID for unassociated item

                If newitem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                    For Each p As ilsPoint In newitem.Elements
                        p.Offset(-1 * testpoint.X, -1 * testpoint.Y)
                    Next p
                Else
                    newitem.StartPt.Offset(-1 * testpoint.X, -1 * testpoint.Y)
                    newitem.CtrlPt1.Offset(-1 * testpoint.X, -1 * testpoint.Y)
                    newitem.CtrlPt2.Offset(-1 * testpoint.X, -1 * testpoint.Y)
                    newitem.EndPt.Offset(-1 * testpoint.X, -1 * testpoint.Y)
                End If
                ' Clipboard copies are flagged Moving; DoPaste clears this flag on the items it
                ' places.
                newitem.Moving = True

                frm.PasteItems.Add(newitem)
            End If
        Next i

        frm.pastepossible = True
        ControlPressed = False

        'update selection state commands
        CommandExecuted()

    End Sub

    ''' <summary>
    ''' Places the clipboard contents on a polar grid. It clears any selection, asks for an angle
    ''' and radial step through frmPolarPaste, passes every point of each copy through ModForPaste,
    ''' and adds the results to Items as selected items with fresh GUIDs. Cancel returns before
    ''' anything changes, apart from DocumentChanged and the cleared selection.
    ''' </summary>
    Public Sub DoPaste()
        Dim frm As frmMain = TryCast(Me.ParentForm, frmMain)
        If frm Is Nothing Then Exit Sub
        If frm.PasteItems.Count = 0 Then Exit Sub
        ' The graphics object is disposed on both the cancel path and the normal path.
        Dim dc As Graphics = screen.CreateGraphics

        ControlPressed = False
        'on a paste, set doc changed
        DocumentChanged = True
        If NumSelected() > 0 Then
            MovingActive = False
            UnselectAll()
        End If

        'get polar angle
        Dim paste As New frmPolarPaste
        Dim angle As Double
        Dim radial As Integer

        With paste
            .selAngle = 30
            .selRadial = 0
            If .ShowDialog = DialogResult.Cancel Then
                dc.Dispose()
                Exit Sub
            Else
                'get values
                angle = .selAngle
                radial = .selRadial
            End If
        End With

        'create the coordinate system
        angle = angle * 2 * Math.PI / 360

        'fix all elements to the polar grid
        Dim newitem As clsLaceItem, tempitem As clsLaceItem
        Dim p As ilsPoint
        Dim first As Boolean
        first = True
        ' Each clipboard item is cloned again, so the same clipboard can be pasted repeatedly
        ' without the pasted items sharing points with it.
        For Each item In frm.PasteItems
            newitem = New clsLaceItem(item)
            newitem.ID = GUID
            GUID += 1
            If newitem.Type = LaceItemType.LACEITEM_SUPERCURVE Then
                For Each p In newitem.Elements
                    ModForPaste(p, angle, radial)
                Next p
            Else
                ' Control points are moved only for curved gimps; other types keep their control
                ' points unchanged.
                ModForPaste(newitem.StartPt, angle, radial)
                ModForPaste(newitem.EndPt, angle, radial)

                If newitem.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                    ModForPaste(newitem.CtrlPt1, angle, radial)
                    ModForPaste(newitem.CtrlPt2, angle, radial)
                End If
            End If
            newitem.Selected = True
            newitem.Moving = False

            Items.Add(newitem)
            ' The undo flag is True for the first pasted item only and False for the rest of this
            ' paste.
            SaveUndo(newitem, UndoType.UNDO_ADD, first)
            first = False
            'give some feedback
            newitem.DrawItem(Me, dc, LacePanel.RasterOps.R2_COPYPEN)
        Next item

        dc.Dispose()

        'repaint
        screen.Refresh()
        UpdateStatusBar()

    End Sub

    ''' <summary>
    ''' On rectangular grids this only switches into paste mode with the paste cursor; the items are
    ''' placed later, when the user picks a point. Polar grids paste immediately through the dialog
    ''' in DoPaste.
    ''' </summary>
    Private Sub CommandPaste_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandPaste.Executed
        If Grid.Type <> GridType.Polar Then
            If NumSelected() > 0 Then
                MovingActive = False
                UnselectAll()
            End If
            Pasting = True
            Dim frm As frmMain = TryCast(Me.ParentForm, frmMain)
            'change screen cursor
            SetPasteCursor()
            'allows the pasting of points at an individually selected point
            PastePoint = New Point(-1, -1)
        Else
            DoPaste()
        End If

        'update selection state commands
        CommandExecuted()

    End Sub

    ''' <summary>
    ''' Undo records are saved for every selected item before RemoveAll, because afterwards the
    ''' items are no longer in Items. The first flag is True only for the first record of this
    ''' delete.
    ''' </summary>
    Private Sub CommandDelete_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandDelete.Executed
        Dim Item As clsLaceItem, first As Boolean
        Dim frm As frmMain

        If NumSelected() = 0 Then Exit Sub
        first = True
        For Each Item In Items
            If Item.Selected Then
                SaveUndo(Item, UndoType.UNDO_DELETE, first)
                first = False
            End If
        Next Item
        Items.RemoveAll(Function(p) p.Selected = True)
        frm = TryCast(Me.ParentForm, frmMain)
        frm.SetStatusBarValues()
        screen.Refresh()

        'update selection state commands
        CommandExecuted()

    End Sub

    ''' <summary>
    ''' Selects items that duplicate an earlier item of the same type within a user-chosen distance,
    ''' checked per coordinate. Comparison runs against a cloned list so marks made during the scan
    ''' do not change Items until the end. It then copies the marks back by index and reports how
    ''' many were found.
    ''' </summary>
    Private Sub CommandSelectDuplicates_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandSelectDuplicates.Executed
        Dim frm As frmMain = TryCast(Me.ParentForm, frmMain)
        If frm Is Nothing Then Exit Sub
        Dim duplicate As New frmShowDuplicates
        Dim i As Integer
        'get the set range from the user
        With duplicate
            ' The dialog starts at a tolerance of 0, meaning exact coordinate matches only; the
            ' chosen value is held in i.
            .seldistance = 0

            'show the modal dlg, check result
            If .ShowDialog() = DialogResult.Cancel Then Exit Sub

            'process the chosen distance value
            i = .seldistance

        End With

        'deselect all pieces before selecting all duplicates
        If NumSelected() > 0 Then UnselectAll()

        Dim test1 As clsLaceItem
        Dim test2 As clsLaceItem = Nothing
        Dim found As Boolean
        ' This local GUID shadows the document's GUID counter inside this method and is not
        ' otherwise used here.
        Dim GUID As String = ""
        Dim count As Integer, index As Integer

        count = 0
        index = 0
        'make an empty collection to hold the items that will be deselected
        Dim NonSelected As New List(Of clsLaceItem)
        'clone list
        For Each It As clsLaceItem In Items
            test2 = New clsLaceItem(It)
            NonSelected.Add(test2)
        Next

        For Each test1 In Items
            'process only unselected items
            If Not test1.Selected Then
                'check test1 is a supported item type
                If test1.Type >= LaceItemType.LACEITEM_DOT And test1.Type <= LaceItemType.LACEITEM_CURVE Then
                    ' Only items after the current one are compared, so each pair is tested once.
                    ' A test2 already marked is skipped in later passes, so count is the number of
                    ' items marked as a copy of an earlier one. Three identical dots give a count
                    ' of 2.
                    For i1 As Integer = index + 1 To Items.Count - 1
                        test2 = NonSelected(i1)
                        'get an unselected item with same type
                        If Not test2.Selected Then
                            If test2.Type >= LaceItemType.LACEITEM_DOT And test2.Type <= LaceItemType.LACEITEM_CURVE Then
                                If test2.Type = test1.Type Then
                                    found = False
                                    Select Case test2.Type

                                        Case LaceItemType.LACEITEM_DOT, LaceItemType.LACEITEM_TALLY, LaceItemType.LACEITEM_ROSEGROUND

                                            ' Point items match on the start point alone. With i =
                                            ' 2, dots at (10, 10) and (12, 9) match, but (13, 10)
                                            ' does not.
                                            If Math.Abs(test1.StartPt.X - test2.StartPt.X) <= i AndAlso Math.Abs(test1.StartPt.Y - test2.StartPt.Y) <= i Then
                                                found = True
                                            End If

                                        Case LaceItemType.LACEITEM_GIMP, LaceItemType.LACEITEM_LEAF

                                            If Math.Abs(test1.StartPt.X - test2.StartPt.X) <= i AndAlso
                                               Math.Abs(test1.StartPt.Y - test2.StartPt.Y) <= i AndAlso
                                               Math.Abs(test1.EndPt.X - test2.EndPt.X) <= i AndAlso
                                               Math.Abs(test1.EndPt.Y - test2.EndPt.Y) <= i Then
                                                found = True
                                            End If
                                            ' Line-like items also match when reversed, with start
                                            ' against end and end against start.
                                            If Math.Abs(test1.EndPt.X - test2.StartPt.X) <= i AndAlso
                                               Math.Abs(test1.EndPt.Y - test2.StartPt.Y) <= i AndAlso
                                               Math.Abs(test1.StartPt.X - test2.EndPt.X) <= i AndAlso
                                               Math.Abs(test1.StartPt.Y - test2.EndPt.Y) <= i Then
                                                found = True
                                            End If

                                        Case LaceItemType.LACEITEM_CURVEDGIMP, LaceItemType.LACEITEM_FAN

                                            If Math.Abs(test1.StartPt.X - test2.StartPt.X) <= i AndAlso
                                               Math.Abs(test1.StartPt.Y - test2.StartPt.Y) <= i AndAlso
                                               Math.Abs(test1.EndPt.X - test2.EndPt.X) <= i AndAlso
                                               Math.Abs(test1.EndPt.Y - test2.EndPt.Y) <= i AndAlso
                                               Math.Abs(test1.CtrlPt1.X - test2.CtrlPt1.X) <= i AndAlso
                                               Math.Abs(test1.CtrlPt1.Y - test2.CtrlPt1.Y) <= i AndAlso
                                               Math.Abs(test1.CtrlPt2.X - test2.CtrlPt2.X) <= i AndAlso
                                               Math.Abs(test1.CtrlPt2.Y - test2.CtrlPt2.Y) <= i Then
                                                found = True
                                            End If
                                            ' In the reversed case the control points swap as
                                            ' well, so test1's second control point is compared
                                            ' with test2's first.
                                            If Math.Abs(test1.EndPt.X - test2.StartPt.X) <= i AndAlso
                                               Math.Abs(test1.EndPt.Y - test2.StartPt.Y) <= i AndAlso
                                               Math.Abs(test1.StartPt.X - test2.EndPt.X) <= i AndAlso
                                               Math.Abs(test1.StartPt.Y - test2.EndPt.Y) <= i AndAlso
                                               Math.Abs(test1.CtrlPt2.X - test2.CtrlPt1.X) <= i AndAlso
                                               Math.Abs(test1.CtrlPt2.Y - test2.CtrlPt1.Y) <= i AndAlso
                                               Math.Abs(test1.CtrlPt1.X - test2.CtrlPt2.X) <= i AndAlso
                                               Math.Abs(test1.CtrlPt1.Y - test2.CtrlPt2.Y) <= i Then
                                                found = True
                                            End If

                                    End Select

                                    If found Then
                                        test2.Selected = True
                                        count += 1
                                    End If
                                End If
                            End If
                        End If
                    Next i1
                End If
            End If
            index += 1
        Next

        'now deselect everything previously selected but not part of a couplet - reselect from new inclusive list
        index = 0
        ' Marks are copied back by position. Items that were not matched remain unselected,
        ' because the selection was cleared before the scan.
        For Each Item In NonSelected
            If Item.Selected Then
                Items(index).Selected = True
            End If
            index += 1
        Next

        TaskDialog.Show(New TaskDialogInfo("Lace8", eTaskDialogIcon.Information, count.ToString & My.Resources._Duplicates_Found__, My.Resources.Any_duplicate_items_have_been_selected__, eTaskDialogButton.OK))


        'bring total selected status bar item
        frm.SetStatusBarValues()
        screen.Refresh()
    End Sub

    ''' <summary>
    ''' Selects every item that reports itself selectable. When exactly one ends up selected, it
    ''' becomes EditItem for the Edit command.
    ''' </summary>
    Private Sub CommandSelectAll_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandSelectAll.Executed
        Dim Item As clsLaceItem, frm As frmMain
        For Each Item In Items
            Item.Selected = Item.IsSelectable(Me)
        Next Item
        If NumSelected() = 1 Then
            For Each Item In Items
                If Item.Selected Then EditItem = Item
            Next Item
        End If

        frm = TryCast(Me.ParentForm, frmMain)
        If frm Is Nothing Then Exit Sub
        frm.SetStatusBarValues()
        screen.Refresh()
    End Sub

    Private Sub CommandSelectAllLayer_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandSelectAllLayer.Executed
        Dim frm As frmMain
        Dim Item As clsLaceItem
        frm = TryCast(Me.ParentForm, frmMain)
        For Each Item In Items
            ' An item is selected only if it is on the current layer and selectable; all others
            ' are deselected by the same assignment.
            Item.Selected = Item.Layer = Layers.CurrentLayer AndAlso Item.IsSelectable(Me)
        Next Item
        If NumSelected() = 1 Then
            For Each Item In Items
                If Item.Selected Then EditItem = Item
            Next Item
        End If

        frm.SetStatusBarValues()
        screen.Refresh()
    End Sub

    Private Sub CommandSelectAllType_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandSelectAllType.Executed

        Dim frm As frmMain
        Dim Item As clsLaceItem
        frm = TryCast(Me.ParentForm, frmMain)
        For Each Item In Items
            ' Item types and the current tool are compared by their byte values, so a tool selects
            ' the items whose type enum has the same numeric value.
            Item.Selected = CByte(Item.Type) = CByte(CurrentTool) AndAlso Item.IsSelectable(Me)
        Next Item
        If NumSelected() = 1 Then
            For Each Item In Items
                If Item.Selected Then EditItem = Item
            Next Item
        End If

        frm.SetStatusBarValues()
        screen.Refresh()

    End Sub

    ''' <summary>
    ''' Adds a selected copy of each selected item and deselects the originals. On rectangular grids
    ''' the copy is shifted by the preference offsets scaled to screen units; on polar grids it goes
    ''' through ModForPaste with the preference angle and radial; supercurves use DuplicateCurve.
    ''' Copies are gathered in seldups and added after the loop, because adding to a List while a
    ''' For Each runs over it throws an exception.
    ''' </summary>
    Private Sub CommandDuplicate_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandDuplicate.Executed
        Dim frm As frmMain = TryCast(Me.ParentForm, frmMain)
        Dim dc As Graphics = CreateGraphics()
        Dim M As New Matrix(1, 0, 0, 1, AutoScrollPosition.X, AutoScrollPosition.Y)
        dc.Transform = M
        Dim UndoFlag As Boolean = True
        ' Offsets are in grid steps times 6 times the screen factor; with DupXOff = 2 and GetXF =
        ' 1 the shift is 12 units.
        Dim xOff As Integer = CInt(frm.gPrefs.DupXOff * 6 * screen.GetXF(Me))
        Dim yOff As Integer = CInt(frm.gPrefs.DupYOff * 6 * screen.GetYF(Me))
        Dim Angle As Double = frm.gPrefs.PolarDupAngle
        Angle = DegreeToRadian(Angle)
        'use corner test value from DuplicateCurve
        Dim cornertest As Single = CSng(600 * screen.GetXF(Me) + 720 * screen.GetYF(Me))

        Dim copy1 As clsLaceItem
        Dim seldups As New List(Of clsLaceItem)
        Dim IsCorner As Boolean
        Dim zone As Boolean
        For Each item In Items
            If item.Selected Then
                item.Selected = False
                copy1 = New clsLaceItem(GUID)
                copy1.CopyItem(item)
                copy1.ID = GUID
                GUID += 1
                copy1.Selected = True
                If copy1.Type <> LaceItemType.LACEITEM_SUPERCURVE Then
                    If Grid.Type <> GridType.Polar Then
                        'still don't want to move the stitch lace curves
                        IsCorner = True
                        zone = True
                        If Grid.Corner Then
                            ' With corner mode on, an item whose start X + Y exceeds the threshold
                            ' gets the X and Y offsets swapped. For example, start (800, 700) sums
                            ' to 1500 > 1320 and is shifted by (yOff, xOff).
                            If copy1.StartPt.X + copy1.StartPt.Y > cornertest Then
                                IsCorner = False
                            Else
                                IsCorner = True
                            End If
                        End If
                        If IsCorner Then
                            copy1.StartPt.Offset(xOff, yOff)
                            copy1.EndPt.Offset(xOff, yOff)
                            copy1.CtrlPt1.Offset(xOff, yOff)
                            copy1.CtrlPt2.Offset(xOff, yOff)
                        End If
                        If Not IsCorner Then
                            copy1.StartPt.Offset(yOff, xOff)
                            copy1.EndPt.Offset(yOff, xOff)
                            copy1.CtrlPt1.Offset(yOff, xOff)
                            copy1.CtrlPt2.Offset(yOff, xOff)
                        End If
                    Else
                        ModForPaste(copy1.StartPt, Angle, frm.gPrefs.PolarDupRadial)
                        ModForPaste(copy1.EndPt, Angle, frm.gPrefs.PolarDupRadial)

                        If item.Type = LaceItemType.LACEITEM_CURVEDGIMP Then
                            ModForPaste(copy1.CtrlPt1, Angle, frm.gPrefs.PolarDupRadial)
                            ModForPaste(copy1.CtrlPt2, Angle, frm.gPrefs.PolarDupRadial)
                        End If
                    End If
                Else
                    DuplicateCurve(copy1, xOff, yOff)
                End If

                ' Copies failing ItemValid are dropped without an undo record; the original stays
                ' deselected.
                If ItemValid(copy1) Then
                    copy1.DrawItem(Me, dc, LacePanel.RasterOps.R2_COPYPEN)
                    seldups.Add(copy1)
                    SaveUndo(copy1, UndoType.UNDO_ADD, UndoFlag)
                    UndoFlag = False
                End If
            End If
        Next item
        For Each nitem In seldups
            Items.Add(nitem)
        Next
        dc.Dispose()
        M.Dispose()
        frm.SetStatusBarValues()
        screen.Refresh()

    End Sub

    ''' <summary>
    ''' Only text items are edited here, through the add-text dialog filled from the item. An empty
    ''' result text or Cancel leaves the item unchanged. Otherwise the undo snapshot is saved before
    ''' any field is overwritten.
    ''' </summary>
    Private Sub CommandEdit_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandEdit.Executed
        Dim frm As frmMain
        Dim OKPressed As Boolean

        If EditItem Is Nothing Then Exit Sub
        frm = TryCast(Me.ParentForm, frmMain)

        'precursor to obj selection & dialogue
        If EditItem.Type = LaceItemType.LACEITEM_TEXT Then
            Dim addText As New Forms.FrmAddText
            addText.Doc = Me
            addText.Fmain = frm
            addText.Seltext = EditItem.Text.Trim
            addText.Selalign = EditItem.TextAlign
            addText.Selcolour = EditItem.Colour
            addText.Selfontname = EditItem.TextFontFace.Trim
            addText.Selfontsize = EditItem.Size
            ' Bold and italic are read from the font-style bit flags and later rebuilt from
            ' Regular, so any other style bits on the item are cleared.
            addText.Selfontbold = (EditItem.TextFontStyle And FontStyle.Bold) <> 0
            addText.Selfontitalic = (EditItem.TextFontStyle And FontStyle.Italic) <> 0
            ' Any non-zero text type counts as a watermark, and saving writes back 1 or 0.
            addText.Selwatermark = EditItem.TextType <> 0

            If addText.ShowDialog() = DialogResult.Cancel Then Exit Sub

            If addText.Seltext <> "" Then
                SaveUndo(EditItem, UndoType.UNDO_CHANGE, True)
                'Using output of frmAddText, modify item
                If addText.Selwatermark Then
                    EditItem.TextType = 1
                Else
                    EditItem.TextType = 0
                End If
                EditItem.Colour = addText.Selcolour
                EditItem.Size = CByte(addText.Selfontsize)
                EditItem.TextAlign = CByte(addText.Selalign)
                EditItem.Text = addText.Seltext
                EditItem.TextFontFace = addText.Selfontname
                EditItem.TextFontStyle = FontStyle.Regular
                If addText.Selfontbold Then
                    EditItem.TextFontStyle = EditItem.TextFontStyle Or FontStyle.Bold
                End If
                If addText.Selfontitalic Then
                    EditItem.TextFontStyle = EditItem.TextFontStyle Or FontStyle.Italic
                End If
                Me.CommandExecuted()
            End If
        End If

        screen.Refresh()
    End Sub

    ''' <summary>
    ''' Applies the slider value to every selected item. Rose grounds and tallies store it as Size,
    ''' which is a byte, so CByte throws OverflowException above 255; every other type stores it as
    ''' Width.
    ''' </summary>
    Private Sub CommandChangeSize_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandChangeSize.Executed
        Dim frm As frmMain, i As Integer, first As Boolean

        first = True
        frm = TryCast(Me.ParentForm, frmMain)

        For i = 1 To Items.Count
            If Items(i - 1).Selected Then
                SaveUndo(Items(i - 1), UndoType.UNDO_CHANGE, first)
                'change its size
                If Items(i - 1).Type = LaceItemType.LACEITEM_ROSEGROUND Or Items(i - 1).Type = LaceItemType.LACEITEM_TALLY Then
                    Items(i - 1).Size = CByte(frm.sliderPopupChangeSize.Value)
                Else
                    Items(i - 1).Width = frm.sliderPopupChangeSize.Value
                End If
                first = False
            End If
        Next i
        frm.sliderPopupChangeSize.Text = My.Resources.Size_Equals__ & CStr(frm.sliderPopupChangeSize.Value)
        screen.Refresh()

        'update selection state commands
        CommandExecuted()
    End Sub

    ''' <summary>
    ''' Colour is reset to OldColour before the undo snapshot, so the snapshot holds the last
    ''' committed colour rather than whatever Colour currently shows. Afterwards OldColour is
    ''' updated to the new colour.
    ''' </summary>
    Private Sub CommandChangeColour_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandChangeColour.Executed

        Dim frm As frmMain, i As Integer, first As Boolean

        first = True
        frm = TryCast(Me.ParentForm, frmMain)

        For i = 1 To Items.Count
            If Items(i - 1).Selected Then
                Items(i - 1).Colour = Items(i - 1).OldColour
                SaveUndo(Items(i - 1), UndoType.UNDO_CHANGE, first)
                'change its colour
                Items(i - 1).Colour = frm.cmdPopupChangeColour.SelectedColor
                Items(i - 1).OldColour = Items(i - 1).Colour
                first = False
            End If
        Next i
        screen.Refresh()

        'update selection state commands
        CommandExecuted()

    End Sub

    Private Sub CommandDeselectAll_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandDeselectAll.Executed
        Dim Item As clsLaceItem, frm As frmMain
        For Each Item In Items
            Item.Selected = False
        Next Item
        ' Clearing EditItem makes the Edit command return without action until something is
        ' selected again.
        EditItem = Nothing

        frm = TryCast(Me.ParentForm, frmMain)
        frm.SetStatusBarValues()
        screen.Refresh()

    End Sub

#End Region

    Public Sub UpdateStatusBar()
        Dim frm As frmMain = TryCast(Me.ParentForm, frmMain)

        frm.SetStatusBarValues()

    End Sub

    ''' <summary>
    ''' Besides clearing every selection flag, this resets DrawingTwists to 0 and the cursor to the
    ''' arrow, and refreshes the status bar. It does not clear EditItem.
    ''' </summary>
    Public Sub UnselectAll()
        Dim Item As clsLaceItem
        For Each Item In Items
            Item.Selected = False
        Next Item
        DrawingTwists = 0
        Cursor = Cursors.Arrow
        UpdateStatusBar()
    End Sub

    ''' <summary>
    ''' Counts selected items by a full scan, so it costs one pass over Items per call.
    ''' </summary>
    Public Function NumSelected() As Integer
        Dim count As Integer, Item As clsLaceItem
        count = 0
        For Each Item In Items
            If Item.Selected Then count += 1
        Next Item
        Return count
    End Function

    Private Sub CommandFindNext_Executed(ByVal sender As Object, ByVal e As System.EventArgs)
        MessageBoxEx.Show("Not implemented yet.")

        'update selection state commands
        CommandExecuted()
    End Sub

    Private Sub CommandReplace_Executed(ByVal sender As Object, ByVal e As System.EventArgs)
        MessageBoxEx.Show("Not implemented yet.")

        'update selection state commands
        CommandExecuted()
    End Sub

    ''' <summary>
    ''' Sets DocumentChanged unconditionally, so even a command that changed nothing marks the
    ''' document as unsaved.
    ''' </summary>
    Private Sub CommandExecuted()
        'generic method updates all changeable aspects when a command is executed
        'ensure assumes that command has been applied or could reasonably have an effect
        'on the state; if edit is disabled this doesn't matter, if a new command etc, then
        'need to set DocumentChanged

        DocumentChanged = True

        UpdateSelectionCommandsState()
    End Sub

    ''' <summary>
    ''' The handler acts only when the sender is a SliderItem; its value becomes the grid's
    ''' bold-line frequency and is shown in the slider's label.
    ''' </summary>
    Private Sub CommandBoldGridFreq_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandBoldGridFreq.Executed
        Dim obj As SliderItem, data As Integer
        obj = TryCast(sender, SliderItem)
        If obj Is Nothing Then Exit Sub
        data = obj.Value
        Grid.BoldFreq = data

        obj.Text = My.Resources.Bold_Line_Repeat__ & data.ToString

        screen.Refresh()
    End Sub

    ''' <summary>
    ''' Maps the slider in two linear pieces: values 0 to 99 give 25% to 99% (50 gives Fix(0.5 * 75
    ''' + 25) = 62%), and values from 100 up give 100% plus 4% per step (150 gives 300%, 200 gives
    ''' 500%).
    ''' </summary>
    Private Sub CommandZoom_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandZoom.Executed
        'zoom change
        Dim frm As frmMain = TryCast(Me.ParentForm, frmMain)
        If frm Is Nothing Then Exit Sub
        Dim zsc As SliderItem = frm.zoomSliderCtrl
        If zsc Is Nothing Then Exit Sub

        Dim data As Integer
        data = zsc.Value
        If data < 100 Then
            data = CInt(Fix((data / 100.0F) * 75 + 25))
        Else
            data = CInt(Fix(((data - 100) / 100.0F) * 400 + 100))
        End If

        CommandZoom.Text = data.ToString & "%"

        ' ScaleFactor must be set before SetAutoscrollValues, because the polar branch there reads
        ' the field directly.
        ScaleFactor = data / 100.0F

        'set autoscroll values
        SetAutoscrollValues(ScaleFactor)
        screen.Refresh()
        hRuler.Refresh()
        vRuler.Refresh()
    End Sub

    ''' <summary>
    ''' Sets the scrollable area for the given scale. Rectangular grids use 600 units in each
    ''' direction times the screen factor. Polar grids use half that width, with a height of 1200
    ''' times ScaleFactor times the grid ratio; with a ratio of 1 at 200% zoom that is 2400.
    ''' </summary>
    Public Sub SetAutoscrollValues(ByVal SF As Double)
        Dim h As Double

        If Grid.Type <> GridType.Polar Then
            'fixed values from the doc
            screen.AutoScrollMinSize = New Size(CInt(600 * screen.GetXF(Me) * SF), CInt(600 * screen.GetYF(Me) * SF))
        Else
            'for polar grid choose half the height constant & compute the height according to present grid ratio
            h = 1200.0# * ScaleFactor * Grid.PRatio
            screen.AutoScrollMinSize = New Size(CInt(300 * screen.GetXF(Me) * SF), CInt(h))
        End If

    End Sub

    ''' <summary>
    ''' Shows the current horizontal scroll offset in the position label on each scroll event.
    ''' </summary>
    Private Sub screen_Scroll(sender As Object, e As ScrollEventArgs) Handles screen.Scroll
        lblHPos.Text = screen.HorizontalScroll.Value.ToString
    End Sub
End Class
