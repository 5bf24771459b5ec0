' Handles the document window's ribbon commands and draws the selection highlights. The command
' handlers set shared state (the Grid settings, the Layers tables, CurrentTool and the zoom) and
' then usually call screen.Refresh, and often CommandExecuted, so the canvas is redrawn from that
' state. SetMenuChecks goes the other way and copies the state back into the ribbon's check marks.
' HighlightItems and HighlightCurve draw markers over selected items on a Graphics surface
' supplied by the caller. For fan items they use the cubic Bezier helpers to place a marker at the
' arc-length midpoint. A timer tick shows, in the main form's status bar, how long ago the
' document was last saved.
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D
Imports ABCpdf
Imports GL = GoldlikeBlur.BlurExtensions.GaussianBlur
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Threading

Partial Public Class frmDocument
	Inherits DevComponents.DotNetBar.Office2007Form

#Region "DotNetBar Ribbon Bar Click Handlers"

	' Bottom Ribbon Tabs

#Region "Home Bar"

	''' <summary>
	''' Showing or hiding the grid also decides whether the two fill tools can be used, since both
	''' need a visible, non-polar grid.
	''' </summary>
	Private Sub CommandShowGrid_Executed(sender As Object, e As EventArgs) Handles CommandShowGrid.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		Grid.Show = cmd.Checked

		' Enabled only when the grid is shown and the grid type is not Polar. Hiding the grid, or
		' using a polar grid, disables both fill commands.
		CommandToolFreehandFill.Enabled = (Grid.Show And Grid.Type <> modEnums.GridType.Polar)
		CommandToolFilledShape.Enabled = (Grid.Show And Grid.Type <> modEnums.GridType.Polar)

		' This runs whichever way the grid was toggled. If a fill tool is active, the tool and its
		' ribbon check go back to the single-select pointer, so the active tool is not one whose
		' command may have just been disabled.
		If CurrentTool = modEnums.ToolType.TOOL_FREEFILL Or CurrentTool = modEnums.ToolType.TOOL_FILL Then
			CommandToolSingleSelect.Checked = True
			CurrentTool = modEnums.ToolType.TOOL_POINTER
		End If

		screen.Refresh()
		CommandExecuted()
	End Sub

	''' <summary>
	''' The dot-size handlers only act when their item is being checked. Unchecking an item leaves
	''' Grid.DotSize as it was, but the canvas is still refreshed.
	''' </summary>
	Private Sub CommandTinyDots_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandTinyDots.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		If cmd.Checked = True Then Grid.DotSize = GridDotSize.Tiny
		screen.Refresh()
		CommandExecuted()
	End Sub

	Private Sub CommandStandardDots_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandStandardDots.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		If cmd.Checked = True Then Grid.DotSize = GridDotSize.Standard
		screen.Refresh()
		CommandExecuted()
	End Sub

	Private Sub CommandLargeDots_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandLargeDots.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		If cmd.Checked = True Then Grid.DotSize = GridDotSize.Large
		screen.Refresh()
		CommandExecuted()
	End Sub

	''' <summary>
	''' The line-type handlers follow the same pattern as the dot sizes: only a newly checked item
	''' changes Grid.Lines.
	''' </summary>
	Private Sub CommandNoLines_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandNoLines.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		If cmd.Checked = True Then Grid.Lines = GridLineType.None
		screen.Refresh()
		CommandExecuted()
	End Sub

	Private Sub CommandStandardLines_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandStandardLines.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		If cmd.Checked = True Then Grid.Lines = GridLineType.Normal
		screen.Refresh()
		CommandExecuted()
	End Sub

	Private Sub CommandTambourLines_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandTambourLines.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		If cmd.Checked = True Then Grid.Lines = GridLineType.Tambour
		screen.Refresh()
		CommandExecuted()
	End Sub

	''' <summary>
	''' The wheel moves a 0-200 zoom value in steps of 5 and then scrolls the canvas so the zoom
	''' centres on the mouse position. The current zoom percentage (ScaleFactor * 100) is first
	''' mapped onto that 0-200 range: 25-100% maps to 0-100 and 100-500% maps to 100-200.
	''' </summary>
	Public Sub frmDocument_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
		' Deal with the mouse wheel being rotated when over the form
		Dim CurrZoom As Integer = CInt(Math.Truncate(ScaleFactor * 100))
		If CurrZoom < 100 Then
			' Example: ScaleFactor 0.5 gives 50, and (50 - 25) * 100 / 75 = 33.3, which is stored
			' as 33. The division produces a Double, which is rounded when it is assigned to the
			' Integer.
			CurrZoom = (CurrZoom - 25) * 100 / 75
		ElseIf CurrZoom > 100 Then
			' Example: ScaleFactor 2.5 gives 250, and (250 - 100) * 100 / 400 = 37.5. CInt rounds
			' that to 38 (banker's rounding), giving 138.
			CurrZoom = CInt((CurrZoom - 100) * 100 / 400) + 100
		End If

		Dim mousepos As New Point(e.X, e.Y)
		' The global position of the mouse is taken before the zoom changes, so ZoomToPoint can
		' work from the point that was under the cursor at the old scale.
		Dim globalpoint As New Point(mousepos) : screen.ToGlobal(globalpoint)

		' Layout is suspended and the zooming flag is set for the whole zoom step. Both are
		' undone, and the canvas is refreshed, once at the end.
		Me.SuspendLayout()
		zooming = True

		' Each wheel event moves the value by exactly 5, whatever the size of e.Delta. Nothing
		' happens once the value is already at 0 (or at 200 for the branch below).
		If e.Delta < 0 Then
			If CurrZoom > 0 Then
				CurrZoom -= 5
				' The result is clamped so it never goes below 0.
				If CurrZoom < 0 Then CurrZoom = 0
				CommandZoom.SetValue("Value", CurrZoom)
				CommandZoom.Execute()
				ZoomToPoint(mousepos, globalpoint)
			End If
		End If

		If e.Delta > 0 Then
			If CurrZoom < 200 Then
				CurrZoom += 5
				' The result is clamped so it never goes above 200.
				If CurrZoom > 200 Then CurrZoom = 200
				CommandZoom.SetValue("Value", CurrZoom)
				CommandZoom.Execute()
				ZoomToPoint(mousepos, globalpoint)
			End If
		End If

		zooming = False
		Me.ResumeLayout()
		screen.Refresh()
	End Sub

	''' <summary>
	''' Sets the canvas scroll position from a point on the control (screenpoint) and the global
	''' point captured before the zoom. Example: ScaleFactor 2 gives factor 3. With screenpoint
	''' (100, 50) and mousepoint (900, 600), X = (900 - 300) / 3 = 200 and Y = (600 - 150) / 3 =
	''' 150.
	''' </summary>
	Public Sub ZoomToPoint(screenpoint As Point, mousepoint As Point)
		Dim screenpos As New Point(screenpoint)

		Dim factor As Single = 6 / ScaleFactor
		' In review mode, factor is fixed at 12 and ScaleFactor is ignored.
		If Reviewing = True Then factor = 12 ' Assumes we are doing at least 200% zoom for this facility to be used

		' screenpos holds Integers, so each scaled coordinate is rounded when it is stored.
		screenpos.X = screenpos.X * factor
		screenpos.Y = screenpos.Y * factor

		Dim X As Integer = mousepoint.X - screenpos.X
		Dim Y As Integer = mousepoint.Y - screenpos.Y

		' The division by factor undoes the scaling. X and Y are Integers, so the result is
		' rounded again.
		X = X / factor
		Y = Y / factor

		screen.AutoScrollPosition = New Point(X, Y)
	End Sub

	''' <summary>
	''' Copies the current Grid, layer, ruler, background and tool state into the ribbon's check
	''' marks. It is used after ground changes so exactly one ground item shows as checked.
	''' </summary>
	Private Sub SetMenuChecks()
		CommandShowGrid.Checked = Grid.Show
		CommandTinyDots.Checked = Grid.DotSize = GridDotSize.Tiny
		CommandStandardDots.Checked = Grid.DotSize = GridDotSize.Standard
		CommandLargeDots.Checked = Grid.DotSize = GridDotSize.Large
		CommandNoLines.Checked = Grid.Lines = GridLineType.None
		CommandStandardLines.Checked = Grid.Lines = GridLineType.Normal
		CommandTambourLines.Checked = Grid.Lines = GridLineType.Tambour
		CommandBasicGround.Checked = Grid.Ground = GridGround.Basic
		CommandHoneycombGround.Checked = Grid.Ground = GridGround.Honeycomb
		CommandRosegroundGround.Checked = Grid.Ground = GridGround.Roseground
		CommandFlandersGround.Checked = Grid.Ground = GridGround.Flanders
		CommandKatGround.Checked = Grid.Ground = GridGround.Kat
		CommandSnapToGrid.Checked = Grid.Snap
		CommandShowGridOnTop.Checked = Grid.ShowOnTop
		' The lock check is inverted: checked means the current layer is unlocked. This matches
		' CommandLayerLock_Executed, which stores Not cmd.Value.
		CommandLayerLock.Checked = Not Layers.Locked(CInt(Layers.CurrentLayer))
		CommandLayerOn.Checked = Layers.Active(CInt(Layers.CurrentLayer))
		CommandUseLayerColours.Checked = Layers.UseLayerColours
		CommandShowGuidelines.Checked = Grid.ShowGuidelines
		CommandShowRulers.Checked = RulerPrefs.RulersVisible
		CommandRulerCMorInch.Checked = RulerPrefs.RulerCMorInch = modEnums.RulerScale.INCH
		CommandBackgroundOn.Checked = background.visible
		CommandToolBackgroundAdjustMode.Checked = (CurrentTool = modEnums.ToolType.TOOL_BGADJUST)
	End Sub

	''' <summary>
	''' The ground handlers set Grid.Ground unconditionally. They then call SetMenuChecks, which
	''' clears the checks on the other ground items.
	''' </summary>
	Private Sub CommandBasicGround_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandBasicGround.Executed
		Grid.Ground = GridGround.Basic
		SetMenuChecks()
		screen.Refresh()
		CommandExecuted()
	End Sub

	Private Sub CommandHoneycombGround_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandHoneycombGround.Executed
		Grid.Ground = GridGround.Honeycomb
		SetMenuChecks()
		screen.Refresh()
		CommandExecuted()
	End Sub

	Private Sub CommandRosegroundGround_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandRosegroundGround.Executed
		Grid.Ground = GridGround.Roseground
		SetMenuChecks()
		screen.Refresh()
		CommandExecuted()
	End Sub

	Private Sub CommandFlandersGround_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandFlandersGround.Executed
		Grid.Ground = GridGround.Flanders
		SetMenuChecks()
		screen.Refresh()
		CommandExecuted()
	End Sub

	Private Sub CommandKatGround_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandKatGround.Executed
		Grid.Ground = GridGround.Kat
		SetMenuChecks()
		screen.Refresh()
		CommandExecuted()
	End Sub

	''' <summary>
	''' This handler only stores the snap flag. It does not redraw and does not call
	''' CommandExecuted.
	''' </summary>
	Private Sub CommandSnapToGrid_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandSnapToGrid.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		Grid.Snap = cmd.Checked
	End Sub

	''' <summary>
	''' Changing this setting redraws the canvas but does not call CommandExecuted.
	''' </summary>
	Private Sub CommandShowGridOnTop_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandShowGridOnTop.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		Grid.ShowOnTop = cmd.Checked
		screen.Refresh()
	End Sub

	Private Sub CommandShowGuidelines_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandShowGuidelines.Executed
		Dim cmd As DevComponents.DotNetBar.CheckBoxItem = TryCast(sender, DevComponents.DotNetBar.CheckBoxItem)

		Grid.ShowGuidelines = cmd.Checked
		screen.Refresh()
	End Sub

	''' <summary>
	''' The colour handlers change a colour only when the sender is a ColorPickerDropDown.
	''' CommandExecuted and the refresh still run when it is not, and here they run in the opposite
	''' order from the grid handlers above.
	''' </summary>
	Private Sub CommandGuidelineColour_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandGuidelineColour.Executed
		If TypeOf (sender) Is DevComponents.DotNetBar.ColorPickerDropDown Then
			Dim cmd As DevComponents.DotNetBar.ColorPickerDropDown = TryCast(sender, DevComponents.DotNetBar.ColorPickerDropDown)
			Grid.GuidelineColor = cmd.SelectedColor
		End If
		CommandExecuted()
		screen.Refresh()
	End Sub

	Private Sub CommandGridDotColour_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandGridDotColour.Executed
		If TypeOf (sender) Is DevComponents.DotNetBar.ColorPickerDropDown Then
			Dim cmd As DevComponents.DotNetBar.ColorPickerDropDown = TryCast(sender, DevComponents.DotNetBar.ColorPickerDropDown)
			Grid.DotColor = cmd.SelectedColor
		End If
		CommandExecuted()
		screen.Refresh()
	End Sub

	Private Sub CommandGridLineColour_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandGridLineColour.Executed
		If TypeOf (sender) Is DevComponents.DotNetBar.ColorPickerDropDown Then
			Dim cmd As DevComponents.DotNetBar.ColorPickerDropDown = TryCast(sender, DevComponents.DotNetBar.ColorPickerDropDown)
			Grid.LineColor = cmd.SelectedColor
		End If
		CommandExecuted()
		screen.Refresh()
	End Sub

	Private Sub CommandGridHighlightColour_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandGridHighlightColour.Executed
		If TypeOf (sender) Is DevComponents.DotNetBar.ColorPickerDropDown Then
			Dim cmd As DevComponents.DotNetBar.ColorPickerDropDown = TryCast(sender, DevComponents.DotNetBar.ColorPickerDropDown)
			Grid.HighlightColor = cmd.SelectedColor
		End If
		CommandExecuted()
		screen.Refresh()
	End Sub

	Private Sub CommandGridBackgroundColour_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandGridBackgroundColour.Executed
		If TypeOf (sender) Is DevComponents.DotNetBar.ColorPickerDropDown Then
			Dim cmd As DevComponents.DotNetBar.ColorPickerDropDown = TryCast(sender, DevComponents.DotNetBar.ColorPickerDropDown)
			Grid.BackgroundColor = cmd.SelectedColor
		End If
		CommandExecuted()
		screen.Refresh()
	End Sub

	Private Sub CommandLayerColour_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandLayerColour.Executed
		If TypeOf (sender) Is DevComponents.DotNetBar.ColorPickerDropDown Then
			Dim cmd As DevComponents.DotNetBar.ColorPickerDropDown = TryCast(sender, DevComponents.DotNetBar.ColorPickerDropDown)
			' The colour is stored for the current layer only.
			Layers.Colour(CInt(Layers.CurrentLayer)) = cmd.SelectedColor
		End If
		CommandExecuted()
		screen.Refresh()
	End Sub

	''' <summary>
	''' The Grid value is only read from a SwitchButtonItem sender. Any other sender leaves
	''' UseLayerColours unchanged.
	''' </summary>
	Private Sub CommandUseLayerColours_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandUseLayerColours.Executed
		If TypeOf (sender) Is DevComponents.DotNetBar.SwitchButtonItem Then
			Dim cmd As DevComponents.DotNetBar.SwitchButtonItem = TryCast(sender, DevComponents.DotNetBar.SwitchButtonItem)
			Layers.UseLayerColours = cmd.Value
		End If
		CommandExecuted()
		screen.Refresh()
	End Sub

	''' <summary>
	''' Switches the current layer. If items are selected, it first asks whether to move them to the
	''' new layer as well.
	''' </summary>
	Private Sub CommandLayer_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandLayer.Executed
		Dim thetext As String = Me.Text
		Dim movingitems As Boolean = False

		If NumSelected() > 0 Then
			Dim result As eTaskDialogResult
			result = TaskDialog.Show(New TaskDialogInfo("Lace8",
														eTaskDialogIcon.Information,
														My.Resources.Change_Layer__,
														My.Resources.Do_you_want_to_change_the_layer_of_the___ & NumSelected() & My.Resources._selected_items_to_the_new_layer___,
														eTaskDialogButton.Yes Or eTaskDialogButton.No Or eTaskDialogButton.Cancel))
			' Cancel stops before anything changes. No changes the layer but leaves the selected
			' items where they are.
			If result = eTaskDialogResult.Cancel Then Exit Sub
			If result = eTaskDialogResult.Yes Then movingitems = True
		End If

		Dim cmd As DevComponents.DotNetBar.ComboBoxItem = TryCast(sender, DevComponents.DotNetBar.ComboBoxItem)
		If cmd IsNot Nothing Then
			If cmd.SelectedItem IsNot Nothing Then
				' The layer index is taken from the combo's position in its list. It is only
				' applied when an item is actually selected there.
				Layers.CurrentLayer = CByte(cmd.SelectedIndex)
			End If
		End If

		' This runs after CurrentLayer has been updated, so the selected items receive the newly
		' chosen layer. If the sender was not a combo box, they are assigned the unchanged current
		' layer.
		If movingitems Then
			For Each aLaceItem As clsLaceItem In Items
				If aLaceItem.Selected Then aLaceItem.Layer = Layers.CurrentLayer
			Next
		End If

		SetupLayersDetailsInToolbar()

		screen.Refresh()

	End Sub

	Private Sub CommandLayerLock_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandLayerLock.Executed
		Dim cmd As DevComponents.DotNetBar.SwitchButtonItem = TryCast(sender, DevComponents.DotNetBar.SwitchButtonItem)

		' The switch shows "unlocked", so its value is negated before being stored as the lock
		' flag.
		Layers.Locked(CInt(Layers.CurrentLayer)) = Not cmd.Value
	End Sub

	Private Sub CommandLayerOn_Executed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandLayerOn.Executed
		Dim cmd As DevComponents.DotNetBar.SwitchButtonItem = TryCast(sender, DevComponents.DotNetBar.SwitchButtonItem)

		Layers.Active(CInt(Layers.CurrentLayer)) = cmd.Value
		screen.Refresh()
	End Sub

#End Region

#Region "Drawing and Selection Tools"

	''' <summary>
	''' For each selected item, draws position, end and control markers in screen coordinates.
	''' Ungrouped items use a colour that contrasts with the grid background; items with a GroupID
	''' use red.
	''' </summary>
	Public Sub HighlightItems(ByRef canvas As Graphics)
		Dim workingpoint As New Point
		Dim thindash() As Single = {3, 3}
		' farthestpoint is twice the scale factor, and a scale of 0 is treated as 1. It sets the
		' size of dot frames and picture handles.
		Dim farthestpoint As Single = ScaleFactor
		If farthestpoint = 0 Then farthestpoint = 1
		farthestpoint *= 2
		Dim BGcolour As Integer = Grid.BackgroundColor.ToArgb
		' XOR with &HFFFFFF inverts the RGB bits and keeps alpha. Example: an opaque white
		' background, FFFFFFFF, gives FF000000, opaque black.
		BGcolour = BGcolour Xor &HFFFFFF

		Dim whitedash As New Pen(Color.FromArgb(BGcolour), 1) : whitedash.DashStyle = DashStyle.Dot
		Dim reddash As New Pen(Color.Red, 1) : reddash.DashStyle = DashStyle.Dot
		Dim whitesolid As New Pen(Color.FromArgb(BGcolour), 1)
		Dim whitesolidbrush As New SolidBrush(Color.FromArgb(BGcolour))
		Dim redsolid As New Pen(Color.Red, 1)
		Dim redsolidbrush As New SolidBrush(Color.Red)

		For Each aLaceItem As clsLaceItem In Items
			If aLaceItem.Selected Then

				' The screen conversion below is applied to tmpItem, built from the selected item,
				' and never to aLaceItem itself.
				Dim tmpItem As New clsLaceItem(aLaceItem)

				If tmpItem.Type <> modEnums.LaceItemType.LACEITEM_SUPERCURVE Then ' Do not highlight Curves

					screen.ToScreen(Me, tmpItem.StartPt, False)
					screen.ToScreen(Me, tmpItem.EndPt, False)

					' For shapes, the screen start point is saved in workingpoint for the
					' construction line. The start marker is then moved to the X midpoint of start
					' and end, except for rotated squares. Example: start (10, 20) and end (30,
					' 40) put the marker at (20, 20).
					If aLaceItem.Type = modEnums.LaceItemType.LACEITEM_SHAPE Then
						workingpoint = tmpItem.StartPt
						If tmpItem.Shape <> modEnums.ShapeType.SHAPE_ROTSQUARE Then tmpItem.StartPt.X = (tmpItem.StartPt.X + tmpItem.EndPt.X) / 2
					End If
					' Curved gimps get a circle at the start point. Text and pictures get frames.
					' Shapes get a filled square. Dots get a frame sized by farthestpoint. Every
					' other type gets an 8-pixel square.
					If aLaceItem.Type <> modEnums.LaceItemType.LACEITEM_CURVEDGIMP Then
						If aLaceItem.Type <> modEnums.LaceItemType.LACEITEM_TEXT And aLaceItem.Type <> modEnums.LaceItemType.LACEITEM_PICTURE Then
							If aLaceItem.Type = modEnums.LaceItemType.LACEITEM_SHAPE Then
								screen.GDI_FillRectangle(canvas, If(tmpItem.GroupID = "", whitesolidbrush, redsolidbrush), tmpItem.StartPt.X - 4, tmpItem.StartPt.Y - 4, 8, 8, LacePanel.RasterOps.R2_COPYPEN)
							Else
								If tmpItem.Type = modEnums.LaceItemType.LACEITEM_DOT Then
									' Example: ScaleFactor 1.5 gives farthestpoint 3, so the frame
									' starts 4 pixels left of and above the dot and is 8 by 8.
									Dim rectFDot As New RectangleF(tmpItem.StartPt.X - farthestpoint - 1, tmpItem.StartPt.Y - farthestpoint - 1, (farthestpoint * 2) + 2, (farthestpoint * 2) + 2)
									screen.GDI_DrawRectangle(canvas, If(tmpItem.GroupID = "", whitesolid, redsolid), New Rectangle(rectFDot.Left, rectFDot.Top, rectFDot.Width, rectFDot.Height), LacePanel.RasterOps.R2_COPYPEN)
								Else
									screen.GDI_DrawRectangle(canvas, If(tmpItem.GroupID = "", whitesolid, redsolid), New Rectangle(tmpItem.StartPt.X - 4, tmpItem.StartPt.Y - 4, 8, 8), LacePanel.RasterOps.R2_COPYPEN)
								End If
							End If
						Else
							If tmpItem.Type = modEnums.LaceItemType.LACEITEM_PICTURE Then
								' The handle diameter is 6 * farthestpoint + 1. Example:
								' ScaleFactor 1 gives 2 * 6 + 1 = 13 pixels. A handle circle is
								' drawn centred on each of the picture's four corners.
								Dim tmpBuff As Double = (farthestpoint * 6) + 1
								Dim tmpRect As New Rectangle(tmpItem.StartPt.X, tmpItem.StartPt.Y, tmpItem.EndPt.X - tmpItem.StartPt.X, tmpItem.EndPt.Y - tmpItem.StartPt.Y)
								' The dashed frame sits 3 pixels outside the picture bounds on
								' every side, so it does not cover the picture's edge.
								tmpRect.Inflate(3, 3)
								screen.GDI_FrameRectangle(canvas, tmpRect, If(tmpItem.GroupID = "", Color.Black, Color.Red), 1, LacePanel.PenStyles.PS_DASH, LacePanel.RasterOps.R2_COPYPEN)
								tmpRect = New Rectangle(tmpItem.StartPt.X - (tmpBuff / 2), tmpItem.StartPt.Y - (tmpBuff / 2), tmpBuff, tmpBuff)
								screen.GDI_DrawAndFrameEllipse(canvas, Pens.Black, Color.White, tmpRect, LacePanel.RasterOps.R2_COPYPEN)
								tmpRect = New Rectangle(tmpItem.EndPt.X - (tmpBuff / 2), tmpItem.StartPt.Y - (tmpBuff / 2), tmpBuff, tmpBuff)
								screen.GDI_DrawAndFrameEllipse(canvas, Pens.Black, Color.White, tmpRect, LacePanel.RasterOps.R2_COPYPEN)
								tmpRect = New Rectangle(tmpItem.EndPt.X - (tmpBuff / 2), tmpItem.EndPt.Y - (tmpBuff / 2), tmpBuff, tmpBuff)
								screen.GDI_DrawAndFrameEllipse(canvas, Pens.Black, Color.White, tmpRect, LacePanel.RasterOps.R2_COPYPEN)
								tmpRect = New Rectangle(tmpItem.StartPt.X - (tmpBuff / 2), tmpItem.EndPt.Y - (tmpBuff / 2), tmpBuff, tmpBuff)
								screen.GDI_DrawAndFrameEllipse(canvas, Pens.Black, Color.White, tmpRect, LacePanel.RasterOps.R2_COPYPEN)
							Else
								' Text is framed with the rectangle that clsLaceItem.GetTextRect
								' computes for tmpItem on this canvas.
								Dim rectText As TRect = clsLaceItem.GetTextRect(Me, canvas, tmpItem, "")
								screen.GDI_DrawRectangle(canvas, If(tmpItem.GroupID = "", whitedash, reddash), rectText.ToRectangle, LacePanel.RasterOps.R2_COPYPEN)
							End If
						End If
					Else
						screen.GDI_DrawEllipse(canvas, If(tmpItem.GroupID = "", whitesolid, redsolid), New Rectangle(tmpItem.StartPt.X - 4, tmpItem.StartPt.Y - 4, 8, 8), LacePanel.RasterOps.R2_COPYPEN)
					End If

					' Draw an Endpoint if required
					If aLaceItem.Type = modEnums.LaceItemType.LACEITEM_LEAF OrElse
						aLaceItem.Type = modEnums.LaceItemType.LACEITEM_GIMP OrElse
						aLaceItem.Type = modEnums.LaceItemType.LACEITEM_CURVEDGIMP OrElse
						aLaceItem.Type = modEnums.LaceItemType.LACEITEM_FAN OrElse
						aLaceItem.Type = modEnums.LaceItemType.LACEITEM_SHAPE OrElse
						aLaceItem.Type = modEnums.LaceItemType.LACEITEM_ARROW Then

						' Curved gimps mark their end with a circle, and only when the end differs
						' from the start, so a single circle is drawn when the two coincide.
						If aLaceItem.Type <> modEnums.LaceItemType.LACEITEM_CURVEDGIMP Then
							screen.GDI_DrawRectangle(canvas, If(tmpItem.GroupID = "", whitesolid, redsolid), New Rectangle(tmpItem.EndPt.X - 4, tmpItem.EndPt.Y - 4, 8, 8), LacePanel.RasterOps.R2_COPYPEN)
						Else
							If tmpItem.EndPt.X <> tmpItem.StartPt.X OrElse tmpItem.StartPt.Y <> tmpItem.EndPt.Y Then
								screen.GDI_DrawEllipse(canvas, If(tmpItem.GroupID = "", whitesolid, redsolid), New Rectangle(tmpItem.EndPt.X - 4, tmpItem.EndPt.Y - 4, 8, 8), LacePanel.RasterOps.R2_COPYPEN)
							End If
						End If


					End If

					' Draw a Construction Line if required
					If aLaceItem.Type = modEnums.LaceItemType.LACEITEM_SHAPE Then
						' The line runs from the end point to the midpoint of the original start
						' (workingpoint) and the end. With the example above, that is from (30,
						' 40) to (20, 30).
						screen.GDI_DrawLine(canvas, If(tmpItem.GroupID = "", whitedash, reddash), tmpItem.EndPt, New Point((workingpoint.X + tmpItem.EndPt.X) / 2, (workingpoint.Y + tmpItem.EndPt.Y) / 2), LacePanel.RasterOps.R2_COPYPEN, LacePanel.PenStyles.PS_SOLID)
					End If

					' Draw the Control Points if required
					If aLaceItem.Type = modEnums.LaceItemType.LACEITEM_FAN Then
						' The midpoint marker is drawn only when SetFanControlPoints returns True.
						' It is placed at half the curve's arc length, not at t = 0.5, which can
						' differ on an uneven curve.
						If tmpItem.SetFanControlPoints(Me, tmpItem, ScaleFactor) Then
							Dim DistSoFar As Double = BezLength(tmpItem)
							DistSoFar = DistSoFar / 2
							Dim MidT As Double = BezPoint(DistSoFar, tmpItem)
							Dim MidX As Double = Bezier(MidT, tmpItem.StartPt.X, tmpItem.CtrlPt1.X, tmpItem.CtrlPt2.X, tmpItem.EndPt.X)
							Dim MidY As Double = Bezier(MidT, tmpItem.StartPt.Y, tmpItem.CtrlPt1.Y, tmpItem.CtrlPt2.Y, tmpItem.EndPt.Y)
							screen.GDI_DrawEllipse(canvas, If(tmpItem.GroupID = "", whitesolid, redsolid), New Rectangle(MidX - 4, MidY - 4, 8, 8), LacePanel.RasterOps.R2_COPYPEN)
						End If
					End If

				Else

					' Supercurves skip all of the markers above and get node markers from
					' HighlightCurve instead.
					HighlightCurve(canvas, aLaceItem)
				End If
			End If
		Next
		whitedash.Dispose() : reddash.Dispose() : whitesolid.Dispose() : redsolid.Dispose()
		whitesolidbrush.Dispose() : redsolidbrush.Dispose()
	End Sub

	''' <summary>
	''' Approximates the arc length of the cubic Bezier by adding up straight chords. The first
	''' chord runs from the start straight to the point at t = 0.05, and later samples are 1/300
	''' apart. A final chord to EndPt covers whatever the floating-point loop did not reach.
	''' </summary>
	Public Function BezLength(ByVal Item As clsLaceItem) As Double
		Dim chord As Double
		Dim DistSoFar As Double = 0
		Dim XC As Double = Item.StartPt.X
		Dim YC As Double = Item.StartPt.Y
		Dim XT, YT, XN, YN As Double
		For t = 0.05 To 1 Step 1 / 300
			XT = Bezier(t, Item.StartPt.X, Item.CtrlPt1.X, Item.CtrlPt2.X, Item.EndPt.X)
			YT = Bezier(t, Item.StartPt.Y, Item.CtrlPt1.Y, Item.CtrlPt2.Y, Item.EndPt.Y)
			XN = XT - XC
			YN = YT - YC
			If XN = 0 AndAlso YN = 0 Then
				chord = 0
			Else
				chord = Math.Sqrt((XN * XN) + (YN * YN))
			End If
			DistSoFar += chord
			XC = XT : YC = YT
		Next
		XT = Item.EndPt.X : YT = Item.EndPt.Y
		XN = XT - XC
		YN = YT - YC
		If XN = 0 AndAlso YN = 0 Then
			chord = 0
		Else
			chord = Math.Sqrt((XN * XN) + (YN * YN))
		End If
		DistSoFar += chord
		Return DistSoFar
	End Function

	''' <summary>
	''' Evaluates the cubic in Bernstein form: (1-t)^3*P0 + 3(1-t)^2*t*P1 + 3(1-t)*t^2*P2 + t^3*P3.
	''' The terms are added into the implicit return variable, which starts at 0. Example: t = 0.5
	''' gives weights 1/8, 3/8, 3/8, 1/8, so X values 0, 0, 100, 100 give 37.5 + 12.5 = 50.
	''' </summary>
	Public Function BezierX(t As Double, Item As clsLaceItem) As Double
		Dim PA As Double = 0
		Dim P0 As Double = Item.StartPt.X
		Dim P1 As Double = Item.CtrlPt1.X
		Dim P2 As Double = Item.CtrlPt2.X
		Dim P3 As Double = Item.EndPt.X

		PA = 1 - t
		PA = PA * PA * PA
		PA *= P0
		BezierX += PA

		PA = 1 - t
		PA = PA * PA
		PA *= 3 * t
		PA *= P1
		BezierX += PA

		PA = 1 - t
		PA *= 3
		PA *= t * t
		PA *= P2
		BezierX += PA

		PA = t * t * t
		PA *= P3
		BezierX += PA
	End Function

	''' <summary>
	''' Uses the same Bernstein sum as BezierX, applied to the Y coordinates of the start, control
	''' and end points.
	''' </summary>
	Public Function BezierY(t As Double, Item As clsLaceItem) As Double
		Dim PA As Double = 0
		Dim P0 As Double = Item.StartPt.Y
		Dim P1 As Double = Item.CtrlPt1.Y
		Dim P2 As Double = Item.CtrlPt2.Y
		Dim P3 As Double = Item.EndPt.Y

		PA = 1 - t
		PA = PA * PA * PA
		PA *= P0
		BezierY += PA

		PA = 1 - t
		PA = PA * PA
		PA *= 3 * t
		PA *= P1
		BezierY += PA

		PA = 1 - t
		PA *= 3
		PA *= t * t
		PA *= P2
		BezierY += PA

		PA = t * t * t
		PA *= P3
		BezierY += PA
	End Function

	''' <summary>
	''' The Double results are rounded when assigned to the Integer fields of Point.
	''' </summary>
	Public Function CalcBezierPoint(t As Double, Item As clsLaceItem) As Point
		Dim newPt As New Point
		newPt.X = BezierX(t, Item)
		newPt.Y = BezierY(t, Item)
		Return newPt
	End Function

	''' <summary>
	''' Uses the same cubic Bernstein sum, with the four control values passed directly as Integers.
	''' At t = 0 it returns x1, and at t = 1 it returns x4.
	''' </summary>
	Public Function Bezier(t As Double, x1 As Integer, x2 As Integer, x3 As Integer, x4 As Integer) As Double
		Dim PA As Double = 0
		Dim P0 As Double = x1
		Dim P1 As Double = x2
		Dim P2 As Double = x3
		Dim P3 As Double = x4

		PA = 1 - t
		PA = PA * PA * PA
		PA *= P0
		Bezier += PA

		PA = 1 - t
		PA = PA * PA
		PA *= 3 * t
		PA *= P1
		Bezier += PA

		PA = 1 - t
		PA *= 3
		PA *= t * t
		PA *= P2
		Bezier += PA

		PA = t * t * t
		PA *= P3
		Bezier += PA
	End Function

	''' <summary>
	''' Walks the curve from t = 0 in steps of 1/500 and returns the first t at which the
	''' accumulated chord length reaches ReqLength. It returns 1 if that length is never reached.
	''' The first chord is 0, so a ReqLength of 0 returns 0. BezLength samples differently, so half
	''' of its result maps to an approximate midpoint.
	''' </summary>
	Public Function BezPoint(ByVal ReqLength As Double, ByVal Item As clsLaceItem) As Double
		Dim chord As Double
		Dim DistSoFar As Double = 0
		Dim XC As Double = Item.StartPt.X
		Dim YC As Double = Item.StartPt.Y
		Dim XT, YT, XN, YN As Double
		For t = 0 To 1 Step 1 / 500
			XT = Bezier(t, Item.StartPt.X, Item.CtrlPt1.X, Item.CtrlPt2.X, Item.EndPt.X)
			YT = Bezier(t, Item.StartPt.Y, Item.CtrlPt1.Y, Item.CtrlPt2.Y, Item.EndPt.Y)
			XN = XT - XC
			YN = YT - YC
			If XN = 0 AndAlso YN = 0 Then
				chord = 0
			Else
				chord = Math.Sqrt((XN * XN) + (YN * YN))
			End If
			DistSoFar += chord
			If DistSoFar >= ReqLength Then Return t
			XC = XT : YC = YT
		Next
		Return 1
	End Function

	''' <summary>
	''' Draws 6-pixel squares on the first and last elements of a curve, or on every element when
	''' ShowNodes is set. They are black for ungrouped curves and red for grouped ones. A curve with
	''' no elements draws nothing.
	''' </summary>
	Public Sub HighlightCurve(ByRef canvas As Graphics, ByVal Item As clsLaceItem)
		Dim workingpoint As New Point
		If Item.Elements.Count = 0 Then Exit Sub
		Dim indx As Integer = 0
		For Each anElement In Item.Elements
			If indx = 0 Or indx = Item.Elements.Count - 1 Or Item.ShowNodes Then
				workingpoint = New Point(anElement.Point)
				screen.ToScreen(Me, workingpoint, False)
				screen.GDI_DrawRectangle(canvas, If(Item.GroupID = "", Pens.Black, Pens.Red), New Rectangle(workingpoint.X - 3, workingpoint.Y - 3, 6, 6), LacePanel.RasterOps.R2_COPYPEN)
			End If
			indx += 1
		Next
	End Sub

	Private Sub LastSaveTimer_Tick(sender As Object, e As EventArgs) Handles LastSaveTimer.Tick
		' The status label is updated only when this form's parent is the main form and this
		' document is the active child. The active child is identified by matching window text.
		If TypeOf Me.ParentForm IsNot frmMain Then Exit Sub

		Dim mymdi As frmMain = DirectCast(Me.ParentForm, frmMain)
		Dim mychild As frmDocument = DirectCast(mymdi.ActiveMdiChild, frmDocument)
		If mychild IsNot Nothing AndAlso Me.Text = mychild.Text Then
			Dim timer As TimeSpan = Now.Subtract(StartTime)
			' Hours are the truncated TotalHours, so durations over a day are not wrapped. Minutes
			' and seconds are the remaining components of the TimeSpan.
			Dim s As String = String.Format("{0:0}" & My.Resources.hour__ & " {1:0}" & My.Resources.minute__ & " {2:0}" & My.Resources.second___, Math.Truncate(timer.TotalHours), timer.Minutes, timer.Seconds)
			mymdi.lblStatusTimeSinceSave.Text = My.Resources.Last_Save____ & s
			' The colours are reset on every tick before the thresholds are applied. Example: at 7
			' minutes the label is yellow; at 12 minutes it is red with white text.
			mymdi.lblStatusTimeSinceSave.BackColor = Nothing
			mymdi.lblStatusTimeSinceSave.ForeColor = Nothing
			If timer.TotalMinutes >= 5 Then
				mymdi.lblStatusTimeSinceSave.BackColor = Color.Yellow
			End If
			If timer.TotalMinutes >= 10 Then
				mymdi.lblStatusTimeSinceSave.BackColor = Color.Red
				mymdi.lblStatusTimeSinceSave.ForeColor = Color.White
			End If
		End If
	End Sub

	Private Sub frmDocument_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
		Dim mysplitter As Integer = 1

	End Sub

	''' <summary>
	''' Each tool handler only sets CurrentTool and redraws. Unlike the grid commands, they do not
	''' call CommandExecuted.
	''' </summary>
	Private Sub CommandToolGroupSelect_Executed(sender As Object, e As EventArgs) Handles CommandToolGroupSelect.Executed
		CurrentTool = modEnums.ToolType.TOOL_SELECT
		screen.Refresh()
	End Sub

	Private Sub CommandToolFreehandSelect_Executed(sender As Object, e As EventArgs) Handles CommandToolFreehandSelect.Executed
		CurrentTool = modEnums.ToolType.TOOL_LASSOO
		screen.Refresh()
	End Sub

	Private Sub CommandToolSingleSelect_Executed(sender As Object, e As EventArgs) Handles CommandToolSingleSelect.Executed
		CurrentTool = modEnums.ToolType.TOOL_POINTER
		screen.Refresh()
	End Sub

	Private Sub CommandToolDot_Executed(sender As Object, e As EventArgs) Handles CommandToolDot.Executed
		CurrentTool = modEnums.ToolType.TOOL_DOTS
		screen.Refresh()
	End Sub

	Private Sub CommandToolGimp_Executed(sender As Object, e As EventArgs) Handles CommandToolGimp.Executed
		CurrentTool = modEnums.ToolType.TOOL_GIMP
		screen.Refresh()
	End Sub

	Private Sub CommandToolCurvedGimp_Executed(sender As Object, e As EventArgs) Handles CommandToolCurvedGimp.Executed
		CurrentTool = modEnums.ToolType.TOOL_CURVEDGIMP
		screen.Refresh()
	End Sub

	Private Sub CommandToolTally_Executed(sender As Object, e As EventArgs) Handles CommandToolTally.Executed
		CurrentTool = modEnums.ToolType.TOOL_TALLY
		screen.Refresh()
	End Sub

	Private Sub CommandToolLeaf_Executed(sender As Object, e As EventArgs) Handles CommandToolLeaf.Executed
		CurrentTool = modEnums.ToolType.TOOL_LEAF
		screen.Refresh()
	End Sub

	Private Sub CommandToolRoseground_Executed(sender As Object, e As EventArgs) Handles CommandToolRoseground.Executed
		CurrentTool = modEnums.ToolType.TOOL_ROSEGROUND
		screen.Refresh()
	End Sub

	Private Sub CommandToolFan_Executed(sender As Object, e As EventArgs) Handles CommandToolFan.Executed
		CurrentTool = modEnums.ToolType.TOOL_FAN
		screen.Refresh()
	End Sub

	Private Sub CommandToolShape_Executed(sender As Object, e As EventArgs) Handles CommandToolShape.Executed
		CurrentTool = modEnums.ToolType.TOOL_SHAPE
		screen.Refresh()
	End Sub

	''' <summary>
	''' This tool and the freehand-fill tool below can be disabled by the grid handler, which also
	''' moves away from them when the grid is toggled.
	''' </summary>
	Private Sub CommandToolFilledShape_Executed(sender As Object, e As EventArgs) Handles CommandToolFilledShape.Executed
		CurrentTool = modEnums.ToolType.TOOL_FILL
		screen.Refresh()
	End Sub

	Private Sub CommandToolFreehandFill_Executed(sender As Object, e As EventArgs) Handles CommandToolFreehandFill.Executed
		CurrentTool = modEnums.ToolType.TOOL_FREEFILL
		screen.Refresh()
	End Sub

	Private Sub CommandToolSpider_Executed(sender As Object, e As EventArgs) Handles CommandToolSpider.Executed
		CurrentTool = modEnums.ToolType.TOOL_SPIDER
		screen.Refresh()
	End Sub

	Private Sub CommandToolText_Executed(sender As Object, e As EventArgs) Handles CommandToolText.Executed
		CurrentTool = modEnums.ToolType.TOOL_TEXT
		screen.Refresh()
	End Sub

#End Region

#End Region

End Class
