' Copies one fixed-size slot from the file at SecondaryPath into files derived from _filePath, and
' keeps the additive checksums stored in them consistent. The checksum work follows one pattern,
' sometimes split across two methods: read the stored total, subtract the sum of the block about
' to change, write the block, then add the sum of its new contents. ApplyPatches drives the main
' path and then calls WriteEntryHeader, ComputeNewChecksums and UpdateBaseChecksum in that order.
' All of these use the shared fields _slotIndex, _baseOffset and _offsetStep. ExtractSelectedEntry
' applies the same pattern to a 1808-byte entry copied into a per-slot file, and
' RefreshButtonStates reads three flag bytes to enable and label paired group boxes.
Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs the derived companion file to exist and at least one item selected in GetListView32,
    ''' since SelectedItems(0) is read for the prompt. Nothing is written unless the user answers
    ''' Yes and both _sourceSlotOffset and _offsetStep are nonzero.
    ''' </summary>
    Private Sub ApplyPatches()
        If Not (File.Exists(_filePath.Replace(DecodeLiteral(""), DecodeLiteral("")) & DecodeLiteral(""))) Then
            MsgBox(DecodeLiteral(""))
            Return
        End If

        If MsgBox(DecodeLiteral("") & GetListView32().SelectedItems(0).Index, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, DecodeLiteral("")) = vbYes Then
            ' tmpbr reads the source slot, tmpbr2 writes the entry record into _filePath, tmpbr3
            ' writes the slot into the companion file, and tmpbr4 opens that same companion file
            ' again to read back what tmpbr3 wrote.
            Dim tmpbr As New PatchFile(SecondaryPath, PatchFile.EndianType.BigEndian, 0)
            Dim tmpbr2 As New PatchFile(_filePath, PatchFile.EndianType.Little, 0)
            Dim tmpbr3 As New PatchFile(_filePath.Replace(DecodeLiteral(""), DecodeLiteral("")) & DecodeLiteral(""), PatchFile.EndianType.Little, 0)
            Dim tmpbr4 As New PatchFile(_filePath.Replace(DecodeLiteral(""), DecodeLiteral("")) & DecodeLiteral(""), PatchFile.EndianType.BigEndian, 0)
            Dim ico As Integer
            Try
                If Not (_sourceSlotOffset = 0) Then
                    ' Slots sit at a stride of 62179352 bytes, so slot n starts at n * 62179352.
                    ' The whole slot is buffered before the stream moves to the stored sum and the
                    ' 284-byte block.
                    tmpbr.StreamPosition = 0 + (CDec(_fileSuffix) * 62179352)
                    Dim slotBytes() As Byte = tmpbr.Reader.ReadBytes(62179352, PatchFile.EndianType.Little)
                    Dim slotChecksum As UInteger = 0
                    Dim oldBlockSum As Integer = 0
                    Dim newBlockSum As Integer = 0

                    tmpbr.StreamPosition = 12 + (CDec(_fileSuffix) * 62179352)
                    slotChecksum = tmpbr.Reader.ReadUInt32

                    ' oldBlockSum covers bytes 1353684 to 1353967 of the slot. Removing it from
                    ' the stored sum lets the rewritten block's sum be added back later without
                    ' summing the whole slot.
                    tmpbr.StreamPosition = 1353684 + (CDec(_fileSuffix) * 62179352)
                    Dim cd As New Checksums.ChecksumCalculator
                    oldBlockSum = cd.ComputeChecksum(tmpbr.Reader.ReadBytes(284))

                    ' Subtracting an Integer from a UInteger gives a wider signed value, and the
                    ' mask with UInteger.MaxValue wraps it to 32 bits. For example, 10 minus 20
                    ' becomes 4294967286.
                    slotChecksum = CUInt((slotChecksum - oldBlockSum) And UInteger.MaxValue)

                    ' earr5 is 3956 bytes: earr1 fills 0 to 3519 and earr2 fills 3520 to 3795.
                    ' Bytes 3796 to 3803 stay zero, earr3 fills 3804 to 3819 and earr4 fills 3820
                    ' to 3955.
                    Dim earr5(3955) As Byte

                    tmpbr.StreamPosition = 1353684 + (CDec(_fileSuffix) * 62179352)
                    Dim earr1() As Byte = tmpbr.Reader.ReadBytes(3520, PatchFile.EndianType.Little)
                    ' The source pieces are not contiguous. earr2 spans 1358288 to 1358563, the
                    ' stream skips 4 bytes to read earr3 at 1358568, then skips 976 to read earr4
                    ' at 1359560, ending at 1359695.
                    tmpbr.StreamPosition = 1358288 + (CDec(_fileSuffix) * 62179352)
                    Dim earr2() As Byte = tmpbr.Reader.ReadBytes(276, PatchFile.EndianType.Little)
                    tmpbr.StreamPosition += 4
                    Dim earr3() As Byte = tmpbr.Reader.ReadBytes(16, PatchFile.EndianType.Little)
                    tmpbr.StreamPosition += 976
                    Dim earr4() As Byte = tmpbr.Reader.ReadBytes(136, PatchFile.EndianType.Little)
                    earr1.CopyTo(earr5, 0)
                    earr2.CopyTo(earr5, 3520)
                    earr3.CopyTo(earr5, 3804)
                    earr4.CopyTo(earr5, 3820)
                    tmpbr.CloseStream()

                    If Not (_offsetStep = 0) Then
                        tmpbr2.StreamPosition = _baseOffset + CDec(_offsetStep)
                        tmpbr2.Writer.WriteBytes(earr5)
                        tmpbr2.SwapEndian()

                        ' Within the record at _baseOffset + _offsetStep, the slot index goes at
                        ' +52 and 1000 + _slotIndex goes twice, at +266 and +268.
                        tmpbr2.StreamPosition = _baseOffset + CDec(_offsetStep) + 52
                        tmpbr2.Writer.WriteInt16(_slotIndex)

                        tmpbr2.StreamPosition = _baseOffset + CDec(_offsetStep) + 266
                        tmpbr2.Writer.WriteInt16(CShort(1000 + _slotIndex))
                        tmpbr2.Writer.WriteInt16(CShort(1000 + _slotIndex))
                        tmpbr2.FlushStream()

                        ' The destination slot comes from _slotIndex, not _fileSuffix, so the copy
                        ' can land in a different slot from the one it was read from.
                        tmpbr3.StreamPosition = 0 + (CDec(_slotIndex) * 62179352)
                        tmpbr3.Writer.WriteBytes(slotBytes)
                        tmpbr3.FlushStream()
                        tmpbr3.SwapEndian()

                        ' The index at 1353736 and the two 1000-based values at 1353950 and
                        ' 1353952 all fall inside the 284-byte block starting at 1353684. That is
                        ' why the block's sum is recomputed after these writes.
                        tmpbr3.StreamPosition = 1353736 + (CDec(_slotIndex) * 62179352)
                        tmpbr3.Writer.WriteInt16(CShort(_slotIndex))

                        tmpbr3.StreamPosition = 1353950 + (CDec(_slotIndex) * 62179352)
                        tmpbr3.Writer.WriteInt16(CShort(1000 + _slotIndex))
                        tmpbr3.Writer.WriteInt16(CShort(1000 + _slotIndex))
                        ' This flush must come before tmpbr4 reads, because tmpbr4 is a separate
                        ' handle on the same file.
                        tmpbr3.FlushStream()

                        tmpbr4.StreamPosition = 1353684 + (CDec(_slotIndex) * 62179352)
                        newBlockSum = cd.ComputeChecksum(tmpbr4.Reader.ReadBytes(284))

                        ' Adds the new block sum back with the same 32-bit wrap. The result is
                        ' then stored at three positions in the slot and in the entry record.
                        slotChecksum = CUInt((slotChecksum + newBlockSum) And UInteger.MaxValue)
                        tmpbr3.StreamPosition = 12 + (CDec(_slotIndex) * 62179352)
                        tmpbr3.Writer.WriteUInt32(slotChecksum)
                        ' 1358560 lies 272 bytes into the earr2 range, and 3520 + 272 = 3792 is
                        ' the matching position inside earr5. The entry record's copy at +3792
                        ' therefore mirrors this one.
                        tmpbr3.StreamPosition = 1358560 + (CDec(_slotIndex) * 62179352)
                        tmpbr3.Writer.WriteUInt32(slotChecksum)
                        tmpbr3.StreamPosition = 1359700 + (CDec(_slotIndex) * 62179352)
                        tmpbr3.Writer.WriteUInt32(slotChecksum)
                        tmpbr2.StreamPosition = _baseOffset + CDec(_offsetStep) + 3792
                        tmpbr2.Writer.WriteUInt32(slotChecksum)

                        tmpbr3.FlushStream()
                        ' The 50-character name starts right after the slot index at 1353736. It
                        ' is passed to WriteEntryHeader with trailing whitespace trimmed.
                        tmpbr4.StreamPosition = 1353738 + (CDec(_slotIndex) * 62179352)
                        GetTextBox1().Text = tmpbr4.Reader.ReadString(50)
                        tmpbr2.CloseStream()
                        tmpbr4.CloseStream()
                        tmpbr3.CloseStream()

                        ' ComputeNewChecksums adds to the _baseChecksum already held.
                        ' UpdateBaseChecksum then derives _baseChecksum again from the bytes just
                        ' written, so the next call starts from the file's current state.
                        WriteEntryHeader(GetTextBox1().Text.TrimEnd())
                        ComputeNewChecksums(_filePath)
                        UpdateBaseChecksum(_filePath)
                    End If
                End If
            Finally
                ' Runs whether or not an exception occurred, so each of the four handles gets a
                ' CloseStream call even when the copy fails partway.
                tmpbr.CloseStream()
                tmpbr2.CloseStream()
                tmpbr3.CloseStream()
                tmpbr4.CloseStream()
            End Try

            ' Selections in both lists are cleared and the rows are reloaded from _filePath, so
            ' the view reflects the patched file.
            For ico = 0 To GetListView32().Items.Count - 1
                GetListView32().Items(ico).Selected = False
            Next

            For ico = 0 To GetListView4().Items.Count - 1
                GetListView4().Items(ico).Selected = False
            Next

            LoadRows(_filePath)
        End If
    End Sub

    ''' <summary>
    ''' Marks _slotIndex in the companion file: one byte per slot in three tables spaced 230 bytes
    ''' apart, a 64-byte name record and a 14-byte record.
    ''' </summary>
    Private Sub WriteEntryHeader(ByVal entryName As String)
        If Not (File.Exists(_filePath.Replace(DecodeLiteral(""), DecodeLiteral("")) & DecodeLiteral(""))) Then
            MsgBox(DecodeLiteral(""))
            Return
        Else
            Dim tmpbr As New PatchFile(_filePath.Replace(DecodeLiteral(""), DecodeLiteral("")) & DecodeLiteral(""), PatchFile.EndianType.BigEndian, 0)
            tmpbr.StreamPosition = 0 + CDec(_slotIndex)
            tmpbr.Writer.WriteByte(1)

            tmpbr.StreamPosition = 230 + CDec(_slotIndex)
            tmpbr.Writer.WriteByte(1)

            tmpbr.StreamPosition = 460 + CDec(_slotIndex)
            tmpbr.Writer.WriteByte(1)

            ' Name records are 64 bytes starting at 690, so 230 records end exactly at 15410,
            ' where the 14-byte records begin. Slot 3 uses 882 here and 15452 below.
            tmpbr.StreamPosition = 690 + (CDec(_slotIndex) * 64)
            tmpbr.Writer.WritePaddedString(DecodeLiteral(""))
            ' The name is written 64 bytes before where the padded write left the stream, which is
            ' the record start when that write filled all 64 bytes.
            tmpbr.StreamPosition -= 64
            tmpbr.Writer.WriteString(entryName)

            tmpbr.StreamPosition = 15410 + (CDec(_slotIndex) * 14)
            tmpbr.Writer.WriteString(DecodeLiteral(""))

            tmpbr.CloseStream()
        End If
    End Sub

    ''' <summary>
    ''' Reads three consecutive flag bytes. A zero flag disables its pair of group boxes and shows a
    ''' fixed label. A nonzero flag enables the pair and shows a 21-character name read from the
    ''' file. If neither mode is set, nothing changes.
    ''' </summary>
    Private Sub RefreshButtonStates(ByVal slotFilePath As String)
        Dim tempbr As New PatchFile(slotFilePath, PatchFile.EndianType.BigEndian, 0)
        Dim firstImageFlag As Integer = 0
        Dim secondImageFlag As Integer = 0
        Dim thirdImageFlag As Integer = 0

        If IsPrimaryMode Then
            ' The names sit 70, 137 and 204 bytes past the first flag at 1425937, which puts them
            ' 67 bytes apart.
            tempbr.StreamPosition = 1425937

            firstImageFlag = tempbr.Reader.ReadByte
            secondImageFlag = tempbr.Reader.ReadByte
            thirdImageFlag = tempbr.Reader.ReadByte

            If firstImageFlag = 0 Then
                GetGroupBox72().Enabled = False
                GetGroupBox42().Enabled = False
                GetGroupBox72().Text = DecodeLiteral("JŬɬͤ")
                GetGroupBox42().Text = GetGroupBox72().Text
            Else
                GetGroupBox72().Enabled = True
                GetGroupBox42().Enabled = True
                tempbr.StreamPosition = 1426007
                GetGroupBox72().Text = tempbr.Reader.ReadString(21)
                GetGroupBox42().Text = GetGroupBox72().Text
            End If
            If secondImageFlag = 0 Then
                GetGroupBox62().Enabled = False
                GetGroupBox32().Enabled = False
                GetGroupBox62().Text = DecodeLiteral("JŬɬͤ")
                GetGroupBox32().Text = GetGroupBox62().Text

            Else
                GetGroupBox62().Enabled = True
                GetGroupBox32().Enabled = True
                tempbr.StreamPosition = 1426074
                GetGroupBox62().Text = tempbr.Reader.ReadString(21)
                GetGroupBox32().Text = GetGroupBox62().Text
            End If
            If thirdImageFlag = 0 Then
                GetGroupBox52().Enabled = False
                GetGroupBox22().Enabled = False
                GetGroupBox52().Text = DecodeLiteral("JŬɬͤ")
                GetGroupBox22().Text = GetGroupBox52().Text
            Else
                GetGroupBox52().Enabled = True
                GetGroupBox22().Enabled = True
                tempbr.StreamPosition = 1426141
                GetGroupBox52().Text = tempbr.Reader.ReadString(21)
                GetGroupBox22().Text = GetGroupBox52().Text
            End If
        ElseIf IsSecondaryMode Then
            ' Secondary mode uses the same spacing inside the slot chosen by _slotIndex: flags at
            ' 1358289 and names from 1358359. 1358289 is one byte into the earr2 range that
            ' ApplyPatches copies.
            tempbr.StreamPosition = 1358289 + (CDec(_slotIndex) * 62179352)
            firstImageFlag = tempbr.Reader.ReadByte
            secondImageFlag = tempbr.Reader.ReadByte
            thirdImageFlag = tempbr.Reader.ReadByte

            If firstImageFlag = 0 Then
                GetGroupBox72().Enabled = False
                GetGroupBox42().Enabled = False
                GetGroupBox72().Text = DecodeLiteral("JŬɬͤ")
                GetGroupBox42().Text = GetGroupBox72().Text
            Else
                GetGroupBox72().Enabled = True
                GetGroupBox42().Enabled = True
                tempbr.StreamPosition = 1358359 + (CDec(_slotIndex) * 62179352)
                GetGroupBox72().Text = tempbr.Reader.ReadString(21)
                GetGroupBox42().Text = GetGroupBox72().Text
            End If
            If secondImageFlag = 0 Then
                GetGroupBox62().Enabled = False
                GetGroupBox32().Enabled = False
                GetGroupBox62().Text = DecodeLiteral("JŬɬͤ")
                GetGroupBox32().Text = GetGroupBox62().Text

            Else
                GetGroupBox62().Enabled = True
                GetGroupBox32().Enabled = True
                tempbr.StreamPosition = 1358426 + (CDec(_slotIndex) * 62179352)

                GetGroupBox62().Text = tempbr.Reader.ReadString(21)
                GetGroupBox32().Text = GetGroupBox62().Text
            End If
            If thirdImageFlag = 0 Then
                GetGroupBox52().Enabled = False
                GetGroupBox22().Enabled = False
                GetGroupBox52().Text = DecodeLiteral("JŬɬͤ")
                GetGroupBox22().Text = GetGroupBox52().Text
            Else
                GetGroupBox52().Enabled = True
                GetGroupBox22().Enabled = True
                tempbr.StreamPosition = 1358493 + (CDec(_slotIndex) * 62179352)

                GetGroupBox52().Text = tempbr.Reader.ReadString(21)
                GetGroupBox22().Text = GetGroupBox52().Text
            End If
        End If
        tempbr.CloseStream()

    End Sub

    ''' <summary>
    ''' Copies the 1808-byte entry at _baseOffset + _offsetStep into a per-slot file named from
    ''' _filePath and the slot index. The resulting checksum is written after the entry in _filePath
    ''' and at three places in that file. Any exception ends in a warning message.
    ''' </summary>
    Private Sub ExtractSelectedEntry(ByVal s As Object, ByVal e As System.EventArgs) Handles button11.Click
        Dim tmpbr As PatchFile = Nothing
        Try

            tmpbr = New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
            Dim slotText As String = _slotIndex
            ' Indices up to 9 get a decoded prefix in front of the number.
            If _slotIndex <= 9 Then
                slotText = DecodeLiteral("1") & _slotIndex
            End If
            _outputPath = _filePath.Replace(DecodeLiteral(""), DecodeLiteral("")) & slotText & DecodeLiteral("")
            If Not slotText = DecodeLiteral("") AndAlso File.Exists(_outputPath) Then
                tmpbr.StreamPosition = _baseOffset + CDec(_offsetStep) 'offset
                Dim entryBytes() As Byte = tmpbr.Reader.ReadBytes(1808) 'size
                tmpbr.CloseStream()
                ' ComputeEntryChecksum writes entryBytes into _outputPath and sets _patchChecksum,
                ' so it must run before the writes below use that value.
                ComputeEntryChecksum(_outputPath, entryBytes)
                Dim tmpbr1 As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
                ' The checksum goes directly after the 1808 entry bytes.
                tmpbr1.StreamPosition = _baseOffset + CDec(_offsetStep) + 1808 'write offset
                tmpbr1.Writer.WriteUInt32(_patchChecksum)
                tmpbr1.CloseStream()
                Dim tmpbr2 As New PatchFile(_outputPath, PatchFile.EndianType.BigEndian, 0)
                ' &HD00C is 53260, the same position ComputeEntryChecksum reads the stored sum
                ' from. The other two positions are 1426208 and 1427348.
                tmpbr2.StreamPosition = &HD00C
                tmpbr2.Writer.WriteUInt32(_patchChecksum)

                tmpbr2.StreamPosition = &H15C320
                tmpbr2.Writer.WriteUInt32(_patchChecksum)

                tmpbr2.StreamPosition = &H15C794
                tmpbr2.Writer.WriteUInt32(_patchChecksum)
                tmpbr2.CloseStream()
                Array.Clear(entryBytes, 0, entryBytes.Length)

                MsgBox(DecodeLiteral(""), vbInformation)

            End If

        Catch ex As Exception
            MsgBox(DecodeLiteral(""), vbExclamation)
        Finally
            If tmpbr IsNot Nothing Then tmpbr.CloseStream()
        End Try
    End Sub

    Private Sub HandleFormClosed(ByVal s As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Runs on Load, before the form is first displayed. It raises the overlay panel to the front
    ''' and hides GetButton5.
    ''' </summary>
    Private Sub HandleFormShown(ByVal s As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetOverlayPanel().BringToFront()

        Dim i As Integer = 0
        For i = 0 To GetListView22().Items.Count - 1
            GetListView22().Columns(0).Text = DecodeLiteral("DŨɯ̢Щ") & i & DecodeLiteral("(")
        Next
        GetButton5().Visible = False

    End Sub

    ''' <summary>
    ''' Shows a message only in primary mode and does not cancel the close.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal s As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If IsPrimaryMode Then
            MsgBox(DecodeLiteral(""), vbInformation)
        End If
    End Sub

    ''' <summary>
    ''' Sets _baseChecksum to the stored sum at _baseOffset + 24 minus the sum of the body that
    ''' follows it. The read continues from +28 after the UInt32, and ComputeNewChecksums later adds
    ''' a fresh body sum to this base.
    ''' </summary>
    Private Sub UpdateBaseChecksum(ByVal filePath As String)
        Dim tempbr As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
        If IsPrimaryMode Then
            tempbr.StreamPosition = _baseOffset + 24
            _baseChecksum = tempbr.Reader.ReadUInt32
            ' The primary body length shrinks as _baseOffset grows. With _baseOffset 1000, size is
            ' 745472 - 972 = 744500 bytes.
            Dim size As UInt32 = 745472 - (_baseOffset - 28)
            Dim p As New Checksums.ChecksumCalculator
            Dim r As Integer = p.ComputeChecksum(tempbr.Reader.ReadBytes(CInt(size)))
            _baseChecksum = _baseChecksum - r
        ElseIf IsSecondaryMode Then
            tempbr.StreamPosition = _baseOffset + 24
            _baseChecksum = tempbr.Reader.ReadUInt32

            Dim p As New Checksums.ChecksumCalculator
            ' Secondary mode uses a fixed 2453004-byte body.
            Dim r As Integer = p.ComputeChecksum(tempbr.Reader.ReadBytes(2453004))
            _baseChecksum = _baseChecksum - r
        End If
        tempbr.CloseStream()
    End Sub

    ''' <summary>
    ''' Adds the current body sum from _baseOffset + 28 to _baseChecksum and stores the total at
    ''' _baseOffset + 24. A second handle does the write, so read and write positions are kept
    ''' apart. The body lengths match UpdateBaseChecksum in each mode, which makes the two methods
    ''' inverses.
    ''' </summary>
    Private Sub ComputeNewChecksums(ByVal filePath As String)
        Dim tempbr As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
        Dim tempbr1 As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
        If IsPrimaryMode Then
            Dim size As UInt32 = 745472 - (_baseOffset - 28)
            Dim p As New Checksums.ChecksumCalculator
            tempbr.StreamPosition = _baseOffset + 28
            Dim r As UInt32 = p.ComputeChecksum(tempbr.Reader.ReadBytes(CInt(size)))
            _newChecksum = _baseChecksum + r
            tempbr1.StreamPosition = _baseOffset + 24
            tempbr1.Writer.WriteUInt32(_newChecksum)
        ElseIf IsSecondaryMode Then
            Dim p As New Checksums.ChecksumCalculator
            tempbr.StreamPosition = _baseOffset + 28
            Dim r As UInt32 = p.ComputeChecksum(tempbr.Reader.ReadBytes(2453004))
            _newChecksum = _baseChecksum + r
            tempbr1.StreamPosition = _baseOffset + 24
            tempbr1.Writer.WriteUInt32(_newChecksum)
        End If
        tempbr.CloseStream()
        tempbr1.CloseStream()
    End Sub

    ''' <summary>
    ''' Replaces the 1808-byte block at 1423316 in slotFilePath with entryBytes. It sets
    ''' _patchChecksum to the sum stored at 53260, with the old block's sum swapped for the new
    ''' one's. ExtractSelectedEntry writes the result.
    ''' </summary>
    Private Sub ComputeEntryChecksum(ByVal slotFilePath As String, ByVal entryBytes() As Byte)
        Dim tmpbr As New PatchFile(slotFilePath, PatchFile.EndianType.BigEndian, 0)
        Dim tempbr As New PatchFile(slotFilePath, PatchFile.EndianType.BigEndian, 0)
        Dim calculator As New Checksums.ChecksumCalculator
        tmpbr.StreamPosition = 53260
        Dim storedSum As UInt32 = tmpbr.Reader.ReadUInt32
        tmpbr.StreamPosition = 1423316
        Dim oldEntrySum As UInt32 = calculator.ComputeChecksum(tmpbr.Reader.ReadBytes(1808))
        ' The old block is read and summed before tempbr overwrites it. The new sum is taken from
        ' entryBytes in memory, so it does not depend on tmpbr seeing tempbr's write.
        storedSum = storedSum - oldEntrySum
        tempbr.StreamPosition = 1423316
        tempbr.Writer.WriteBytes(entryBytes)
        tmpbr.StreamPosition = 1423316
        Dim newEntrySum As UInt32 = calculator.ComputeChecksum(entryBytes)
        tmpbr.Reader.ReadUInt32()
        _patchChecksum = storedSum + newEntrySum
        tmpbr.CloseStream()
        tempbr.CloseStream()
    End Sub

End Class
