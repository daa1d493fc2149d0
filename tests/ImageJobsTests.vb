''' <summary>The save editor's batch extraction, image export and import, panels and gallery
''' (MainForm.FlagPairsAndImageFiles, .ImageImport, .ImageExport, .DataFilesAndGallery, .RosterCopy, .RecordConversion), on files and folders the tests write.</summary>
Public Class ImageJobsTests

    Private Const SlotFileSize As Integer = 1427352

    ''' <summary>VerifyEntry takes a replacement file whose header holds the two ids and a length no
    ''' bigger than the block, and refuses other ids or a longer length.</summary>
    <Fact>
    Public Sub VerifyEntryChecksIdsAndLength()
        Dim form As New MainForm()
        Try
            Assert.True(CBool(Run(form, "VerifyEntry", 512, 256, &H20000, Replacement(512, 256, &H20000, New Byte(7) {}))))
            Assert.False(CBool(Run(form, "VerifyEntry", 512, 256, &H20000, Replacement(128, 128, &H4000, New Byte(7) {}))))
            Assert.False(CBool(Run(form, "VerifyEntry", 512, 256, &H20000, Replacement(512, 256, &H20001, New Byte(7) {}))))
        Finally
            form.Dispose()
        End Try
    End Sub

    ''' <summary>PatchSavedata (primary) puts the replacement's payload word-swapped over the ticked
    ''' block, moves the byte-sum total in its three places and passes it on to the save.</summary>
    <Fact>
    Public Sub PatchSavedataReplacesTheBlockWordSwappedAndWritesTheTotals()
        Dim slot = TempFile(SlotFileSize)
        Dim save = TempFile(4096)
        Dim payload = Pattern(&H20000, 7)
        Using f As New FileStream(slot, FileMode.Open)
            f.Position = 53260 : f.Write(BE(131072 + 5), 0, 4)
            f.Position = 825204 : f.Write(Enumerable.Repeat(CByte(1), &H20000).ToArray(), 0, &H20000)
        End Using
        Dim form = OpenedForm(slot, save)
        Try
            form.GetCheckBox10().Checked = True
            SetMember(form, "blockFileA", Replacement(512, 256, &H20000, payload))
            Answering(Nothing, Sub() Run(form, "PatchSavedata"))

            Dim data = File.ReadAllBytes(slot)
            Assert.Equal(payload(1), data(825204))
            Assert.Equal(payload(0), data(825205))
            Assert.Equal(payload(&H1FFFF), data(825204 + &H1FFFE))
            Dim total = BE(5 + payload.Sum(Function(b) CInt(b)))
            For Each offset In {53260, 1426208, 1427348}
                Assert.Equal(total, data.Skip(offset).Take(4).ToArray())
            Next
            Assert.Equal(total, File.ReadAllBytes(save).Skip(1808).Take(4).ToArray())
        Finally
            form.Dispose()
        End Try
    End Sub

    ''' <summary>ExportFiles writes each ticked block with its header (the third pair gated by
    ''' GroupBox52, not GroupBox62), a second export too; importing the files back restores the blocks.</summary>
    <Fact>
    Public Sub ExportedBlocksImportBackToTheOriginal()
        Dim slot = TempFile(SlotFileSize)
        Dim first = Pattern(&H20000, 3)
        Dim third = Pattern(&H20000, 11)
        Using f As New FileStream(slot, FileMode.Open)
            f.Position = 825204 : f.Write(first, 0, first.Length)
            f.Position = 1273788 : f.Write(third, 0, third.Length)
        End Using
        Dim form = OpenedForm(slot, TempFile(4096))
        Try
            form.GetCheckBox22().Text = "first"
            form.GetCheckBox2().Text = "third"
            form.GetCheckBox22().Checked = True
            form.GetCheckBox2().Checked = True
            form.GetGroupBox62().Enabled = False
            Dim folder = TempFolder()
            Answering(TempFolder(), Sub() Run(form, "ExportFiles"))
            Answering(folder, Sub() Run(form, "ExportFiles"))
            Dim exported = Directory.GetFiles(folder).OrderBy(Function(p) p).ToArray()
            Assert.Equal(2, exported.Length)
            For Each file In exported
                Assert.True(CBool(Run(form, "VerifyEntry", 512, 256, &H20000, file)))
            Next

            IO.File.WriteAllBytes(slot, New Byte(SlotFileSize - 1) {})
            form.GetCheckBox10().Checked = True
            form.GetCheckBox42().Checked = True
            SetMember(form, "blockFileA", exported(0))
            SetMember(form, "blockFileG", exported(1))
            Answering(Nothing, Sub() Run(form, "PatchSavedata"))
            Dim data = IO.File.ReadAllBytes(slot)
            Assert.Equal(first, data.Skip(825204).Take(&H20000).ToArray())
            Assert.Equal(third, data.Skip(1273788).Take(&H20000).ToArray())
        Finally
            form.Dispose()
        End Try
    End Sub

    ''' <summary>The folder list starts empty when listed again; ApplySelectedPatches extracts each
    ''' ticked row's block (length at 53268, name at 53284, payload at 61608) into its own file.</summary>
    <Fact>
    Public Sub ApplySelectedPatchesExtractsEachTickedRowsNamedBlock()
        Dim folder = TempFolder()
        Dim payloads = {Pattern(100, 1), Pattern(60, 2)}
        For k = 0 To 1
            Dim data(61608 + payloads(k).Length - 1) As Byte
            BE(8360 + payloads(k).Length).CopyTo(data, 53268)
            Text.Encoding.ASCII.GetBytes(If(k = 0, "FIRSTBLOCKNAME__________", "SECONDBLOCKNAME_________")).CopyTo(data, 53284)
            payloads(k).CopyTo(data, 61608)
            File.WriteAllBytes(Path.Combine(folder, "row" & k), data)
        Next
        Dim form As New MainForm()
        Try
            SetMember(form, "IsPrimaryMode", True)
            SetMember(form, "selectedFolder", folder)
            form.GetOptionsGroup2().Text = folder
            form.GetResultList().Items.Add("stale")
            Run(form, "ListFolderFiles")
            Assert.Empty(form.GetResultList().Items)
            For k = 0 To 1
                form.GetResultList().Items.Add("").SubItems.Add("row" & k)
                form.GetResultList().Items(k).Checked = True
            Next
            Answering(Nothing, Sub() Run(form, "ApplySelectedPatches", Nothing, EventArgs.Empty))
            Assert.Equal(payloads(0), File.ReadAllBytes(Directory.GetFiles(folder, "FIRSTBLOCKNAME*").Single()))
            Assert.Equal(payloads(1), File.ReadAllBytes(Directory.GetFiles(folder, "SECONDBLOCKNAME*").Single()))
        Finally
            form.Dispose()
        End Try
    End Sub

    ''' <summary>The radios show their own group of controls and hide the others; the slot panel shows
    ''' with the slot list still empty, as before a save is opened.</summary>
    <Fact>
    Public Sub RadiosShowTheirPanels()
        Dim form As New MainForm()
        Try
            form.Show()
            form.TabControl1.SelectedTab = form.TabPage8
            form.radioButton6.Checked = True
            Assert.True(form.GroupBox3.Visible)
            Assert.False(form.GroupBox4.Visible Or form.groupBox6.Visible Or form.groupBox7.Visible)
            Assert.True(form.Button8.Enabled And form.button11.Enabled And form.button12.Enabled And Not form.Button13.Enabled)
            form.radioButton5.Checked = True
            Assert.True(form.groupBox6.Visible And form.groupBox7.Visible)
            Assert.False(form.GroupBox3.Visible Or form.GroupBox4.Visible Or form.Button8.Enabled)
            form.radioButton7.PerformClick()
            For k = 0 To 49
                form.GetListView32().Items.Add(CStr(k)).SubItems.Add("slot")
            Next
            form.radioButton7.PerformClick()
            Assert.True(form.GroupBox4.Visible And form.Button13.Enabled)
            Assert.False(form.GroupBox3.Visible Or form.groupBox6.Visible Or form.Button8.Enabled)
            form.RadioButton10.Checked = True
            Assert.True(form.panel12.Visible And Not form.Panel3.Visible)
            form.RadioButton11.Checked = True
            Assert.True(form.Panel3.Visible And Not form.panel12.Visible)

            form.TabControl1.SelectedTab = form.tabPage7
            form.radioButton3.Checked = True
            Assert.True(form.groupBox11.Visible And form.GroupBox30.Visible)
            Assert.False(form.groupBox9.Visible Or form.groupBox10.Visible Or form.button6.Enabled)
            form.radioButton4.Checked = True
            Assert.True(form.groupBox9.Visible And form.groupBox10.Visible And form.button6.Enabled)
            Assert.False(form.groupBox11.Visible Or form.GroupBox30.Visible)
        Finally
            form.Close()
        End Try
    End Sub

    ''' <summary>Choosing a gallery name loads its three previews from the address the GalleryAddress
    ''' setting holds (the stand-in on this machine); a click on a preview makes it the background;
    ''' saving the previews again keeps the files already there.</summary>
    <Fact>
    Public Sub GalleryLoadsThePreviewsAndSavesWithoutOverwriting()
        Dim gallery = TempFolder()
        Directory.CreateDirectory(Path.Combine(gallery, "Background2"))
        For n = 1 To 3
            Using picture As New Bitmap(10 * n, 8)
                picture.Save(Path.Combine(gallery, "Background2", n & ".png"), Imaging.ImageFormat.Png)
            End Using
        Next
        Dim port As Integer
        Dim standIn = StartStandIn("users.txt """ & gallery & """", port)
        Dim address = App.Forms.My.MySettings.Default.GalleryAddress
        Dim form As New MainForm()
        Try
            App.Forms.My.MySettings.Default.GalleryAddress = "http://127.0.0.1:" & port & "/gallery/"
            form.Show()
            form.TabControl1.SelectedTab = form.tabPage9
            form.galleryListView.Items(1).Selected = True
            Assert.Equal("Background2", form.GetLabel110().Text)
            Assert.Equal({10, 20, 30}, {form.GetPictureBox2(), form.GetPictureBox1(), form.GetPictureBox3()}.Select(Function(p) p.BackgroundImage.Width))
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.GetPictureBox3(), {EventArgs.Empty})
            Assert.Same(form.GetPictureBox3().BackgroundImage, form.GetPictureBox4().BackgroundImage)

            Dim folder = TempFolder()
            Answering(folder, Sub() Run(form, "BrowseForFolder", Nothing, EventArgs.Empty))
            Run(form, "SaveBackgroundImages", Nothing, EventArgs.Empty)
            Dim saved = Directory.GetFiles(folder)
            Assert.Equal(3, saved.Length)
            File.WriteAllText(saved(0), "kept")
            Run(form, "SaveBackgroundImages", Nothing, EventArgs.Empty)
            Assert.Equal("kept", File.ReadAllText(saved(0)))
        Finally
            form.Close()
            App.Forms.My.MySettings.Default.GalleryAddress = address
            standIn.Kill()
        End Try
    End Sub

    ' A form with the fields the open commands and the slot choice set: primary mode, the save at
    ' offset 0 and the slot's companion file in GroupBox4.
    Private Shared Function OpenedForm(ByVal slot As String, ByVal save As String) As MainForm
        Dim form As New MainForm()
        SetMember(form, "IsPrimaryMode", True)
        SetMember(form, "_filePath", save)
        SetMember(form, "_baseOffset", "0")
        form.GetGroupBox4().Text = slot
        Return form
    End Function

    ''' <summary>Runs an action while a timer answers the dialogs it opens: a folder dialog gets the
    ''' folder, a message box is closed.</summary>
    Private Shared Sub Answering(ByVal folder As String, ByVal action As Action)
        Dim answerer As New Timer With {.Interval = 50}
        AddHandler answerer.Tick, Sub()
                                      For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                          Dim owner = box.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(box)
                                          If TypeOf owner Is FolderBrowserDialog Then
                                              CType(owner, FolderBrowserDialog).SelectedPath = folder
                                              box.DialogResult = DialogResult.OK
                                          Else
                                              box.Close()
                                          End If
                                      Next
                                  End Sub
        answerer.Start()
        Try
            action()
        Finally
            answerer.Dispose()
        End Try
    End Sub

    ' A replacement file: ids and length as little-endian Int32 at 12, 16, 20; the payload from 128.
    Private Shared Function Replacement(ByVal first As Integer, ByVal second As Integer, ByVal length As Integer, ByVal payload As Byte()) As String
        Dim data(127 + payload.Length) As Byte
        BitConverter.GetBytes(first).CopyTo(data, 12)
        BitConverter.GetBytes(second).CopyTo(data, 16)
        BitConverter.GetBytes(length).CopyTo(data, 20)
        payload.CopyTo(data, 128)
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllBytes(file, data)
        Return file
    End Function

    Private Shared Function Pattern(ByVal size As Integer, ByVal seed As Integer) As Byte()
        Dim data(size - 1) As Byte
        Call New Random(seed).NextBytes(data)
        Return data
    End Function

    Private Shared Function BE(ByVal value As Integer) As Byte()
        Dim bytes = BitConverter.GetBytes(value)
        Array.Reverse(bytes)
        Return bytes
    End Function

    Private Shared Function TempFile(ByVal size As Integer) As String
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllBytes(file, New Byte(size - 1) {})
        Return file
    End Function

    Private Shared Function TempFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

End Class
