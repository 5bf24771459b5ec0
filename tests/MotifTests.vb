''' <summary>
''' The motif jobs: importing old motif files (*.lcm) through the wizard, placing a motif on the
''' design, backing up and restoring the library, and the demo build's refusal to save a motif.
''' </summary>
Public Class MotifTests
    ' A .lcm file as the README describes it: two dots on layer 0 and a gimp line on layer 1, then
    ' the ControlObject (255) record that ends the list.
    Private Shared Sub WriteLcm(file As String, id As String, version As UShort)
        ' The file is a header, then four records. The header is a 16-byte ASCII id padded with
        ' NUL characters, then the version as a UShort. Each record is a type byte, four UShort
        ' coordinates, 15 zero bytes and nine more bytes, 33 bytes in all. BinaryWriter writes
        ' each UShort low byte first.
        Using w As New BinaryWriter(IO.File.Create(file))
            w.Write(Text.Encoding.ASCII.GetBytes(id.PadRight(16, ChrW(0))))
            w.Write(version)
            ' Each row of recs is one record: type, start X, start Y, end X, end Y and layer. The
            ' gimp line's end, (336, 240), is checked after the import.
            Dim recs = {{1, 240, 240, 240, 240, 0}, {1, 336, 240, 336, 240, 0}, {2, 240, 240, 336, 240, 1}, {255, 0, 0, 0, 0, 0}}
            For r As Integer = 0 To 3
                w.Write(CByte(recs(r, 0)))
                For i As Integer = 1 To 4
                    w.Write(CUShort(recs(r, i)))
                Next
                ' control points, colour, no text, text type; size; angle, no elements; shape
                ' SHAPE_CIRCLE (90); width 2 (high byte first); layer
                w.Write(New Byte(14) {})
                ' Of these nine bytes, only the last varies; it takes the record's layer from
                ' column 5.
                w.Write(New Byte() {2, 0, 0, 0, 0, 90, 0, 2, CByte(recs(r, 5))})
            Next
        End Using
    End Sub

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree depth first, each control before its own children. Buttons
        ' inside panels or wizard pages are found too.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Private Shared Sub Press(f As Form, text As String)
        ' Buttons are found by caption. Pump after the click lets its effects be handled before
        ' the next step.
        AllControls(f).OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
        Pump()
    End Sub

    ' The pointer moves to p, where the motif follows it, and clicks.
    Private Shared Sub PlaceAt(doc As frmDocument, p As Point)
        doc.DocMouseMove(doc.screen, New MouseEventArgs(MouseButtons.None, 0, p.X, p.Y, 0))
        ClickAt(doc, p)
    End Sub

    Private Shared Function NewFolder() As String
        ' CreateDirectory returns the created folder, and its FullName is returned. So each call
        ' gives a new, empty folder.
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "lcm-" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>
    ''' Only tri.lcm carries the header the importer takes. old.lcm, with another id and version, is
    ''' skipped, as the count of one motif shows.
    ''' </summary>
    <Fact>
    Public Sub ImportWizardAddsTheLcmFilesToTheChosenSectionAndSkipsAWrongHeader()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            Dim dir = NewFolder()
            WriteLcm(Path.Combine(dir, "tri.lcm"), "LACERXP MOTIF", 1)
            WriteLcm(Path.Combine(dir, "old.lcm"), "LACE2000", 2)
            Dim caps = Answering(Sub() m.cmdImportMotifs.PerformClick(),
                                 Function(f)
                                     ' The answer function drives only the wizard; any other form
                                     ' that appears gets OK.
                                     Dim w = TryCast(f, frmImportMotifWizard)
                                     If w Is Nothing Then Return DialogResult.OK
                                     Press(w, "Next >")
                                     ' Each Next moves the wizard on. Between the clicks, the
                                     ' folder of .lcm files, the library folder name and the
                                     ' section name are typed in.
                                     w.txtMotifFolder.Text = dir
                                     Press(w, "Next >")
                                     w.txtFolder.Text = "Old Motifs"
                                     Press(w, "Next >")
                                     w.txtSection.Text = "Triangles"
                                     Press(w, "Next >")
                                     ' Finish opens a message box, which is answered only once
                                     ' this answer has returned.
                                     w.BeginInvoke(Sub() Press(w, "Finish"))
                                     Return DialogResult.None
                                 End Function)
            Assert.Equal({"Import Motifs", Res.Import_Motifs__}, caps)
            ' The open design's library and the one reloaded from disk are both checked, so the
            ' import is saved as well as shown. The motif takes the file's name without its
            ' extension. Its items keep the kinds, layers and points of the records.
            For Each mc In {doc.MyMotifs, MotifCollection.LoadDefault("")}
                Dim sec = mc.Folders.Single(Function(f) f.FolderName = "Old Motifs").Sections.Single()
                Assert.Equal("Triangles", sec.SectionName)
                Dim mo = sec.Motifs.Single()
                Assert.Equal("tri", mo.MotifName)
                Assert.Equal("LACEITEM_DOT LACEITEM_DOT LACEITEM_GIMP", String.Join(" ", mo.MotifItems.Select(Function(i) i.Type)))
                Assert.Equal({0, 0, 1}, mo.MotifItems.Select(Function(i) CInt(i.Layer)))
                Assert.Equal(New Point(336, 240), mo.MotifItems(2).EndPt)
                Assert.Equal(1, mc.NumberOfMotifs())
            Next
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub LoadMotifPlacesTheChosenMotifAtEachClickAsOneGroupWithOneUndo()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' a motif of three dots on layers 0, 0 and 1, in a folder of its own
            Dim mo As New Motif With {.MotifName = "tri"}
            For Each x In {240, 288, 336}
                ' Layer is x \ 300 by integer division: 240 and 288 give 0, and 336 gives 1. These
                ' match the layers 0, 0, 1 checked after placing.
                mo.MotifItems.Add(New clsLaceItem(doc, 0, LaceItemType.LACEITEM_DOT, New Point(x, 240), New Point(x, 240)) With {.Layer = CByte(x \ 300)})
            Next
            Dim fo As New MotifFolder("Old Motifs")
            fo.Sections.Add(New MotifSection("Triangles"))
            fo.Sections(0).Motifs.Add(mo)
            doc.MyMotifs.Folders.Add(fo)
            Dim emptyRow As String = Nothing
            Dim okOnEmpty As Boolean = True
            Dim caps = Answering(Sub() m.cmdLoadMotif.PerformClick(),
                                 Function(f)
                                     Dim lm = CType(f, frmLoadMotif)
                                     ' the first run's folder, whose one section is empty
                                     lm.ListViewFolders.Items(0).Selected = True
                                     emptyRow = lm.ListViewMotifs.Items(0).Text
                                     okOnEmpty = lm.cmdOK.Enabled
                                     ' Folder 1 is the one added above. Its only motif is chosen,
                                     ' and OK's result is handed back as the answer.
                                     lm.ListViewFolders.Items(1).Selected = True
                                     lm.ListViewMotifs.Items(0).Selected = True
                                     lm.cmdOK.PerformClick()
                                     Return lm.DialogResult
                                 End Function)
            Assert.Equal({"Load Motif"}, caps)
            Assert.Equal(Res._There_are_no_motifs_in_this_section___, emptyRow)
            Assert.False(okOnEmpty)
            ' Each click places a whole copy of the motif. The right click ends placing, so
            ' Motifing is false afterwards.
            PlaceAt(doc, New Point(42, 42))
            PlaceAt(doc, New Point(84, 60))
            RightClickAt(doc, New Point(100, 100))
            Assert.False(doc.Motifing)
            ' the second click is 252 by 108 units further on (one canvas pixel is 6 units)
            Dim pts = doc.Items.Select(Function(i) i.StartPt).ToList()
            ' Worked through: (84 − 42) × 6 = 252 and (60 − 42) × 6 = 108. So each item of the
            ' second copy sits at the first copy's point plus (252, 108).
            Assert.Equal(pts.Take(3).Select(Function(p) p + New Size(252, 108)), pts.Skip(3))
            ' The six items fall into two groups, one per click. Both copies keep the motif's
            ' layers 0, 0, 1.
            Assert.Equal(2, doc.Items.Select(Function(i) i.GroupID).Distinct().Count())
            Assert.Equal({0, 0, 1, 0, 0, 1}, doc.Items.Select(Function(i) CInt(i.Layer)))
            ' One Undo removes the second placement as a whole, leaving the first three points.
            m.cmdUndo.PerformClick()
            Assert.Equal(pts.Take(3), doc.Items.Select(Function(i) i.StartPt))

            ' Unless PasteMotifsToOriginalLayer is set, every item goes to the current layer.
            m.gPrefs.PasteMotifsToOriginalLayer = False
            doc.Layers.CurrentLayer = 2
            ' DoMotifOpen starts placing the motif by its ID without the dialog. After the undo,
            ' the three new items follow the three left, hence Skip(3).
            doc.DoMotifOpen(mo.MotifID)
            PlaceAt(doc, New Point(60, 80))
            RightClickAt(doc, New Point(60, 80))
            Assert.Equal({2, 2, 2}, doc.Items.Skip(3).Select(Function(i) CInt(i.Layer)))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub RestoreGivesBackTheBackedUpLibraryAndRefusesAFileWithoutMotifs()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' Before the backup, the library's first folder and section get one motif, "kept".
            doc.MyMotifs.Folders(0).Sections(0).Motifs.Add(New Motif With {.MotifName = "kept"})
            Dim dir = NewFolder()
            Dim lmb = Path.Combine(dir, "lib.lmb")
            Answering(Sub() m.cmdBackupMotifs.PerformClick(), Function(f) PickFile(f, lmb))
            doc.MyMotifs.Folders.Add(New MotifFolder("Later"))
            doc.MyMotifs.Folders(0).Sections(0).Motifs.Add(New Motif With {.MotifName = "later"})
            ' After the backup, a folder and a motif are added and saved. The library on disk then
            ' holds two motifs when the restores begin.
            doc.MyMotifs.SaveMotifCollection()

            Dim texts As New List(Of String)
            Dim restore = Function(file As String) Answering(Sub() m.cmdRestoreMotifs.PerformClick(),
                                                             Function(f)
                                                                 ' Only the dialog titled Open gets the file. Every
                                                                 ' other form's message text is collected and
                                                                 ' answered OK, so texts keeps the messages of both
                                                                 ' restores in order.
                                                                 If f.Text = "Open" Then Return PickFile(f, file)
                                                                 texts.Add(MessageText(f))
                                                                 Return DialogResult.OK
                                                             End Function)
            File.WriteAllText(Path.Combine(dir, "junk.lmb"), "not a library")
            restore(Path.Combine(dir, "junk.lmb"))
            Assert.Equal({Res.There_are_no_motifs___}, texts)
            ' The junk file is refused with the no-motifs message, and the saved library keeps
            ' both motifs.
            Assert.Equal(2, MotifCollection.LoadDefault("").NumberOfMotifs())
            restore(lmb)
            ' texts(1) is the first message of the second restore, which counts the backup's one
            ' motif and one folder. Afterwards both the loaded and the saved library hold exactly
            ' the backup, without "Later" or "later".
            Assert.Contains(Res.This_backup_contains___ & "1" & Res._motifs_in___ & "1" & Res._folders___, texts(1))
            For Each mc In {doc.MyMotifs, MotifCollection.LoadDefault("")}
                Assert.Single(mc.Folders)
                Assert.Equal({"kept"}, mc.Folders.SelectMany(Function(f) f.Sections).SelectMany(Function(s) s.Motifs).Select(Function(x) x.MotifName))
            Next

            ' An unreadable library is shown when a design loads it, and kept before a save.
            File.WriteAllText(Globals.AppSettingsFolder & "motifs.xml", "<MotifCollection>")
            texts.Clear()
            Answering(Sub() m.cmdNew.PerformClick(), Function(f)
                                                         texts.Add(MessageText(f))
                                                         Return DialogResult.OK
                                                     End Function)
            Assert.StartsWith("Error loading motifs:", Assert.Single(texts))
            ActiveDoc(m).MyMotifs.SaveMotifCollection()
            Assert.Equal("<MotifCollection>", File.ReadAllText(Globals.AppSettingsFolder & "motifs.xml.bad"))
        Finally
            Close(m)
        End Try
    End Sub

    <Fact>
    Public Sub SaveMotifShowsTheDemoRefusalAndLeavesTheLibrary()
        Dim m = StartMain()
        Try
            Dim doc = ActiveDoc(m)
            ' AddItem returns the new item, so it can be selected in the same line; the selected
            ' dot is what Save Motif is asked to store.
            AddItem(doc, LaceItemType.LACEITEM_DOT, New Point(240, 240), New Point(240, 240)).Selected = True
            Dim before = File.ReadAllText(Globals.AppSettingsFolder & "motifs.xml")
            Dim stillOpen As Boolean
            Dim caps = Answering(Sub() m.cmdSaveMotif.PerformClick(),
                                 Function(f)
                                     Dim sm = TryCast(f, frmSaveMotif)
                                     If sm Is Nothing Then Return DialogResult.OK
                                     sm.txtMotifName.Text = "mine"
                                     ' OK opens a message box, answered once this answer has returned.
                                     sm.BeginInvoke(Sub()
                                                        sm.cmdOK.PerformClick()
                                                        stillOpen = sm.Visible
                                                        sm.Close()
                                                    End Sub)
                                     Return DialogResult.None
                                 End Function)
            Assert.Equal({"Save Motif", "Function Not Available"}, caps)
            Assert.True(stillOpen)
            ' The library file's text is unchanged, and the in-memory library still holds no
            ' motifs.
            Assert.Equal(before, File.ReadAllText(Globals.AppSettingsFolder & "motifs.xml"))
            Assert.Equal(0, doc.MyMotifs.NumberOfMotifs())
        Finally
            Close(m)
        End Try
    End Sub
End Class
