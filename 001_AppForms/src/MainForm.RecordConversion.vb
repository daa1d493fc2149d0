Imports System.IO

Partial Public Class MainForm
    Inherits Form



    ''' <summary>
    ''' Writes one record, chosen by saveRecordIndex, into three files: a 204-byte slot in the main
    ''' file, a 626760-byte block in the first companion, and flags, a text slot and a second
    ''' 204-byte copy in the other companion. Checksums of the main file are then recomputed. The
    ''' values go out in the order value1 to value5, so value5 is written last although it is the
    ''' third value parameter.
    ''' </summary>
    Private Sub WritePatch(ByVal nameBytes() As Byte, ByVal imageData() As Byte, ByVal value1 As Integer, ByVal value2 As Integer, ByVal value5 As Integer, ByVal value3 As Integer, ByVal value4 As Integer)

        ' Each companion path is the main file path with a decoded substring replaced, followed by
        ' a decoded suffix.
        Dim msgnumber = _filePath.Replace(DecodeLiteral(""), DecodeLiteral(""))
        Dim werslistnumber = _filePath.Replace(DecodeLiteral(""), DecodeLiteral(""))

        Dim msg As String = msgnumber + DecodeLiteral("")
        Dim werslist As String = werslistnumber + DecodeLiteral("")

        ' Both existence checks run before the main file is opened, so a missing companion leaves
        ' every file unmodified.
        If Not System.IO.File.Exists(msg) Then
            MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
            Return
        End If

        If Not System.IO.File.Exists(werslist) Then
            MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
            Return
        End If

        Dim mainFile As PatchFile
        mainFile = New PatchFile(_filePath, PatchFile.EndianType.Little)

        ' Slots are 204 bytes apart starting at _baseOffset + 672032; for saveRecordIndex 2 the
        ' slot starts at _baseOffset + 672440.
        mainFile.StreamPosition = _baseOffset + 672032 + (saveRecordIndex * 204UL)

        mainFile.Writer.Write(nameBytes)

        ' The 64-byte gap is counted from where the name write left the stream, not from the slot
        ' start.
        mainFile.StreamPosition += 64
        mainFile.SwapEndian() ' change endian

        mainFile.FlushStream() ' write current file
        mainFile.Writer.WriteUInt16(value1)
        mainFile.Writer.WriteUInt16(value2)
        mainFile.Writer.WriteUInt16(value3)
        mainFile.Writer.WriteUInt16(value4)
        mainFile.Writer.WriteUInt16(value5)

        mainFile.CloseStream()

        Dim msgfile As PatchFile

        msgfile = New PatchFile(msg, PatchFile.EndianType.Little)

        ' One 626760-byte block per record, the same size WriteModeOne and WriteModeTwo move;
        ' index 3 starts at byte 1880280.
        msgfile.StreamPosition = 0 + (saveRecordIndex * 626760UL)

        msgfile.Writer.Write(imageData)
        msgfile.CloseStream()


        Dim werslistfile As PatchFile

        werslistfile = New PatchFile(werslist, PatchFile.EndianType.Little)


        ' Three one-byte flag tables start at 0, 229 and 458, each indexed by saveRecordIndex; for
        ' index 5 the bytes 5, 234 and 463 become 1.
        werslistfile.StreamPosition = saveRecordIndex
        werslistfile.Writer.WriteSByte(1)

        werslistfile.StreamPosition = saveRecordIndex

        werslistfile.StreamPosition += 229

        werslistfile.Writer.WriteSByte(1)

        werslistfile.StreamPosition = saveRecordIndex + 458

        werslistfile.Writer.WriteSByte(1)

        ' Each record has a 64-byte text slot from 690: the decoded hex pattern goes in first,
        ' then the rewind lets the ASCII text of GetTextBox2 overwrite the start of that slot.
        werslistfile.StreamPosition = 690 + (saveRecordIndex * 64UL)

        werslistfile.Writer.WriteHexBytes(DecodeLiteral(""))

        werslistfile.StreamPosition = 690 + (saveRecordIndex * 64UL)

        werslistfile.Writer.WriteAscii(GetTextBox2.Text)

        ' A second copy of the 204-byte record lives here from offset 18400, written with the same
        ' gap, byte-order switch and value order as in the main file.
        werslistfile.StreamPosition = 18400 + (saveRecordIndex * 204UL)

        werslistfile.Writer.Write(nameBytes)

        werslistfile.StreamPosition += 64

        werslistfile.SwapEndian() ' change endian

        werslistfile.FlushStream() ' write current file

        werslistfile.Writer.WriteUInt16(value1)
        werslistfile.Writer.WriteUInt16(value2)
        werslistfile.Writer.WriteUInt16(value3)
        werslistfile.Writer.WriteUInt16(value4)
        werslistfile.Writer.WriteUInt16(value5)

        werslistfile.CloseStream()

        ' Runs only after every stream is closed; the dump list refill below then shows the newly
        ' written data.
        ComputeNewChecksums(_filePath)

        MsgBox(DecodeLiteral(""), MsgBoxStyle.Information)

        FillDumpList(_filePath)


    End Sub

    ''' <summary>
    ''' Stores the position of the first selected item, scanning at most the first 50, in
    ''' convertRecordIndex for the copy methods; with no selection or an empty list nothing changes.
    ''' The item text goes to Label69 or Label68 depending on direction, always the label that
    ''' OnSelectTarget leaves alone.
    ''' </summary>
    Private Sub OnItemSelected(ByVal sender As Object, ByVal e As EventArgs) Handles ListView12.SelectedIndexChanged
        Dim index As Integer = 0
        If ListView12.Items.Count = 0 Then Return
        While Not ListView12.Items(index).Selected
            index += 1
            If index > 49 OrElse index >= ListView12.Items.Count Then Return
        End While
        convertRecordIndex = ListView12.Items(index).Index
        If GetRadioButton5.Checked Then
            Label69.Text = ListView12.Items(index).Text + DecodeLiteral("") + ListView12.Items(index).SubItems(1).Text
        ElseIf RadioButton12.Checked Then
            Label68.Text = ListView12.Items(index).Text + DecodeLiteral("") + ListView12.Items(index).SubItems(1).Text
        End If
    End Sub

    Private Sub OnSelectSource(ByVal sender As Object, ByVal e As EventArgs) Handles Button22.Click
        recordFilePath = PickLoadFile()
        ' VB compares Nothing to a String as an empty string, so a cancelled dialog or an empty
        ' path both count as no selection.
        If recordFilePath <> Nothing Then
            FillSlotList(recordFilePath, ListView12)
            Button22.BackColor = Color.Green
        Else
            Button22.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub OnSelectTarget(ByVal sender As Object, ByVal e As EventArgs) Handles Button21.Click
        singleFilePath = PickFile() : Dim fileName As String
        If singleFilePath <> Nothing Then
            fileName = IO.Path.GetFileName(singleFilePath)
            If GetRadioButton5.Checked Then
                Label68.Text = fileName
            ElseIf RadioButton12.Checked Then
                Label69.Text = fileName
            End If
            Button21.BackColor = Color.Green
        Else
            Button21.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Only the direction that writes into the record file reloads its slot list, since only that
    ''' one changes it; with neither radio button checked nothing happens.
    ''' </summary>
    Private Sub OnConvertClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button20.Click
        If recordFilePath = Nothing Then MsgBox(DecodeLiteral("")) : Return
        If singleFilePath = Nothing Then MsgBox(DecodeLiteral("")) : Return
        If GetRadioButton5.Checked Then
            WriteModeOne()
        ElseIf RadioButton12.Checked Then
            WriteModeTwo()
            FillSlotList(recordFilePath, ListView12)
        End If
    End Sub

    Private Sub OnShowPanelOne(ByVal sender As Object, ByVal e As EventArgs) Handles radioButton4.CheckedChanged
        If GetRadioButton4.Checked Then GetGroupBox11.Visible = False : GetGroupBox11.SendToBack() : GroupBox30.Visible = False : GroupBox30.SendToBack() : GetGroupBox10.Visible = True : GetGroupBox10.BringToFront() : GetGroupBox9.Visible = True : GetGroupBox9.BringToFront() : GetButton6.Enabled = True : GetButton7.Enabled = True
    End Sub

    Private Sub OnShowPanelTwo(ByVal sender As Object, ByVal e As EventArgs) Handles radioButton3.CheckedChanged
        If GetRadioButton3.Checked Then GetGroupBox10.Visible = False : GetGroupBox10.SendToBack() : GetGroupBox9.Visible = False : GetGroupBox9.SendToBack() : GetGroupBox11.Visible = True : GetGroupBox11.BringToFront() : GroupBox30.Visible = True : GroupBox30.BringToFront() : GetButton6.Enabled = False : GetButton7.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies slot convertRecordIndex (offset index * 626760) of the record file to byte 53248 of
    ''' the single file. SwapWordBytes alters data in place, so its return value is not needed.
    ''' </summary>
    Private Sub WriteModeOne()
        Dim source As New PatchFile(recordFilePath, PatchFile.EndianType.BigEndian)
        Dim target As New PatchFile(singleFilePath, PatchFile.EndianType.Little)
        Dim data() As Byte

        source.StreamPosition = 0 + (convertRecordIndex * 626760UL)

        data = source.Reader.ReadBytes(626760, PatchFile.EndianType.Little)
        SwapWordBytes(data)
        source.CloseStream()
        target.StreamPosition = 53248
        target.Writer.Write(data)
        target.CloseStream()
        MsgBox(DecodeLiteral(""))
    End Sub

    ''' <summary>
    ''' Inverse of WriteModeOne; because swapping a byte pair twice restores it, copying a block out
    ''' and back in leaves its bytes unchanged.
    ''' </summary>
    Private Sub WriteModeTwo()
        Dim source As New PatchFile(singleFilePath, PatchFile.EndianType.BigEndian)
        Dim target As New PatchFile(recordFilePath, PatchFile.EndianType.Little)
        Dim data() As Byte
        source.StreamPosition = 53248
        data = source.Reader.ReadBytes(626760, PatchFile.EndianType.Little)
        SwapWordBytes(data)
        source.CloseStream()
        target.StreamPosition = 0 + (convertRecordIndex * 626760UL)
        target.Writer.Write(data)
        target.CloseStream()
        MsgBox(DecodeLiteral(""))
    End Sub

    ''' <summary>
    ''' Reverses byte pairs in place and returns the same array: bytes 2052 to 26627 (12288 pairs)
    ''' and 26632 to 487431 (230400 pairs); bytes 26628 to 26631 and everything from 487432 on stay
    ''' put. The array needs at least 487432 bytes or Array.Reverse throws.
    ''' </summary>
    Public Function SwapWordBytes(ByVal data() As Byte) As Byte()
        Dim buffer() As Byte = data
        Dim position As Integer

        position = 2052

        While position <= 26626
            Array.Reverse(buffer, position, 2)
            position = position + 2
        End While

        Dim secondPosition As Integer

        secondPosition = 26632

        While secondPosition <= 487430
            Array.Reverse(buffer, secondPosition, 2)
            secondPosition = secondPosition + 2
        End While

        Return buffer

    End Function

    Private Sub OnModeOneChecked(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton13.CheckedChanged
        If GetRadioButton5.Checked Then Label70.Text = DecodeLiteral("")
    End Sub

    Private Sub OnModeTwoChecked(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton12.CheckedChanged
        If RadioButton12.Checked Then Label70.Text = DecodeLiteral("")
    End Sub

    ''' <summary>
    ''' On cancel nothing changes; after a pick the path becomes the group caption, the file list
    ''' reloads and three controls are enabled.
    ''' </summary>
    Private Sub OnBrowseFolder(ByVal sender As Object, ByVal e As EventArgs) Handles DataFolderBrowseButton.Click
        dataFolder = ShowFolderDialog() : If dataFolder <> Nothing Then GetOptionsGroup2.Text = dataFolder : LoadFolderFiles() : GetButton12.Enabled = True : GetCheckBox1.Enabled = True : GetButton22.Enabled = True
    End Sub

    Private Function ShowFolderDialog() As String
        Dim dialog = New FolderBrowserDialog : If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then Return dialog.SelectedPath _
        Else Return Nothing
    End Function

    ''' <summary>
    ''' Lists the top-level files of dataFolder whose names contain one decoded substring but not
    ''' another; row equals the index of the item just added because the list was cleared first.
    ''' </summary>
    Private Sub LoadFolderFiles()
        Dim folder As New DirectoryInfo(dataFolder)
        Dim files() As FileInfo = folder.GetFiles()
        Dim row As Integer = 0
        GetResultList.Items.Clear()
        For Each fileEntry As FileInfo In files
            If fileEntry.Name.Contains(DecodeLiteral("")) AndAlso Not fileEntry.Name.Contains(DecodeLiteral("")) Then
                GetResultList.Items.Add(DecodeLiteral(""))
                GetResultList.Items(row).SubItems.Add(fileEntry.ToString())
                row += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each UTF-16 unit has its low byte XORed with length minus position and its high byte with
    ''' the position; for a 3-character input the low keys are 3, 2, 1 and the high keys 0, 1, 2.
    ''' The masks keep only the low 8 bits of each key. The result is interned.
    ''' </summary>
    Private Shared Function DecodeLiteral(ByVal encoded As String) As String
        Dim length As Int32 = encoded.Length, chars(0 To length - 1) As Char
        For index As Int32 = 0 To chars.Length - 1
            Dim code As Integer = AscW(encoded.Chars(index))
            Dim low As Byte = CByte((code Xor (length - index)) And &HFF)
            Dim high As Byte = CByte(((code >> 8) Xor index) And &HFF)
            chars(index) = ChrW((CInt(high) << 8) Or low)
        Next
        Return String.Intern(New String(chars))
    End Function

End Class
