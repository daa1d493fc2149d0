''' <summary>Roster copy between a slot file and a save (MainForm.RosterCopy, .SlotFileList, .SlotsAndRecords), a slot's flag, the record import, and the record file's list and conversion (MainForm.SlotsAndRecords, .RecordConversion).</summary>
Public Class RosterRecordTests

    ''' <summary>
    ''' Byte length of one slot in the slot file; slot n starts at n * SlotSize, so slot 2 starts at
    ''' 124358704.
    ''' </summary>
    Private Const SlotSize As Long = 62179352
    ''' <summary>
    ''' Byte length of one record; record n starts at n * RecordSize.
    ''' </summary>
    Private Const RecordSize As Long = 626760

    ''' <summary>LoadSlotFileEntries lists the 50 slots: twelve spaces mark an empty slot, else the slot's number byte and name.</summary>
    <Fact>
    Public Sub LoadEntries2ListsTheFiftySlots()
        WithForm(Sub(form, dir, boxes)
                     ' The files are created at full size and zero-filled, so only the poked bytes
                     ' differ from zero.
                     Dim slots = Sparse(dir, "slots", 50 * SlotSize)
                     ' Slots 0 and 3 start with twelve spaces, the empty marker; slot 2 stays all
                     ' zero.
                     Poke(slots, 0, Text.Encoding.ASCII.GetBytes(New String(" "c, 12)))
                     Poke(slots, 3 * SlotSize, Text.Encoding.ASCII.GetBytes(New String(" "c, 12)))
                     ' Slot 1 gets the number byte 7, followed by its name in UTF-16.
                     Poke(slots, SlotSize + 1353736, New Byte() {7})
                     Poke(slots, SlotSize + 1353737, Text.Encoding.Unicode.GetBytes("Roster"))
                     SetMember(form, "firstFilePath", slots)
                     Run(form, "LoadSlotFileEntries", slots)
                     Dim rows = form.GetListView1().Items
                     Assert.Equal(50, rows.Count)
                     Assert.Equal("7", rows(1).Text)
                     Assert.StartsWith("Roster", rows(1).SubItems(1).Text)
                     Assert.Equal("0", rows(2).Text)
                     ' The zeroed slot 2 lists "0", but the marked slots 0 and 3 show something
                     ' else and match each other, so the marker, not zero bytes, decides what
                     ' counts as empty.
                     Assert.NotEqual("0", rows(0).Text)
                     Assert.Equal(rows(0).Text, rows(3).Text)
                     Assert.Equal(rows(0).SubItems(1).Text, rows(3).SubItems(1).Text)
                 End Sub)
    End Sub

    ''' <summary>Mode 1 copies the chosen slot into the save: the image word-swapped around the save's hole, without the slot's 1984 extra bytes, and the total less their sum in its three places.</summary>
    <Fact>
    Public Sub PatchCopiesSlotIntoSave()
        WithForm(Sub(form, dir, boxes)
                     Dim slots = Sparse(dir, "slots", 2 * SlotSize)
                     Dim save = Sparse(dir, "save", 1427352)
                     ' The slot's total at +12 is 100000, stored most significant byte first as 00
                     ' 01 86 A0.
                     Poke(slots, SlotSize + 12, New Byte() {0, 1, &H86, &HA0})
                     ' These bytes must appear at 825204 in the save, swapped in pairs as 2, 1, 4,
                     ' 3.
                     Poke(slots, SlotSize + 755572, New Byte() {1, 2, 3, 4})
                     ' Only the 5 falls among the bytes that are left out, so the total drops to
                     ' 100000 - 5 = 99995, written as 00 01 86 9B.
                     Poke(slots, SlotSize + 1355000, New Byte() {5})
                     ' The 9 is copied into the save at 1424488 and is not subtracted from the
                     ' total.
                     Poke(slots, SlotSize + 1356840, New Byte() {9})
                     SetMember(form, "firstFilePath", slots)
                     SetMember(form, "secondFilePath", save)
                     SetMember(form, "selectedIndex", 1)
                     form.GetRadioButton1().Checked = True
                     Run(form, "OnPatchClick", Nothing, EventArgs.Empty)
                     Dim bytes = File.ReadAllBytes(save)
                     Assert.Equal(New Byte() {2, 1, 4, 3}, bytes.Skip(825204).Take(4).ToArray())
                     Assert.Equal(9, bytes(1424488))
                     For Each place In {53260, 1426208, 1427348}
                         Assert.Equal(New Byte() {0, 1, &H86, &H9B}, bytes.Skip(place).Take(4).ToArray())
                     Next
                     ' Both boxes are answered Yes by WithForm's timer; the count shows that
                     ' exactly two appeared.
                     Assert.Equal(2, boxes.Count)
                 End Sub)
    End Sub

    ''' <summary>Mode 2 copies the save into the slot with its ids and totals; a second copy onto the slot just written is refused and stops after its message.</summary>
    <Fact>
    Public Sub PatchCopiesSaveIntoSlotOnce()
        WithForm(Sub(form, dir, boxes)
                     Dim slots = Sparse(dir, "slots", 50 * SlotSize)
                     Dim save = Sparse(dir, "save", 1427352)
                     ' The save's total is 100000 at 53260, and its pair-swapped bytes at 825204
                     ' are expected back in order in the slot.
                     Poke(save, 53260, New Byte() {0, 1, &H86, &HA0})
                     Poke(save, 825204, New Byte() {2, 1, 4, 3})
                     Poke(save, 1424220, New Byte() {0, &HFE, 3, &HE8})
                     Poke(save, 1426222, New Byte() {7})
                     Dim before = File.ReadAllBytes(save)
                     SetMember(form, "firstFilePath", slots)
                     SetMember(form, "secondFilePath", save)
                     SetMember(form, "selectedIndex", 2)
                     form.GetRadioButton2().Checked = True
                     Run(form, "OnPatchClick", Nothing, EventArgs.Empty)
                     Dim slot = Peek(slots, 2 * SlotSize, 1359704)
                     Assert.Equal(New Byte() {1, 2, 3, 4}, slot.Skip(755572).Take(4).ToArray())
                     Assert.Equal(New Byte() {&HF, &HA1, &HF, &HAB, &HF, &HC9, &HF, &HDD}, slot.Skip(1353938).Take(8).ToArray())
                     Assert.Equal(New Byte() {2, &H27, 0, &HFF}, slot.Skip(1354588).Take(4).ToArray())
                     Assert.Equal(7, slot(1358574))
                     ' The expected total starts at 100000, removes the save's sums over 1136
                     ' bytes at 1426212 and 660 bytes at 1423570, and adds the slot's sums over
                     ' ranges of the same lengths at 1358564 and 1353938.
                     Dim total = 100000L - Sum(before, 1426212, 1136) - Sum(before, 1423570, 660) + Sum(slot, 1358564, 1136) + Sum(slot, 1353938, 660)
                     For Each place In {12, 1358560, 1359700}
                         Assert.Equal(BitConverter.GetBytes(CUInt(total)).Reverse().ToArray(), slot.Skip(place).Take(4).ToArray())
                     Next
                     Assert.Equal(2, boxes.Count)
                     ' Zeroing the written word and patching again shows whether a second copy
                     ' happens: a third box appears and the word stays zero.
                     Poke(slots, 2 * SlotSize + 755572, New Byte() {0, 0, 0, 0})
                     Run(form, "OnPatchClick", Nothing, EventArgs.Empty)
                     Assert.Equal(3, boxes.Count)
                     Assert.Equal(New Byte() {0, 0, 0, 0}, Peek(slots, 2 * SlotSize + 755572, 4))
                 End Sub)
    End Sub

    ''' <summary>Cleaning a slot's flag in the data file's mode: the companion file beside the Export folder loses the
    ''' flagged size from its total in three places and its flag, and the data file takes the new total; in the save's
    ''' mode the same for the companion named with the slot (from 10 up; below, a hidden prefix) and the save.</summary>
    <Fact>
    Public Sub CleanSlotFlagWritesTheCompanionFileBesideTheExportFolder()
        WithForm(Sub(form, dir, boxes)
                     ' The data file sits inside Export, and the companion with the same name sits
                     ' one level up, in the temporary folder itself.
                     Directory.CreateDirectory(Path.Combine(dir, "Export"))
                     Dim save = Sparse(Path.Combine(dir, "Export"), "DATA", 2453032)
                     Dim companion = Sparse(dir, "DATA", 2 * SlotSize)
                     ' The companion's slot 1 has total 100000 and flag 5, so cleaning must give
                     ' 99995 and a zero flag.
                     Poke(companion, SlotSize + 12, New Byte() {0, 1, &H86, &HA0})
                     Poke(companion, SlotSize + 1359601, New Byte() {5})
                     SetMember(form, "_filePath", save)
                     SetMember(form, "_baseOffset", "0")
                     SetMember(form, "IsSecondaryMode", True)
                     Run(form, "InitializeValues") ' numbers in place of the hidden slot table
                     Dim slots = CType(Run(form, "GetListView32"), ListView)
                     For row = 0 To 49
                         slots.Items.Add(CStr(row)).SubItems.Add("Slot " & row)
                     Next
                     ' Reading Handle creates the list's window, so the selection set below is
                     ' held by the control when the handler reads it.
                     slots.Handle.ToString()
                     slots.Items(1).Selected = True
                     Run(form, "HandleSlotAction", Nothing, EventArgs.Empty)
                     For Each place In {12, 1358560, 1359700}
                         Assert.Equal(New Byte() {0, 1, &H86, &H9B}, Peek(companion, SlotSize + place, 4))
                     Next
                     Assert.Equal(New Byte() {0}, Peek(companion, SlotSize + 1359601, 1))
                     ' The data file takes the new total at 446464 + 3792 = 450256.
                     Assert.Equal(New Byte() {0, 1, &H86, &H9B}, Peek(save, 446464 + 3792, 4))
                     Assert.Equal(1, boxes.Count)
                     Dim primary = Sparse(Path.Combine(dir, "Export"), "SAVE", 1427352)
                     ' Slot 12 is at least 10, so its companion is named SAVE12 with no prefix.
                     Dim numbered = Sparse(dir, "SAVE12", 1427352)
                     Poke(numbered, 53260, New Byte() {0, 1, &H86, &HA0})
                     Poke(numbered, 1427249, New Byte() {5})
                     ' The save's flag is set to 9 so that clearing it is visible; its total word
                     ' starts at zero.
                     Poke(primary, 489980 + 1877, New Byte() {9})
                     SetMember(form, "_filePath", primary)
                     SetMember(form, "IsSecondaryMode", False)
                     SetMember(form, "IsPrimaryMode", True)
                     ' Row 1 is deselected so that only row 12 is picked.
                     slots.Items(1).Selected = False
                     slots.Items(12).Selected = True
                     Run(form, "HandleSlotAction", Nothing, EventArgs.Empty)
                     For Each place In {53260, 1426208, 1427348}
                         Assert.Equal(New Byte() {0, 1, &H86, &H9B}, Peek(numbered, place, 4))
                     Next
                     Assert.Equal(New Byte() {0}, Peek(numbered, 1427249, 1))
                     ' The save's total goes from zero to 99995, so it receives the companion's
                     ' new total rather than reducing its own.
                     Assert.Equal(New Byte() {0, 1, &H86, &H9B}, Peek(primary, 489980 + 1808, 4))
                     Assert.Equal(New Byte() {0}, Peek(primary, 489980 + 1877, 1))
                     Assert.Equal(2, boxes.Count)
                 End Sub)
    End Sub

    ''' <summary>Importing a record file: its header goes into the data file's record table at the picked row, and
    ''' the file is copied beside the Export folder, named with the row (from 10 up; below, a hidden prefix), with the offsets written in.</summary>
    <Fact>
    Public Sub ImportRecordWritesTheHeaderAndTheNumberedCopy()
        WithForm(Sub(form, dir, boxes)
                     Directory.CreateDirectory(Path.Combine(dir, "Export"))
                     Dim save = Sparse(Path.Combine(dir, "Export"), "DATA", 2453032)
                     Dim record = Sparse(dir, "record.bdat", 53400)
                     ' Header bytes 1 to 128 are split in the record file, 56 at D004 and 72 at
                     ' D044, and must land together as one 128-byte block in the table.
                     Dim header = Enumerable.Range(1, 128).Select(Function(i) CByte(i)).ToArray()
                     Poke(record, &HD004, header.Take(56).ToArray())
                     Poke(record, &HD044, header.Skip(56).ToArray())
                     ' Five words whose expected order in the table is 1, 2, 4, 5, 3, with the
                     ' third word moved to the end.
                     Poke(record, &HD08E, New Byte() {0, 1, 0, 2, 0, 3, 0, 4, 0, 5})
                     SetMember(form, "_filePath", save)
                     SetMember(form, "_baseOffset", "0")
                     ' These hex strings must appear in the copy as the bytes AA BB at 881 and CC
                     ' DD at 1021.
                     SetMember(form, "_offsetA", "AABB")
                     SetMember(form, "_offsetB", "CCDD")
                     SetMember(form, "IsSecondaryMode", True)
                     Run(form, "FillDumpList", save)
                     Dim rows = form.GetListView3()
                     rows.Handle.ToString()
                     ' Row 12's table entry starts at 295072 + 12 * 204 = 297520, and its copy is
                     ' named DATA12, since 12 is at least 10.
                     rows.Items(12).Selected = True
                     ' Calling Button17's protected OnClick runs its click handler, which performs
                     ' the import.
                     Run(form.Button17, "OnClick", EventArgs.Empty)
                     Assert.Equal(header, Peek(save, 295072 + 12 * 204, 128))
                     Assert.Equal(New Byte() {0, 1, 0, 2, 0, 4, 0, 5, 0, 3}, Peek(save, 295072 + 12 * 204 + 192, 10))
                     Dim copy = File.ReadAllBytes(Path.Combine(dir, "DATA12"))
                     Assert.Equal(header.Take(56), copy.Skip(&HD004).Take(56))
                     Assert.Equal(New Byte() {&HAA, &HBB}, copy.Skip(881).Take(2))
                     Assert.Equal(New Byte() {&HCC, &HDD}, copy.Skip(1021).Take(2))
                     Assert.Equal(2, boxes.Count)
                 End Sub, "record.bdat")
    End Sub

    ''' <summary>FillSlotList lists the record file's 50 records: a non-zero word at +4 marks a used record, named from +72.</summary>
    <Fact>
    Public Sub FillSlotListListsTheFiftyRecords()
        WithForm(Sub(form, dir, boxes)
                     Dim records = Sparse(dir, "records", 50 * RecordSize)
                     ' Record 0 sets the first byte of its word at +4 and record 49 the last byte,
                     ' so a non-zero byte at either end marks a used record.
                     Poke(records, 4, New Byte() {1})
                     Poke(records, 72, Text.Encoding.ASCII.GetBytes("FIRST"))
                     Poke(records, 49 * RecordSize + 4, New Byte() {0, 0, 0, 1})
                     Poke(records, 49 * RecordSize + 72, Text.Encoding.ASCII.GetBytes("LAST"))
                     Run(form, "FillSlotList", records, form.GetListView2())
                     Dim rows = form.GetListView2().Items
                     Assert.Equal(50, rows.Count)
                     Assert.Equal("0", rows(0).Text)
                     Assert.StartsWith("FIRST", rows(0).SubItems(1).Text)
                     Assert.Equal("49", rows(49).Text)
                     Assert.StartsWith("LAST", rows(49).SubItems(1).Text)
                     ' Record 1 is all zero, so its row is not listed as used with number 1.
                     Assert.NotEqual("1", rows(1).Text)
                 End Sub)
    End Sub

    ''' <summary>Mode one copies a record into the single file word-swapped; mode two brings it back unchanged into another record.</summary>
    <Fact>
    Public Sub ConvertRecordRoundTrips()
        WithForm(Sub(form, dir, boxes)
                     Dim records = Sparse(dir, "records", 50 * RecordSize)
                     ' The single file is a 53248-byte lead followed by one record.
                     Dim lone = Sparse(dir, "single", 53248 + RecordSize)
                     ' Bytes at +100 must pass through unchanged, while those at +2052 are
                     ' swapped.
                     Poke(records, RecordSize + 100, New Byte() {&HAA, &HBB})
                     Poke(records, RecordSize + 2052, New Byte() {1, 2})
                     ' Only the first pair is swapped, to 4, 3, and 5, 6 stay in place, so the
                     ' swapped range ends inside these four bytes.
                     Poke(records, RecordSize + 487430, New Byte() {3, 4, 5, 6})
                     SetMember(form, "recordFilePath", records)
                     SetMember(form, "singleFilePath", lone)
                     SetMember(form, "convertRecordIndex", 1)
                     form.GetRadioButton5().Checked = True
                     Run(form, "OnConvertClick", Nothing, EventArgs.Empty)
                     Dim copy = Peek(lone, 53248, CInt(RecordSize))
                     Assert.Equal(New Byte() {&HAA, &HBB}, copy.Skip(100).Take(2).ToArray())
                     Assert.Equal(New Byte() {2, 1}, copy.Skip(2052).Take(2).ToArray())
                     Assert.Equal(New Byte() {4, 3, 5, 6}, copy.Skip(487430).Take(4).ToArray())
                     SetMember(form, "convertRecordIndex", 2)
                     form.RadioButton12.Checked = True
                     Run(form, "OnConvertClick", Nothing, EventArgs.Empty)
                     ' Record 2 now equals record 1 byte for byte, so mode two undoes the swaps
                     ' made by mode one.
                     Assert.Equal(Peek(records, RecordSize, CInt(RecordSize)), Peek(records, 2 * RecordSize, CInt(RecordSize)))
                     ' After the conversion the record list is filled again with all 50 rows.
                     Assert.Equal(50, form.ListView12.Items.Count)
                     Assert.Equal(2, boxes.Count)
                 End Sub)
    End Sub

    ''' <summary>Runs a test on a new MainForm in a temporary folder, answering Yes to each message box and counting them;
    ''' a file dialog gets the file pick of that folder.</summary>
    Private Shared Sub WithForm(ByVal test As Action(Of MainForm, String, List(Of String)), Optional ByVal pick As String = "")
        Dim boxes As New List(Of String)
        ' Every 50 ms each modal form is either a file dialog answered with the pick, or a box
        ' recorded by title and closed by setting DialogResult to Yes.
        Dim boxCloser As New Timer With {.Interval = 50}
        ' A random folder per test keeps files apart; it is removed with everything in it
        ' afterwards.
        Dim dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        AddHandler boxCloser.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           If Not AnswerFileDialog(box, Path.Combine(dir, pick)) Then
                                               boxes.Add(box.Text)
                                               box.DialogResult = DialogResult.Yes
                                           End If
                                       Next
                                   End Sub
        Directory.CreateDirectory(dir)
        Dim form As New MainForm()
        Try
            boxCloser.Start()
            test(form, dir, boxes)
        Finally
            ' The timer is disposed first, so it cannot tick while the form and the folder are
            ' being removed.
            boxCloser.Dispose()
            form.Dispose()
            Directory.Delete(dir, True)
        End Try
    End Sub

    ''' <summary>
    ''' FileMode.Create replaces any existing file, and SetLength extends the new file to the
    ''' length, with zero bytes.
    ''' </summary>
    Private Shared Function Sparse(ByVal dir As String, ByVal name As String, ByVal length As Long) As String
        Dim file = Path.Combine(dir, name)
        Using stream As New FileStream(file, FileMode.Create)
            stream.SetLength(length)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Overwrites bytes in place at the position, so files keep their length unless writing goes
    ''' past the end.
    ''' </summary>
    Private Shared Sub Poke(ByVal file As String, ByVal position As Long, ByVal bytes As Byte())
        Using stream As New FileStream(file, FileMode.Open)
            stream.Position = position
            stream.Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    Private Shared Function Peek(ByVal file As String, ByVal position As Long, ByVal count As Integer) As Byte()
        Dim bytes(count - 1) As Byte
        Using stream As New FileStream(file, FileMode.Open)
            stream.Position = position
            ' Read can return fewer bytes than requested, for example past the end of the file;
            ' any bytes not filled stay zero.
            stream.Read(bytes, 0, count)
        End Using
        Return bytes
    End Function

    Private Shared Function Sum(ByVal bytes As Byte(), ByVal position As Integer, ByVal count As Integer) As Long
        ' Adds the unsigned byte values as Long: the bytes 5 and 9 give 14.
        Return bytes.Skip(position).Take(count).Sum(Function(b) CLng(b))
    End Function

End Class
