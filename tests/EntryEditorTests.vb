''' <summary>Issue 11: an entry loaded into the editor, edited through the form's handlers and saved.</summary>
Public Class EntryEditorTests
    Implements IDisposable

    ' The rating (ProgressReport) writes to the form's default instance, so the tests use that one,
    ' a new one for each test.
    Private Shared Function Form() As MainForm
        ' Each access goes through the My.Forms default instance, and Dispose sets it to Nothing
        ' after every test, so the next access builds a fresh MainForm.
        Return App.Forms.My.MyProject.Forms.MainForm
    End Function
    Public Sub Dispose() Implements IDisposable.Dispose
        App.Forms.My.MyProject.Forms.MainForm = Nothing
    End Sub

    ''' <summary>
    ''' Index i here lines up with TrackBars and Meters, so one loop index pairs an up-down with its
    ''' track bar and its meter.
    ''' </summary>
    Private Shared Function UpDowns() As NumericUpDown()
        Return {Form.Numv1, Form.Numv2, Form.Numv3, Form.Numv4, Form.Numv5, Form.Numv6, Form.Numv7,
                Form.Numv8, Form.Numv9, Form.Numv10, Form.Numv11, Form.Numv12, Form.Numv13, Form.Numv14}
    End Function
    Private Shared Function TrackBars() As TrackBar()
        Return {Form.TrackBar1, Form.TrackBar2, Form.TrackBar3, Form.TrackBar4, Form.TrackBar5, Form.TrackBar6, Form.TrackBar7,
                Form.TrackBar8, Form.TrackBar9, Form.TrackBar10, Form.TrackBar11, Form.TrackBar12, Form.TrackBar13, Form.TrackBar14}
    End Function
    Private Shared Function Meters() As CfProgressBar()
        Return {Form.CfProgressBar1, Form.CfProgressBar2, Form.CfProgressBar3, Form.CfProgressBar4, Form.CfProgressBar5, Form.CfProgressBar6, Form.CfProgressBar7,
                Form.CfProgressBar8, Form.CfProgressBar9, Form.CfProgressBar10, Form.CfProgressBar11, Form.CfProgressBar12, Form.CfProgressBar13, Form.CfProgressBar14}
    End Function
    Private Shared Function SelectionBoxes() As ComboBox()
        Return {Form.FirstSelectionBox, Form.SecondSelectionBox, Form.ThirdSelectionBox, Form.FourthSelectionBox,
                Form.FifthSelectionBox, Form.SixthSelectionBox, Form.SeventhSelectionBox}
    End Function
    ''' <summary>
    ''' Private field names in the same order as SelectionBoxes, read and written by name through
    ''' GetMember and SetMember.
    ''' </summary>
    Private Shared ReadOnly CodeFields As String() = {"firstSelectionCode", "secondSelectionCode", "thirdSelectionCode",
        "fourthSelectionCode", "fifthSelectionCode", "sixthSelectionCode", "seventhSelectionCode"}

    <Fact>
    Public Sub ValuesRefuseZeroMoveTheirTrackBarsAndGiveTheRating()
        SetMember(Form, "_filePath", "entry.sav")
        Dim boxes = UpDowns(), tracks = TrackBars()
        For i = 0 To 13
            ' Going to 5 first makes the later 0 a real change, so ValueChanged runs; the handler
            ' turns the 0 into 1, and the track bar follows.
            boxes(i).Value = 5
            boxes(i).Value = 0
            Assert.Equal(1D, boxes(i).Value)
            Assert.Equal(1, tracks(i).Value)
        Next
        For i = 0 To 13
            boxes(i).Value = 100
        Next
        ' 2 x 100/7.14 + 100/11.32 + 100/11.42 + 100/11.4 + 100/13.12 + 100/21.02/2 + 100/17.62 + 100/17.52
        ' + 100/17.84 + 100/13.9 + 100/8.88/2 + 100/8.22 + 100/17.22 = 112.16
        Assert.Equal("112", Form.TextBox43.Text)
        Assert.Equal(100, tracks(13).Value)
    End Sub

    <Fact>
    Public Sub TrackBarsMoveTheirValuesAndMeters()
        Dim boxes = UpDowns(), tracks = TrackBars(), bars = Meters()
        For i = 0 To 13
            tracks(i).Value = 40 + i
            ' Setting Value in code raises no Scroll, so the protected OnScroll is invoked to act
            ' like a drag; each bar gets a distinct value from 40 to 53, so crossed wiring would
            ' show.
            GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tracks(i), {EventArgs.Empty})
            Assert.Equal(CDec(40 + i), boxes(i).Value)
            Assert.Equal(40.0 + i, bars(i).GetValue(), 6)
        Next
    End Sub

    <Fact>
    Public Sub HeightClampsAndShowsFeetAndInches()
        ' The label is feet, a mark, inches, a mark.
        Form.NumericUpDown1.Value = 182
        ' 182 cm is about 71.7 in, and the label shows 6 ft 0, so the inches come out as 72.
        Assert.Equal("6", Form.Label18.Text.Substring(0, 1))
        Assert.Equal("0", Form.Label18.Text.Substring(2, 1))
        ' The raw height kept for the file is the centimetre value times 21.6 with the fraction
        ' dropped, so 3931.2 gives 3931.
        Assert.Equal(3931, GetMember(Form, "_rawHeight"))
        Form.NumericUpDown1.Value = Form.NumericUpDown1.Maximum
        ' Setting the maximum clamps the value to 218 cm, about 85.8 in, which is shown as 7 ft 2.
        Assert.Equal(218D, Form.NumericUpDown1.Value)
        Assert.Equal("7", Form.Label18.Text.Substring(0, 1))
        Assert.Equal("2", Form.Label18.Text.Substring(2, 1))
        Form.NumericUpDown1.Value = Form.NumericUpDown1.Minimum
        Assert.Equal(160D, Form.NumericUpDown1.Value)
        ' At the 160 cm minimum, about 63 in or 5 ft 3, the label is four characters long, with
        ' one digit each for feet and inches.
        Assert.Equal(4, Form.Label18.Text.Length)
        Assert.Equal("3", Form.Label18.Text.Substring(2, 1))
    End Sub

    <Fact>
    Public Sub SelectionBoxesMapPositionsToCodesAndBack()
        Dim boxes = SelectionBoxes()
        For i = 0 To 6
            boxes(i).SelectedIndex = 2
            ' Position 2 stores code 7 and position 9 stores code 24, so the codes are not the
            ' positions.
            Assert.Equal(7, GetMember(Form, CodeFields(i)))
            boxes(i).SelectedIndex = 9
            Assert.Equal(24, GetMember(Form, CodeFields(i)))
            ' The value is written straight into the field, so no box handler runs; only
            ' RestoreSelections moves the boxes, to position 4 for code 11.
            SetMember(Form, CodeFields(i), 11)
        Next
        Run(Form, "RestoreSelections")
        For i = 0 To 6
            Assert.Equal(4, boxes(i).SelectedIndex)
        Next
    End Sub

    <Fact>
    Public Sub PopulateControlsAndSaveSettingsRoundTripAnEntry()
        ' The entry's first byte in the record, which the form reaches through the _baseOffset
        ' "100" and _entryOffset "200" set below; the offsets in the comments that follow count
        ' from here.
        Const E As Integer = 300
        Dim record(999) As Byte
        For i = 0 To 13
            ' Values 10 to 23, so the fourteenth up-down reads 23, and a changed first byte stands
            ' out from its unchanged neighbours.
            record(E + i) = CByte(10 + i)
        Next
        record(E + 28) = &HFE : record(E + 31) = 3
        ' &HFB at 41, read as a signed byte, is -5, which is what tBarBODY shows.
        record(E + 40) = 5 : record(E + 41) = &HFB : record(E + 42) = 2 : record(E + 43) = 0
        record(E + 50) = &HF : record(E + 51) = &H5B                  ' 3931 = 182 cm x 21.6
        Text.Encoding.ASCII.GetBytes("Alpha").CopyTo(record, E + 54)
        Text.Encoding.ASCII.GetBytes("Beta").CopyTo(record, E + 122)
        Text.Encoding.ASCII.GetBytes("Gamma").CopyTo(record, E + 214)
        ' Byte 252 holding 1 selects RadioButton2; after RadioButton1 is checked, the save writes
        ' 0 there and keeps the 2.
        record(E + 252) = 1 : record(E + 253) = 2
        Dim codes As Byte() = {0, 1, 7, 9, 11, 14, 24}
        ' Seven one-byte codes at 270 to 276: slot 6 gets position 5 for code 14, slot 7 gets
        ' position 9 for code 24, and the save turns slot 1's position 3 into code 9.
        codes.CopyTo(record, E + 270)
        Dim choices As Short() = {322, 125, 338, 343, 319, 104, 276, 131, 205, 512}
        For k = 0 To 9
            ' Ten big-endian 16-bit values from 300, high byte first; 338 selects position 2 of
            ' ComboBoxriv3 and 512 selects position 169 of comboBoxver5, and the save leaves all
            ' twenty bytes as they were.
            record(E + 300 + 2 * k) = CByte(choices(k) >> 8) : record(E + 301 + 2 * k) = CByte(choices(k) And &HFF)
        Next
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(path, record)
        Dim names = {Form.ComboBoxriv1, Form.ComboBoxriv2, Form.ComboBoxriv3, Form.ComboBoxriv4, Form.ComboBoxriv5,
                     Form.comboBoxver1, Form.comboBoxver2, Form.comboBoxver3, Form.comboBoxver4, Form.comboBoxver5}
        For Each combo In names
            combo.Items.Clear()
            For n = 0 To 169
                combo.Items.Add("name " & n)
            Next
        Next
        Form.PrimaryComboBox.Items.Clear()                  ' the 14 names LoadRecords lists on opening
        For n = 0 To 13
            Form.PrimaryComboBox.Items.Add("brand " & n)
        Next
        ' These are set before loading and asserted again afterwards, so PopulateControls must
        ' leave both as they are.
        Form.ComboBoxBrand.SelectedIndex = 5                ' the two combos of .21: team 5, mode 5 (its fifth item)
        Form.ComboBoxUbrand.SelectedIndex = 4
        SetMember(Form, "_filePath", path)
        SetMember(Form, "_baseOffset", "100")
        SetMember(Form, "_entryOffset", "200")        ' as the list handlers set it from _selectedValue

        Run(Form, "PopulateControls", path)
        Assert.Equal(CDec(23), Form.Numv14.Value)
        Assert.Equal(-5, Form.tBarBODY.Value)
        Assert.Equal("Alpha", Form.TBoxName1.Text)
        Assert.Equal("Beta", Form.TBoxName2.Text)
        Assert.Equal("Gamma", Form.TBoxName3.Text)
        Assert.True(Form.RadioButton2.Checked)
        Assert.Equal(5, Form.cBoxslot6.SelectedIndex)
        Assert.Equal(9, Form.cBoxslot7.SelectedIndex)
        Assert.Equal(2, Form.ComboBoxriv3.SelectedIndex)
        Assert.Equal(169, Form.comboBoxver5.SelectedIndex)
        Assert.Equal(5, Form.ComboBoxBrand.SelectedIndex)
        Assert.Equal(4, Form.ComboBoxUbrand.SelectedIndex)

        Form.Numv1.Value = 50
        Form.NumericUpDown1.Value = 200
        Form.RadioButton1.Checked = True
        Form.CBoxslot1.SelectedIndex = 3
        Form.TBoxName1.Text = "Om"
        Run(Form, "SaveSettings", path)

        Dim saved = IO.File.ReadAllBytes(path)
        IO.File.Delete(path)
        Assert.Equal(50, saved(E))
        Assert.Equal(record.Skip(E + 1).Take(13), saved.Skip(E + 1).Take(13))
        ' The fourteen bytes after the values come back as 255, although the record held zeros
        ' there.
        Assert.Equal(Enumerable.Repeat(CByte(255), 14), saved.Skip(E + 14).Take(14))
        Assert.Equal(New Byte() {&HFE, &HFE, &HFE, 3}, saved.Skip(E + 28).Take(4))
        Assert.Equal(New Byte() {5, &HFB, 2, 0}, saved.Skip(E + 40).Take(4))
        Assert.Equal(New Byte() {&H10, &HE0, &H10, &HE0}, saved.Skip(E + 48).Take(4))   ' 200 cm x 21.6 = 4320, twice
        Dim name = Text.Encoding.ASCII.GetString(saved, E + 54, 30)
        ' The test does not fix the padding byte, only that all 28 bytes after "Om" are the same
        ' one.
        Assert.Equal("Om" & New String(name(29), 28), name)           ' the old name padded over
        Assert.StartsWith("Beta", Text.Encoding.ASCII.GetString(saved, E + 122, 40))
        Assert.Equal(New Byte() {0, 2}, saved.Skip(E + 252).Take(2))
        Assert.Equal(New Byte() {9, 1, 7, 9, 11, 14, 24}, saved.Skip(E + 270).Take(7))
        Assert.Equal(record.Skip(E + 300).Take(20), saved.Skip(E + 300).Take(20))

        ' LoadSettings reads the entry as PopulateControls does: saved again, the scale, unit and codes are the file's.
        IO.File.WriteAllBytes(path, record)
        Run(Form, "LoadSettings", path)
        Run(Form, "SaveSettings", path)
        saved = IO.File.ReadAllBytes(path)
        IO.File.Delete(path)
        ' Both height copies now hold 3931 from the file, though the record's first copy at 48 was
        ' zero.
        Assert.Equal(New Byte() {&HF, &H5B, &HF, &H5B}, saved.Skip(E + 48).Take(4))
        Assert.Equal(New Byte() {1, 2}, saved.Skip(E + 252).Take(2))
        Assert.Equal(codes, saved.Skip(E + 270).Take(7))
    End Sub

End Class
