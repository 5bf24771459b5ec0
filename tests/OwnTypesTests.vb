''' <summary>
''' Checks a rectangle type, the saving and loading of settings, and snapping to grids. A backward
''' drag gives a TRect that stays empty until Normalize orders its corners. Each settings type saves
''' to a fresh folder made by NewSettingsFolder, and LoadDefault gives back what was saved.
''' SnapTests starts a main window, since snapping works on an open design's grid settings.
''' </summary>
Public Class OwnTypesTests
    <Fact>
    Public Sub TRectFromABackwardDragNormalises()
        Dim r As New TRect(New Point(50, 40), New Point(10, 5))
        Assert.True(r.IsEmpty)
        r.Normalize()
        ' From (50, 40) to (10, 5), the normalised rectangle starts at (10, 5). It is 50 − 10 = 40
        ' wide and 40 − 5 = 35 high.
        Assert.Equal(New Rectangle(10, 5, 40, 35), r.ToRectangle())
        Assert.False(r.IsEmpty)
    End Sub

    <Fact>
    Public Sub SettingsComeBackFromTheirFiles()
        NewSettingsFolder()
        ' A new settings folder has no layers file yet, so LoadDefault gives Nothing.
        Assert.Null(modStructures.LaceLayers.LoadDefault())

        Dim grid As New clsGridParams With {.Type = modEnums.GridType.Polar, .BoldFreq = 7, .DotColor = Color.Red}
        Assert.True(grid.SaveAsDefault())
        Dim layers As New modStructures.LaceLayers
        layers.LayerName(3) = "Pricking"
        layers.Locked(3) = True
        Assert.True(layers.SaveDefault())
        Dim widths As New modStructures.DrawParams With {.GimpWidth = 9}
        Assert.True(widths.SaveDefault())
        Dim colours As New modStructures.DrawColours With {.Leaf = Color.Blue}
        Assert.True(colours.SaveDefault())
        Dim font As New clsFontPrefs With {.Def_FontName = "Serif", .Def_FontBold = True}
        Assert.True(font.SaveDefault())

        Dim g2 = clsGridParams.LoadDefault()
        Assert.Equal(modEnums.GridType.Polar, g2.Type)
        Assert.Equal(7, g2.BoldFreq)
        ' Colours are compared by ARGB value, since a colour read back need not be a named one.
        Assert.Equal(Color.Red.ToArgb(), g2.DotColor.ToArgb())
        Dim l2 = modStructures.LaceLayers.LoadDefault()
        Assert.Equal("Pricking", l2.LayerName(3))
        Assert.True(l2.Locked(3))
        Assert.Equal(9, modStructures.DrawParams.LoadDefault().GimpWidth)
        Assert.Equal(Color.Blue.ToArgb(), modStructures.DrawColours.LoadDefault().Leaf.ToArgb())
        Dim f2 = clsFontPrefs.LoadDefault()
        Assert.Equal("Serif", f2.Def_FontName)
        Assert.True(f2.Def_FontBold)
    End Sub

    <Fact>
    Public Sub GlobalPrefsComeBackFromPrefsXml()
        NewSettingsFolder()
        Dim p = clsGlobalPrefs.LoadDefault()
        ' With no prefs file saved yet, CurveSteps reads 200.
        Assert.Equal(200, p.CurveSteps)
        p.CurveSteps = 150
        p.PDFPaperSize = "A3"
        p.SaveDefault()
        Dim p2 = clsGlobalPrefs.LoadDefault()
        Assert.Equal(150, p2.CurveSteps)
        Assert.Equal("A3", p2.PDFPaperSize)
    End Sub
End Class

Public Class SnapTests
    <Fact>
    Public Sub SnapGoesToTheNearestPointOfASquareAndAPolarGrid()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            doc.SnapIsGlobal = True
            doc.Grid.Type = modEnums.GridType.Straight
            ' On the square grid, (40, 33) snaps to (36, 36). With Snap off and the last argument
            ' False, the point is left as it was.
            Dim p As New Point(40, 33)
            snap.SnapToGrid(doc, p, True)
            Assert.Equal(New Point(36, 36), p)

            doc.Grid.Snap = False
            p = New Point(40, 33)
            snap.SnapToGrid(doc, p, False)
            Assert.Equal(New Point(40, 33), p)

            doc.Grid.Type = modEnums.GridType.Polar
            Dim onRing = snap.PolarPoint(doc, 40, 10)
            ' A point offset by (+3, −2) from a ring point given by PolarPoint snaps back onto
            ' that ring point.
            p = New Point(onRing.X + 3, onRing.Y - 2)
            SnapToGrid(doc, p, True)
            Assert.Equal(onRing, p)
        Finally
            Close(m)
        End Try
    End Sub
End Class
