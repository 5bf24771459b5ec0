''' <summary>
''' The grid, layer, guideline, ruler, zoom, background and text jobs, run through the main
''' window's items as a user runs them.
''' </summary>
Public Class GridLayersTests

    ' A colour chosen in a picker's colour dialog: the dialog opens on SelectedColor and is answered OK.
    Private Shared Sub Pick(picker As DevComponents.DotNetBar.ColorPickerDropDown, c As Color)
        ' SelectedColor is set before the click so that the OK answer given inside the click
        ' confirms exactly c. Whatever colour the picker held before is replaced, and the test
        ' does not need to drive the dialog's own controls.
        picker.SelectedColor = c
        Answering(Sub() picker.PerformClick())
    End Sub

    ''' <summary>
    ''' Renders the document's screen control into a new bitmap of the control's size, so the result
    ''' is what is painted there now: grid, items, guidelines and background together. x and y are
    ''' screen pixels, not design units. The colour comes back as an ARGB integer so it can be
    ''' compared with Color.ToArgb().
    ''' </summary>
    Private Shared Function Pixel(doc As frmDocument, x As Integer, y As Integer) As Integer
        Using b As New Bitmap(doc.screen.Width, doc.screen.Height)
            doc.screen.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
            Return b.GetPixel(x, y).ToArgb()
        End Using
    End Function

    ' Runs action and gives the text of each message box it shows, answering each with OK.
    Private Shared Function Messages(action As Action) As List(Of String)
        ' The answer function below adds each text as its box appears, so the list keeps the order
        ' in which the boxes were shown. It is empty if the action shows no box.
        Dim texts As New List(Of String)
        Answering(action, Function(f)
                              texts.Add(MessageText(f))
                              Return DialogResult.OK
                          End Function)
        Return texts
    End Function

    ''' <summary>
    ''' Adds one dot whose start and end are the same point (36, 36), puts it on the given layer and
    ''' selects it. Every dot made here sits at that same point, so the tests tell such dots apart
    ''' by layer only. Callers that only need an item on a layer clear Selected afterwards.
    ''' </summary>
    Private Shared Function Selected(doc As frmDocument, layer As Byte) As clsLaceItem
        Dim itm = AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(36, 36), New Point(36, 36))
        itm.Layer = layer
        itm.Selected = True
        Return itm
    End Function

    <Fact>
    Public Sub ShowGridDrawsTheDotsAndRulesTheFillTools()
        ' Each test starts its own main window and closes it in Finally, so a failed assert does
        ' not leave a window open for the next test.
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' The test relies on a grid dot covering screen pixel (5, 5) in a new design while the
            ' grid is shown.
            Assert.Equal(doc.Grid.DotColor.ToArgb(), Pixel(doc, 5, 5))
            ' The fill tool is chosen first, so the later checks can show that hiding the grid
            ' drops the tool back to the pointer.
            m.cmdFilledShape.PerformClick()
            Assert.Equal(modEnums.ToolType.TOOL_FILL, doc.CurrentTool)

            ' Hiding the grid turns both fill tools off and resets the current tool. The pixel at
            ' (5, 5) then shows plain white.
            m.chkShowGrid.PerformClick()
            Assert.False(doc.Grid.Show)
            Assert.Equal(Color.White.ToArgb(), Pixel(doc, 5, 5))
            Assert.False(m.cmdFilledShape.Enabled)
            Assert.False(m.cmdToolFreehandFill.Enabled)
            Assert.Equal(modEnums.ToolType.TOOL_POINTER, doc.CurrentTool)

            ' A second click shows the grid again, and the filled shape tool is enabled once more.
            m.chkShowGrid.PerformClick()
            Assert.True(doc.Grid.Show)
            Assert.True(m.cmdFilledShape.Enabled)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub DotSizeAndLineItemsAreOneOfAGroup()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' The dot size items act as one group: each click sets DotSize and unchecks the item
            ' that was checked before.
            m.chkLargeDots.PerformClick()
            Assert.Equal(modEnums.GridDotSize.Large, doc.Grid.DotSize)
            Assert.False(m.chkStandardDots.Checked)
            m.chkTinyDots.PerformClick()
            Assert.Equal(modEnums.GridDotSize.Tiny, doc.Grid.DotSize)
            Assert.False(m.chkLargeDots.Checked)
            ' A click on the checked one keeps it.
            m.chkTinyDots.PerformClick()
            Assert.True(m.chkTinyDots.Checked)
            Assert.Equal(modEnums.GridDotSize.Tiny, doc.Grid.DotSize)

            ' The Lines values the test expects are 0 for no lines, 1 for standard and 2 for
            ' tambour.
            m.chkTambourLines.PerformClick()
            Assert.Equal(2, CInt(doc.Grid.Lines))
            Assert.False(m.chkNoLines.Checked)
            m.chkStandardLines.PerformClick()
            Assert.Equal(1, CInt(doc.Grid.Lines))
            Assert.False(m.chkTambourLines.Checked)
            m.chkNoLines.PerformClick()
            Assert.Equal(0, CInt(doc.Grid.Lines))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub GroundItemsSetTheirGroundAndCheckOnlyItself()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' The order of this array matches the Ground values: index plus one gives the value,
            ' so basic is 1 and the last ground is 5.
            Dim grounds = {m.cmdBasicGround, m.cmdRosegroundGround, m.cmdHoneycombGround, m.cmdFlandersGround, m.cmdKatGround}
            ' The items are clicked from last to first, so each click moves away from the previous
            ' choice. The check below then proves that the previous item was unchecked.
            For Each b In grounds.Reverse()
                b.PerformClick()
                Assert.Equal(Array.IndexOf(grounds, b) + 1, CInt(doc.Grid.Ground))
                ' The sequences are compared as a whole, so exactly one item, the one just
                ' clicked, may be checked.
                Assert.Equal({b}, grounds.Where(Function(x) x.Checked).ToArray())
            Next
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SnapOnTopAndBoldRepeatFollowTheirItems()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' A single click turns Snap off and ShowOnTop on, so the test relies on a new design
            ' starting with snap on and grid on top off.
            m.chkSnapToGrid.PerformClick()
            Assert.False(doc.Grid.Snap)
            m.chkShowGridOnTop.PerformClick()
            Assert.True(doc.Grid.ShowOnTop)
            ' Setting the slider's Value is enough, without a click. It updates BoldFreq and the
            ' slider's text, which is the resource prefix followed by the number.
            m.sliderBoldGridRepeat.Value = 4
            Assert.Equal(4, doc.Grid.BoldFreq)
            Assert.Equal(Res.Bold_Line_Repeat__ & "4", m.sliderBoldGridRepeat.Text)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub GridColoursComeFromTheirPickers()
        Dim m = StartMain()
        Try
            ' g is taken before the picks, so the pickers must change this same grid object rather
            ' than replace it.
            Dim g = ActiveDoc(m).Grid
            Pick(m.colpickGridDotColour, Color.Red)
            Pick(m.colpickGridLineColour, Color.Green)
            Pick(m.colpickGridHighlightColour, Color.Blue)
            Pick(m.colpickGridBackgroundColour, Color.Yellow)
            ' The colours are compared as ARGB integers because Color equality also compares
            ' names: a known colour and the same value built from ARGB are not Equal.
            Assert.Equal({Color.Red, Color.Green, Color.Blue, Color.Yellow}.Select(Function(c) c.ToArgb()),
                         {g.DotColor, g.LineColor, g.HighlightColor, g.BackgroundColor}.Select(Function(c) c.ToArgb()))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SavedPreferencesAreWhereNewDesignsStart()
        Dim m = StartMain()
        Try
            ' Three preferences are changed through three kinds of control: a slider, a dot item
            ' and the ruler switch, where True means inch.
            m.sliderBoldGridRepeat.Value = 7
            m.chkLargeDots.PerformClick()
            m.swRulerCMInch.Value = True
            ' Saving shows exactly one message box, and its text starts with the saved-settings
            ' resource.
            Dim texts = Messages(Sub() m.cmdSavePreferences.PerformClick())
            Assert.StartsWith(Res.Settings_Saved__, Assert.Single(texts))

            ' A new design is opened after saving, and its document starts with the saved bold
            ' repeat, dot size and ruler unit.
            m.cmdNew.PerformClick()
            Dim doc2 = ActiveDoc(m)
            Assert.Equal(7, doc2.Grid.BoldFreq)
            Assert.Equal(modEnums.GridDotSize.Large, doc2.Grid.DotSize)
            Assert.Equal(modEnums.RulerScale.INCH, doc2.RulerPrefs.RulerCMorInch)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ResetToDefaultBringsBackGridRulersAndLayers()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.chkLargeDots.PerformClick()
            m.chkShowRulers.PerformClick()
            m.swRulerCMInch.Value = True
            ' On this switch False means locked (see the select-all test). Here it locks the
            ' current layer, which is 0 in a new design.
            m.swLayerLock.Value = False
            ' The name of layer 0 is changed so that reset must restore its name, the resource
            ' prefix plus "1". Names count layers from 1 while indexes start at 0.
            doc.Layers.LayerName(0) = "Pricking"
            ' DocumentChanged is cleared first, so the True checked after the reset shows that the
            ' reset itself marked the design changed.
            doc.DocumentChanged = False

            m.cmdResetToDefault.PerformClick()
            Assert.Equal(modEnums.GridDotSize.Standard, doc.Grid.DotSize)
            Assert.True(m.chkShowRulers.Checked)
            Assert.True(doc.hRuler.Visible)
            Assert.False(m.swRulerCMInch.Value)
            Assert.Equal(modEnums.RulerScale.CM, doc.RulerPrefs.RulerCMorInch)
            Assert.False(doc.Layers.Locked(0))
            Assert.Equal(Res.Layer__ & "1", doc.Layers.LayerName(0))
            Assert.True(doc.DocumentChanged)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ChoosingALayerAsksWhetherToMoveTheSelection()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' The second dot is not selected and stays on layer 0. The count of one item left on
            ' layer 0 further down depends on it.
            Dim a = Selected(doc, 0)
            AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(72, 72), New Point(72, 72))

            ' Choosing a layer while something is selected shows one form, recorded as "Lace8".
            ' Answering it with Cancel leaves the current layer at 0.
            Dim seen = Answering(Sub() m.comboCurrentLayer.SelectedIndex = 2, Function(f) DialogResult.Cancel)
            Assert.Equal({"Lace8"}, seen)
            Assert.Equal(0, CInt(doc.Layers.CurrentLayer))

            ' Answering No changes the current layer but leaves the selected dot on layer 0.
            Answering(Sub() m.comboCurrentLayer.SelectedIndex = 3, Function(f) DialogResult.No)
            Assert.Equal(3, CInt(doc.Layers.CurrentLayer))
            Assert.Equal(0, CInt(a.Layer))

            ' Answering Yes moves the selection with it: a goes to layer 4 and only the unselected
            ' dot stays on layer 0. The element count is for the current layer, which holds a
            ' alone. The status bar shows index 4 as layer "05", counted from 1 and written with
            ' two digits.
            Answering(Sub() m.comboCurrentLayer.SelectedIndex = 4, Function(f) DialogResult.Yes)
            Assert.Equal(4, CInt(doc.Layers.CurrentLayer))
            Assert.Equal(4, CInt(a.Layer))
            Assert.Equal(1, doc.Items.Where(Function(i) i.Layer = 0).Count())
            Assert.Equal("1" & Res._Elements__, m.lblCurrentLayerNumElements.Text)
            Assert.StartsWith(Res.Layer_Initial__ & "05", m.lblStatusLayer.Text)

            ' With nothing selected there is no question.
            a.Selected = False
            ' Called with only the action, Answering gives back the forms that were shown, so an
            ' empty result means no question was asked.
            Assert.Empty(Answering(Sub() m.comboCurrentLayer.SelectedIndex = 6))
            Assert.Equal(6, CInt(doc.Layers.CurrentLayer))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub LayerColoursPaintTheLayersItems()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' At 100% one screen pixel is six design units, so the line at y 150 lies on pixel row
            ' 25 and runs from pixel x 10 to 100. Pixel (50, 25) is therefore on it.
            Dim line = AddItem(doc, LaceItemType.LACEITEM_GIMP, New Point(60, 150), New Point(600, 150))
            line.Layer = 1
            ' The layer colour picker sets the colour of the current layer, so layer 1 is chosen
            ' first and layer 0 keeps its own colour.
            m.comboCurrentLayer.SelectedIndex = 1
            Pick(m.colpickLayerColour, Color.Orange)
            Assert.Equal(Color.Orange.ToArgb(), doc.Layers.Colour(1).ToArgb())
            Assert.NotEqual(Color.Orange.ToArgb(), doc.Layers.Colour(0).ToArgb())
            ' With layer colours off, the line on layer 1 is drawn black in spite of its layer's
            ' orange.
            Assert.Equal(Color.Black.ToArgb(), Pixel(doc, 50, 25))

            ' Turning layer colours on paints the same line in its layer's colour.
            m.swUseLayerColours.Value = True
            Assert.True(doc.Layers.UseLayerColours)
            Assert.Equal(Color.Orange.ToArgb(), Pixel(doc, 50, 25))
        Finally
            Close(m)
        End Try
    End Sub

    ' Whether the image shows the colour somewhere.
    Private Shared Function Shows(img As Image, colour As Color) As Boolean
        ' Copies the image into a Bitmap so that GetPixel works whatever kind of Image is passed.
        ' It scans column by column and stops at the first pixel whose ARGB matches.
        Using b As New Bitmap(img)
            Return Enumerable.Range(0, b.Width).Any(Function(x) Enumerable.Range(0, b.Height).Any(Function(y) b.GetPixel(x, y).ToArgb() = colour.ToArgb()))
        End Using
    End Function

    <Fact>
    Public Sub LayersDialogShowsEachLayersColour()
        Dim m = StartMain()
        Try
            ' The colour is set straight on layer index 2. Any pixel of exactly this ARGB in the
            ' dialog's button counts as shown.
            Dim colour = Color.FromArgb(12, 200, 99)
            ActiveDoc(m).Layers.Colour(2) = colour
            Dim shown As Boolean
            Answering(Sub() m.cmdLayers.PerformClick(),
                      Function(f)
                          ' The control the dialog names "col3" is the one for layer index 2,
                          ' since these names count layers from 1. It is drawn into a bitmap while
                          ' the dialog is still open.
                          Dim button = Find(Of Control)(f, "col3")
                          Using b As New Bitmap(button.Width, button.Height)
                              button.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
                              shown = Shows(b, colour)
                          End Using
                          ' Cancel closes the dialog once the capture is done. shown is set inside
                          ' the answer function and read after Answering returns.
                          Return DialogResult.Cancel
                      End Function)
            Assert.True(shown)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub RibbonLayerColourFollowsTheCurrentLayer()
        Dim m = StartMain()
        Try
            Dim colour = Color.FromArgb(12, 200, 99)
            ' The colour is given to layer 3 before that layer is chosen, so the ribbon picker's
            ' image must be refreshed by the layer change itself.
            ActiveDoc(m).Layers.Colour(3) = colour
            m.comboCurrentLayer.SelectedIndex = 3
            Assert.True(Shows(m.colpickLayerColour.Image, colour))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub LockedAndHiddenLayersAreLeftOutOfSelectAll()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' One dot each on layers 0, 1 and 2. They are deselected at once, so only Select All
            ' can select them again.
            Dim onLayer = Enumerable.Range(0, 3).Select(Function(l) Selected(doc, CByte(l))).ToArray()
            For Each i In onLayer
                i.Selected = False
            Next

            m.comboCurrentLayer.SelectedIndex = 1
            ' The switch shows "unlocked".
            Answering(Sub() m.swLayerLock.Value = False)
            Assert.True(doc.Layers.Locked(1))
            m.comboCurrentLayer.SelectedIndex = 2
            ' Layer 2 is current now, so turning this switch off hides layer 2.
            m.swLayerOn.Value = False
            Assert.False(doc.Layers.Active(2))

            ' Select All selects only the dot on layer 0: locked layer 1 and hidden layer 2 are
            ' both skipped.
            m.cmdSelectAll.PerformClick()
            Assert.Equal({True, False, False}, onLayer.Select(Function(i) i.Selected))

            m.cmdDeselectAll.PerformClick()
            ' Layer 2 is still current here, so this turns layer 2 back on before layer 1 is
            ' chosen and unlocked.
            m.swLayerOn.Value = True
            m.comboCurrentLayer.SelectedIndex = 1
            m.swLayerLock.Value = True
            Assert.False(doc.Layers.Locked(1))
            m.cmdSelectAll.PerformClick()
            Assert.Equal({True, True, True}, onLayer.Select(Function(i) i.Selected))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SelectionMovesToFrontBackAndOneLayer()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' a is on layer 1 and c on layer 2, both selected. The third dot, on layer 3, is
            ' deselected and is not moved.
            Dim a = Selected(doc, 1), c = Selected(doc, 2)
            Selected(doc, 3).Selected = False

            ' With the unselected dot on layer 3, To Front puts both selected dots on layer 4, one
            ' above it.
            m.cmdToFront.PerformClick()
            Assert.Equal({4, 4}, {CInt(a.Layer), CInt(c.Layer)})
            ' The whole move undoes in one step.
            m.cmdUndo.PerformClick()
            ' After the undo the test reads the items again from doc.Items and selects them anew,
            ' rather than trusting the earlier references.
            Assert.Equal({1, 2}, {CInt(doc.Items(0).Layer), CInt(doc.Items(1).Layer)})
            a = doc.Items(0) : c = doc.Items(1)
            a.Selected = True : c.Selected = True

            ' To Back sends both dots to layer 0. Back One Layer from 0 leaves them there, since
            ' there is no layer below 0.
            m.cmdToBack.PerformClick()
            Assert.Equal({0, 0}, {CInt(a.Layer), CInt(c.Layer)})
            m.cmdBack1Layer.PerformClick()
            Assert.Equal({0, 0}, {CInt(a.Layer), CInt(c.Layer)})
            ' Forward One Layer moves each dot up by one, from 0 to 1.
            m.cmdForward1Layer.PerformClick()
            Assert.Equal({1, 1}, {CInt(a.Layer), CInt(c.Layer)})
            ' Each item moves on its own, and not onto a locked layer.
            c.Layer = 2
            doc.Layers.Locked(3) = True
            ' a goes from 1 to 2. c would go from 2 to 3, which is locked, so it stays on 2 and
            ' both end on 2.
            m.cmdForward1Layer.PerformClick()
            Assert.Equal({2, 2}, {CInt(a.Layer), CInt(c.Layer)})
            ' Both dots go down one layer from 2 to 1.
            m.cmdBack1Layer.PerformClick()
            Assert.Equal({1, 1}, {CInt(a.Layer), CInt(c.Layer)})
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SelectionMovesToTheCurrentLayer()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' The dot is deselected before the layer change, so no question is asked. It is then
            ' selected again and moved to the current layer, 5.
            Dim a = Selected(doc, 0)
            a.Selected = False
            m.comboCurrentLayer.SelectedIndex = 5
            a.Selected = True
            m.cmdToCurrentLayer.PerformClick()
            Assert.Equal(5, CInt(a.Layer))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub MovingToALockedOrHiddenLayerIsRefused()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' a is on layer 2. Locking layer 3 blocks To Front, and hiding layer 1 blocks To Back
            ' as well.
            Dim a = Selected(doc, 2)
            doc.Layers.Locked(3) = True
            doc.Layers.Active(1) = False
            Dim front = Messages(Sub() m.cmdToFront.PerformClick())
            Dim back = Messages(Sub() m.cmdToBack.PerformClick())
            ' Layer 0, the current layer, is locked, so To Current Layer is refused too.
            doc.Layers.Locked(0) = True
            Dim current = Messages(Sub() m.cmdToCurrentLayer.PerformClick())

            Assert.StartsWith(Res.Cannot_move_to_front__, Assert.Single(front))
            ' The To Front message also names the blocked layer: the resource text followed by
            ' "3", which matches Locked(3).
            Assert.Contains(Res.Cannot_move_elements_to_layer___ & "3", front(0))
            Assert.StartsWith(Res.Cannot_move_to_back__, Assert.Single(back))
            Assert.StartsWith(Res.Cannot_move_to_current_layer__, Assert.Single(current))
            Assert.Equal(2, CInt(a.Layer))
            ' Every move was refused, so a stays on layer 2 and no undo step was recorded.
            Assert.False(doc.UndoPossible)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub GuidelinesShowInTheirColourAndHide()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Dropped from the top ruler: a line across at y 120 (20 pixels at 100%).
            doc.Guidelines.Add(New modStructures.Guideline(New Point(-5, 120)))
            Pick(m.colpickGuidelineColour, Color.Red)
            Assert.Equal(Color.Red.ToArgb(), doc.Grid.GuidelineColor.ToArgb())
            ' Pixel (3, 20) lies on the guideline at 100%, since 120 design units divided by six
            ' is 20.
            Assert.Equal(Color.Red.ToArgb(), Pixel(doc, 3, 20))

            ' Hiding the guidelines changes only ShowGuidelines; the guideline stays in the list,
            ' yet the pixel is no longer red.
            m.chkShowGuidelines.PerformClick()
            Assert.False(doc.Grid.ShowGuidelines)
            Assert.NotEqual(Color.Red.ToArgb(), Pixel(doc, 3, 20))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub RulerItemsShowTheRulersAndSetTheirUnits()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Rulers are shown in a new design. One click hides both rulers and clears
            ' RulersVisible, and a second click shows them again.
            Assert.True(doc.hRuler.Visible)
            m.chkShowRulers.PerformClick()
            Assert.False(doc.hRuler.Visible)
            Assert.False(doc.vRuler.Visible)
            Assert.False(doc.RulerPrefs.RulersVisible)
            m.chkShowRulers.PerformClick()
            Assert.True(doc.vRuler.Visible)

            ' On this switch True means inch and False means cm.
            m.swRulerCMInch.Value = True
            Assert.Equal(modEnums.RulerScale.INCH, doc.RulerPrefs.RulerCMorInch)
            m.swRulerCMInch.Value = False
            Assert.Equal(modEnums.RulerScale.CM, doc.RulerPrefs.RulerCMorInch)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub ZoomSliderSetsTheScale()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' The width is read at 100% and compared after zooming.
            Dim w = doc.screen.AutoScrollMinSize.Width
            ' 100 to 200 on the slider is 100% to 500%; 0 to 100 is 25% to 100%.
            m.zoomSliderCtrl.Value = 150
            Assert.Equal(3.0, doc.ScaleFactor, 3)
            Assert.Equal("300%", m.zoomSliderCtrl.Text)
            Assert.Equal(w * 3, doc.screen.AutoScrollMinSize.Width)
            m.zoomSliderCtrl.Value = 50
            ' 50 is the middle of the lower range and gives 0.62. Assert.Equal with precision 3
            ' rounds both values to three decimal places before comparing them.
            Assert.Equal(0.62, doc.ScaleFactor, 3)
            m.zoomSliderCtrl.Value = 0
            Assert.Equal(0.25, doc.ScaleFactor, 3)
        Finally
            Close(m)
        End Try
    End Sub

    ' A red 20 x 10 picture in the settings folder.
    Private Shared Function RedPicture(folder As String) As String
        ' The picture is saved as a PNG in the given folder, and its path is returned. The Using
        ' block disposes the Graphics and the Bitmap once the file is written.
        Dim p = Path.Combine(folder, "red.png")
        Using b As New Bitmap(20, 10), g = Graphics.FromImage(b)
            g.Clear(Color.Red)
            b.Save(p, Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    ' Loads file through the picture dialog (its Open button takes the file name it opened with);
    ' gives the text of any message box after it.
    Private Shared Function LoadBackground(m As frmMain, file As String) As List(Of String)
        ' The file name is set on the document's dialog before the click, so the dialog opens on
        ' it.
        ActiveDoc(m).OpenBitmapDialog.FileName = file
        Dim texts As New List(Of String)
        ' The first form shown is the picture dialog, whose Open button is clicked. Every later
        ' form is a message box whose text is kept. Each form is answered OK.
        Dim first = True
        Answering(Sub() m.cmdLoadBackground.PerformClick(),
                  Function(f)
                      If first Then
                          first = False
                          f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                      Else
                          texts.Add(MessageText(f))
                      End If
                      Return DialogResult.OK
                  End Function)
        Return texts
    End Function

    <Fact>
    Public Sub LoadedBackgroundShowsUnderTheDesignAndHides()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            LoadBackground(m, RedPicture(Globals.AppSettingsFolder))
            ' The image keeps its 20 x 10 pixels, while its size in the design is six times
            ' larger, 120 x 60, and it is placed at (1000, 1000).
            Assert.Equal(New Size(20, 10), doc.background.image.Size)
            Assert.Equal(New Size(120, 60), doc.background.bgsize)
            Assert.Equal(New Point(1000, 1000), doc.background.position)
            Assert.True(doc.background.visible)
            Assert.True(m.SwitchBackgroundOn.Value)
            ' (1000, 1000) is pixel (166, 166) at 100%.
            Assert.Equal(Color.Red.ToArgb(), Pixel(doc, 170, 170))

            ' Switching the background off clears visible, and the same pixel is no longer red.
            m.SwitchBackgroundOn.Value = False
            Assert.False(doc.background.visible)
            Assert.NotEqual(Color.Red.ToArgb(), Pixel(doc, 170, 170))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub BackgroundTurnsAndClears()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            LoadBackground(m, RedPicture(Globals.AppSettingsFolder))
            ' The angle slider sets background.angle, and the slider's text becomes the resource
            ' prefix plus the angle with a degree sign.
            m.SliderBackgroundAngle.Value = 30
            Assert.Equal(30, doc.background.angle)
            Assert.Equal(Res.Background_Angle__ & "30°", m.SliderBackgroundAngle.Text)

            ' Clearing drops the image and turns both the switch and visible off.
            m.cmdClearBackground.PerformClick()
            Assert.Null(doc.background.image)
            Assert.False(m.SwitchBackgroundOn.Value)
            Assert.False(doc.background.visible)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub APictureThatWillNotLoadLeavesNoBackground()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' A good picture is loaded first, so the empty background after the bad load shows
            ' that a failed load also removes the picture that was there.
            LoadBackground(m, RedPicture(Globals.AppSettingsFolder))
            Dim bad = Path.Combine(Globals.AppSettingsFolder, "bad.png")
            ' The file has a picture's name but holds only text, so loading it must fail and show
            ' exactly one message box.
            File.WriteAllText(bad, "not a picture")
            Dim texts = LoadBackground(m, bad)
            Assert.StartsWith(Res.There_was_a_problem_loading_the_image____, Assert.Single(texts))
            Assert.Null(doc.background.image)
            Assert.False(doc.background.visible)
        Finally
            Close(m)
        End Try
    End Sub

    ' Fills in the text dialog: text, font, size in points and bold.
    Private Shared Sub FillText(f As FrmAddText, text As String, font As String, size As Integer)
        f.txtText1.Text = text
        f.ddlFont.SelectedItem = font
        ' The size entry is the first whose text starts with the number and a space, so 14 matches
        ' "14 ..." but not "140 ...". If none matches, FindIndex gives -1 and the selection is
        ' cleared.
        f.ddlSize.SelectedIndex = f.ddlSize.Items.Cast(Of String).ToList().FindIndex(Function(s) s.StartsWith(size & " "))
        ' The bold button is clicked once, and the tests then expect bold text.
        f.cmdBold.PerformClick()
    End Sub

    <Fact>
    Public Sub TextToolAddsTheTextAsChosenInTheDialog()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' With the text tool on, a click on the screen opens the text dialog. The answer
            ' function fills it and presses OK before answering it.
            m.cmdToolText.PerformClick()
            Dim seen = Answering(Sub() ClickAt(doc, New Point(60, 60)),
                      Function(f)
                          FillText(CType(f, FrmAddText), "Lace", "DejaVu Serif", 14)
                          CType(f, FrmAddText).cmdOK.PerformClick()
                          Return DialogResult.OK
                      End Function)
            Assert.Single(seen)
            ' Exactly one text item is added. Its colour is the document's text colour, and an
            ' undo step is recorded.
            Dim t = Assert.Single(doc.Items)
            Assert.Equal(LaceItemType.LACEITEM_TEXT, t.Type)
            Assert.Equal("Lace", t.Text)
            Assert.Equal("DejaVu Serif", t.TextFontFace)
            Assert.Equal(14, CInt(t.Size))
            Assert.Equal(FontStyle.Bold, CType(t.TextFontStyle, FontStyle))
            Assert.Equal(doc.Colours.Text.ToArgb(), t.Colour.ToArgb())
            Assert.True(doc.UndoPossible)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub TextToolAddsNothingWhenCancelledEmptyOrLocked()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolText.PerformClick()
            ' Cancel discards the dialog even though text was typed into it.
            Answering(Sub() ClickAt(doc, New Point(60, 60)),
                      Function(f)
                          CType(f, FrmAddText).txtText1.Text = "Lace"
                          Return DialogResult.Cancel
                      End Function)
            ' OK with the text box left empty adds nothing either.
            Answering(Sub() ClickAt(doc, New Point(60, 60)),
                      Function(f)
                          CType(f, FrmAddText).cmdOK.PerformClick()
                          Return DialogResult.OK
                      End Function)
            Assert.Empty(doc.Items)
            ' On a locked layer the dialog does not open.
            doc.Layers.Locked(0) = True
            Assert.Empty(Answering(Sub() ClickAt(doc, New Point(60, 60))))
            Assert.Empty(doc.Items)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub EditChangesTheSelectedText()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim t = AddItem(doc, LaceItemType.LACEITEM_TEXT, New Point(360, 360), New Point(360, 360))
            t.Text = "Old"
            t.TextFontFace = "DejaVu Sans"
            t.Size = 12
            t.Selected = True
            ' Edit acts on doc.EditItem, so the text item is both selected and set as the item
            ' being edited.
            doc.EditItem = t
            Dim shown As String = Nothing
            Answering(Sub() m.cmdEdit.PerformClick(),
                      Function(f)
                          ' The dialog opens with the item's current text, which the test reads
                          ' before refilling the dialog.
                          shown = CType(f, FrmAddText).txtText1.Text
                          FillText(CType(f, FrmAddText), "New", "DejaVu Serif", 20)
                          CType(f, FrmAddText).cmdOK.PerformClick()
                          Return DialogResult.OK
                      End Function)
            Assert.Equal("Old", shown)
            Assert.Equal("New", t.Text)
            Assert.Equal("DejaVu Serif", t.TextFontFace)
            Assert.Equal(20, CInt(t.Size))
            Assert.Equal(FontStyle.Bold, CType(t.TextFontStyle, FontStyle))
            m.cmdUndo.PerformClick()
            ' The undo is checked through doc.Items(0) rather than the reference t.
            Assert.Equal("Old", doc.Items(0).Text)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SavedTextFontIsWhereNewTextStarts()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            m.cmdToolText.PerformClick()
            Dim texts As New List(Of String)
            ' The text is left empty and the dialog is cancelled, so nothing is added. Only the
            ' save-as-default button takes effect.
            Answering(Sub() ClickAt(doc, New Point(60, 60)),
                      Function(f)
                          Dim t = CType(f, FrmAddText)
                          FillText(t, "", "DejaVu Sans Mono", 18)
                          t.colpickTextColour.SelectedColor = Color.Green
                          ' Its message is answered by an answerer of its own; the text dialog stays open.
                          Answering(Sub() t.cmdSaveAsDefault.PerformClick(),
                                    Function(box)
                                        If box Is t Then Return DialogResult.None
                                        texts.Add(MessageText(box))
                                        Return DialogResult.OK
                                    End Function)
                          Return DialogResult.Cancel
                      End Function)
            Assert.Equal({Res.Font_settings_saved_as_default}, texts)
            Dim saved = clsFontPrefs.LoadDefault()
            ' The saved values are compared as strings, so name, size and bold fit in one array.
            Assert.Equal({"DejaVu Sans Mono", "18", "True"}, {saved.Def_FontName, saved.Def_FontSize.ToString, saved.Def_FontBold.ToString})
            ' Saving also updates the main window's gFont and the document's text colour, not only
            ' the stored file.
            Assert.Equal(18, m.gFont.Def_FontSize)
            Assert.Equal(Color.Green.ToArgb(), doc.Colours.Text.ToArgb())

            ' The next text starts with them.
            Dim opened As String = Nothing
            Answering(Sub() ClickAt(doc, New Point(60, 60)),
                      Function(f)
                          Dim t = CType(f, FrmAddText)
                          opened = t.ddlFont.SelectedItem & "/" & t.ddlSize.SelectedItem & "/" & t.cmdBold.Checked & "/" & t.colpickTextColour.SelectedColor.Name
                          Return DialogResult.Cancel
                      End Function)
            ' The size entry reads "18 " followed by the trimmed point word, and the colour keeps
            ' its known name "Green".
            Assert.Equal("DejaVu Sans Mono/18 " & Res._point.Trim() & "/True/Green", opened)
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub StarSlidersChangeOnlyAnEditedStar()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim star = AddItem(doc, LaceItemType.LACEITEM_SHAPE, New Point(120, 120), New Point(360, 360))
            star.Shape = modEnums.ShapeType.SHAPE_STAR
            Dim circle = AddItem(doc, LaceItemType.LACEITEM_SHAPE, New Point(420, 120), New Point(600, 360))
            circle.Shape = modEnums.ShapeType.SHAPE_CIRCLE
            ' The circle's TextType and Size are saved before any slider is moved.
            Dim before = {circle.TextType, circle.Size}

            doc.EditItem = star
            ' On the star being edited, the points slider writes TextType and the depth slider
            ' writes Size.
            m.SliderStarPoints.Value = 6
            m.SliderStarDepth.Value = 30
            Assert.Equal({6, 30}, {CInt(star.TextType), CInt(star.Size)})
            ' While a circle is being edited, the same sliders leave its TextType and Size as they
            ' were.
            doc.EditItem = circle
            m.SliderStarPoints.Value = 8
            m.SliderStarDepth.Value = 40
            Assert.Equal(before, {circle.TextType, circle.Size})
        Finally
            Close(m)
        End Try
    End Sub
End Class
