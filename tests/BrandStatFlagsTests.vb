''' <summary>MainForm.Brand*, .CodeToIndex, .ChannelsAndFlags, .FlagPairsAndImageFiles: the brand table, the four meters, the description, the stat boost, the lock flags and tick all.</summary>
Public Class BrandStatFlagsTests

    Private Const BrandTable As Integer = 823996   ' data mode: 14 records 52 bytes apart
    Private Const FlagBytes As Integer = 2401420   ' data mode: 128 flag bytes

    ''' <summary>Each meter takes its track bar's value and its label shows it.</summary>
    <Fact>
    Public Sub MetersFollowTheirTrackBars()
        Using form As New MainForm()
            Dim bars = {form.tBarHEAD, form.tBarBODY, form.tBarARM, form.tBarLEG}
            Dim meters = {form.cfProgressBarHEAD, form.cfProgressBarBODY, form.cfProgressBarARM, form.cfProgressBarLEG}
            Dim labels = {form.label34, form.label35, form.label36, form.label37}
            Dim handlers = {"OnFirstTrackBarScroll", "OnSecondTrackBarScroll", "OnThirdTrackBarScroll", "OnFourthTrackBarScroll"}
            For k = 0 To 3
                bars(k).Value = 20 + k
                Run(form, handlers(k), bars(k), EventArgs.Empty)
                Assert.Equal(20 + k, CInt(meters(k).GetValue()))
                Assert.StartsWith(CStr(20 + k), labels(k).Text)
            Next
        End Using
    End Sub

    ''' <summary>Typing a third line into the description is refused: its last character goes.</summary>
    <Fact>
    Public Sub DescriptionRefusesAThirdLine()
        WithBoxCloser(Of MainForm)(Sub(form)
                          form.TBoxName2.Text = "one" & vbLf & "two"
                          Assert.Equal("one" & vbLf & "two", form.TBoxName2.Text)
                          form.TBoxName2.Text = "one" & vbLf & "two" & vbLf & "x"
                          Assert.Equal(2, form.TBoxName2.Lines.Length)
                          Assert.DoesNotContain("x", form.TBoxName2.Text)
                      End Sub)
    End Sub

    ''' <summary>Each amount box and its track bar keep the same value, whichever one moves.</summary>
    <Fact>
    Public Sub AmountBoxesAndTrackBarsStayEqual()
        Using form As New MainForm()
            Dim boxes = {form.numericUpDown2, form.numericUpDown84, form.numericUpDown85, form.numericUpDown86, form.numericUpDown87, form.numericUpDown88, form.numericUpDown89,
                         form.numericUpDown90, form.numericUpDown91, form.numericUpDown92, form.NumericUpDown82, form.NumericUpDown83, form.NumericUpDown93, form.numericUpDown3}
            Dim bars = {form.TrackBar15, form.TrackBar16, form.trackBar17, form.trackBar18, form.trackBar19, form.trackBar20, form.trackBar21,
                        form.trackBar22, form.trackBar23, form.trackBar24, form.TrackBar25, form.TrackBar26, form.TrackBar27, form.trackBar28}
            For k = 0 To 13
                boxes(k).Value = -(k + 1)
                Assert.Equal(-(k + 1), bars(k).Value)
                bars(k).Value = k + 5
                Run(form, String.Format("SyncChannel{0:00}NumericFromTrack", k + 1), bars(k), EventArgs.Empty)
                Assert.Equal(k + 5, CInt(boxes(k).Value))
            Next
        End Using
    End Sub

    ''' <summary>Each lock flag and its unlock partner are exclusive: ticking one clears the other.</summary>
    <Fact>
    Public Sub LockFlagPairsAreExclusive()
        Using form As New MainForm()
            Dim pairs = {({form.GetCheckH(), form.GetStrictCheck()}), ({form.GetCheckG(), form.GetNotifyCheck()}), ({form.GetCheckF(), form.GetTraceCheck()}),
                         ({form.GetCheckE(), form.GetDebugCheck()}), ({form.GetCheckD(), form.GetLoggingCheck()}), ({form.GetCheckC(), form.GetCompactCheck()}),
                         ({form.GetCheckB(), form.GetCheckI()}), ({form.GetCheckA(), form.GetShowHiddenCheck()}), ({form.GetArchiveCheck(), form.GetAutoSaveCheck()}),
                         ({form.GetBackupCheck(), form.GetRequiredCheck()}), ({form.GetSecureCheck(), form.GetReadOnlyCheck()}), ({form.GetCaseCheck(), form.GetVisibleCheck()}),
                         ({form.GetCheckJ(), form.GetCheckK()})}
            For Each pair In pairs
                pair(0).Checked = True
                pair(1).Checked = True
                Assert.False(pair(0).Checked)
                pair(0).Checked = True
                Assert.False(pair(1).Checked)
            Next
        End Using
    End Sub

    ''' <summary>LoadRecords lists the 14 brand names; choosing a row shows its name, code and value.</summary>
    <Fact>
    Public Sub BrandTableListsNamesAndShowsTheChosenRecord()
        Dim path = IO.Path.GetTempFileName()
        Dim bytes(BrandTable + 14 * 52) As Byte
        For k = 0 To 13
            Text.Encoding.ASCII.GetBytes("Brand" & k).CopyTo(bytes, BrandTable + 52 * k)
            bytes(BrandTable + 52 * k + 48) = CByte(k + 2)
            bytes(BrandTable + 52 * k + 49) = CByte(60 + k)
        Next
        IO.File.WriteAllBytes(path, bytes)
        WithBoxCloser(Of MainForm)(Sub(form)
                          OpenDataFile(form, path)
                          Run(form, "LoadRecords", path)
                          Dim names = Enumerable.Range(0, 14).Select(Function(k) "Brand" & k).ToArray()
                          Assert.Equal(names, form.ComboBoxBrand.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
                          Assert.Equal(names, form.brandListView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                          form.brandListView.Items(3).Selected = True
                          Run(form, "OnBrandRowSelected", form.brandListView, EventArgs.Empty)
                          Assert.Equal("Brand3", form.brandnameTextBox1.Text)
                          Assert.Equal("5", GetMember(form, "selectedCode"))
                          Assert.Equal("63", form.logosize.Text)
                          Assert.True(form.checkBox3.Enabled)
                      End Sub)
        IO.File.Delete(path)
    End Sub

    ''' <summary>WriteFullRecord (the brand write) with a value over 255 shows its message, leaves the record as it was and
    ''' releases the file. The test sets offsetText, which OnBrandRowSelected takes from a hidden value.</summary>
    <Fact>
    Public Sub BrandWriteWithABadValueLeavesTheRecordAndTheFile()
        Dim path = IO.Path.GetTempFileName()
        Dim bytes(BrandTable + 14 * 52) As Byte
        Text.Encoding.ASCII.GetBytes("Brand3").CopyTo(bytes, BrandTable + 52 * 3)
        bytes(BrandTable + 52 * 3 + 48) = 5 : bytes(BrandTable + 52 * 3 + 49) = 63
        IO.File.WriteAllBytes(path, bytes)
        WithBoxCloser(Of MainForm)(Sub(form)
                          OpenDataFile(form, path)
                          SetMember(form, "offsetText", CStr(BrandTable + 52 * 3))
                          SetMember(form, "selectedCode", "7")
                          form.brandnameTextBox1.Text = "Other"
                          form.logosize.Text = "300"
                          Run(form, "WriteFullRecord", path)
                          Using New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                          End Using
                          Assert.Equal(bytes.Skip(BrandTable + 52 * 3).Take(52), IO.File.ReadAllBytes(path).Skip(BrandTable + 52 * 3).Take(52))
                      End Sub)
        IO.File.Delete(path)
    End Sub

    ''' <summary>The Flags tab's write: with checkBox1 each clear flag byte becomes 1, with checkBox2 each 1 becomes 0,
    ''' other bytes are kept, and the checksum at 24 follows.</summary>
    <Fact>
    Public Sub WriteDeviceSetsAndClearsTheFlagBytesAndTheChecksum()
        Dim path = IO.Path.GetTempFileName()
        Dim bytes(FlagBytes + 130) As Byte
        For k = 0 To 127
            bytes(FlagBytes + k) = CByte(k Mod 3)      ' 0, 1 and 2 in turn: 43 zeros, 43 ones, 42 twos
        Next
        bytes(27) = 127                                ' the checksum, the sum of the bytes from 28
        IO.File.WriteAllBytes(path, bytes)
        WithBoxCloser(Of MainForm)(Sub(form)
                          OpenDataFile(form, path)
                          form.checkBox1.Checked = True
                          Run(form, "WriteDeviceClick", form.Button19, EventArgs.Empty)
                          Dim written = IO.File.ReadAllBytes(path)
                          Assert.Equal(Enumerable.Range(0, 128).Select(Function(k) CByte(If(k Mod 3 = 2, 2, 1))).Concat({CByte(0)}).ToArray(), written.Skip(FlagBytes).Take(129).ToArray())
                          Assert.Equal(170, written(27))
                          form.checkBox1.Checked = False
                          form.checkBox2.Checked = True
                          Run(form, "WriteDeviceClick", form.Button19, EventArgs.Empty)
                          written = IO.File.ReadAllBytes(path)
                          Assert.Equal({CByte(0)}.Concat(Enumerable.Range(0, 128).Select(Function(k) CByte(If(k Mod 3 = 2, 2, 0)))).Concat({CByte(0)}).ToArray(), written.Skip(FlagBytes - 1).Take(130).ToArray())
                          Assert.Equal(84, written(27))
                      End Sub)
        IO.File.Delete(path)
    End Sub

    ''' <summary>"Check all" with the category blank ticks every row of the first list.</summary>
    <Fact>
    Public Sub CheckAllTicksEveryRowOfTheFirstList()
        Using form As New MainForm()
            form.ListView2.Items.AddRange({New ListViewItem("a"), New ListViewItem("b"), New ListViewItem("c")})
            form.EnableCheck.Checked = True
            Assert.True(form.ListView2.Items.Cast(Of ListViewItem).All(Function(row) row.Checked))
        End Using
    End Sub

    ''' <summary>The stat tab's write puts base + amount, held to 1-255, at +k of the loaded entry and 255 at +14+k;
    ''' a channel whose amount is 0 is left alone.</summary>
    <Fact>
    Public Sub WriteNumericValuesWritesBoostedValuesClamped()
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(path, New Byte(2999) {})
        WithBoxCloser(Of MainForm)(Sub(form)
                          OpenDataFile(form, path)
                          SetMember(form, "_entryOffset", "1000")
                          Dim bases = {form.Numv1, form.Numv2, form.Numv3, form.Numv4, form.Numv14}
                          Dim amounts = {form.numericUpDown2, form.numericUpDown84, form.numericUpDown85, form.numericUpDown86, form.numericUpDown3}
                          Dim values = {100, 20, 200, 50, 7}
                          Dim boosts = {10, -50, 100, 0, 5}
                          For k = 0 To 4
                              bases(k).Value = values(k)
                              amounts(k).Value = boosts(k)
                          Next
                          Run(form, "WriteNumericValues", form.button4, EventArgs.Empty)
                          Dim entry = IO.File.ReadAllBytes(path).Skip(1000).Take(28).ToArray()
                          Dim expected(27) As Byte
                          expected(0) = 110 : expected(1) = 1 : expected(2) = 255 : expected(13) = 12
                          expected(14) = 255 : expected(15) = 255 : expected(16) = 255 : expected(27) = 255
                          Assert.Equal(expected, entry)
                      End Sub)
        IO.File.Delete(path)
    End Sub

    ''' <summary>The form's fields as the data file's open command sets them (MainForm.OpenFiles: base offset 0).</summary>
    Private Shared Sub OpenDataFile(ByVal form As MainForm, ByVal path As String)
        SetMember(form, "_filePath", path)
        SetMember(form, "_baseOffset", "0")
        SetMember(form, "IsSecondaryMode", True)
    End Sub

End Class
