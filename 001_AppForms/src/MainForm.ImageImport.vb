Partial Public Class MainForm
    Inherits Form

#Region "Variables"
#End Region
#Region "Functions"

    ''' <summary>
    ''' Replaces up to eight fixed-size blocks in the file named by GetGroupBox4 and keeps a 32-bit
    ''' total at offset 53260 consistent with them. For each ticked checkbox, the checksum of the
    ''' old block is subtracted, the imported bytes are written, and the checksum of the written
    ''' block is added back. If any block changed, the total is stored at three positions and passed
    ''' to PatchOffsets. The closing message is reached only when no exception leaves the Try.
    ''' </summary>
    Private Sub PatchSavedata()
        ' Two handles are opened on the same path: PwavFile is only read from and VwavFile is only
        ' written to. Each write is therefore flushed before PwavFile reads that range again.
        Dim PwavFile As New PatchFile(GetGroupBox4().Text, PatchFile.EndianType.BigEndian, 0)
        Dim VwavFile As New PatchFile(GetGroupBox4().Text, PatchFile.EndianType.BigEndian, 0)
        Try
            ' Helper is used only for ReverseWordPairs, which reorders each imported buffer in
            ' place before it is written. PatchSavedataAtOffset has no such step.
            Dim Helper As New AddressHelper

            Dim wavFilesBlockFileOffset As UInt32 = 0
            Dim wavFilesBlockDataSize As UInt32 = 0
            Dim PwavPackSize As UInt32 = 0
            Dim VwavPackSize As UInt32 = 0
            ' Only set when a block is rewritten. With no boxes ticked, the header total and
            ' PatchOffsets are left untouched.
            Dim HasChanges As Boolean = False

            ' The total is adjusted by difference rather than recomputed, so the contribution of
            ' every byte outside the imported blocks stays as it was.
            PwavFile.StreamPosition = 53260
            wavFilesBlockFileOffset = PwavFile.Reader.ReadUInt32()
            wavFilesBlockDataSize = wavFilesBlockFileOffset
            Dim NewPwavPack As New Checksums.ChecksumCalculator
            Dim TempPwavArray As Byte()
            ' The first of eight optional blocks. The blocks alternate between 0x20000 bytes and
            ' 0x4000 bytes. Each 0x4000 block starts 132116 bytes (0x20000 plus 1044) after its
            ' 0x20000 partner. The next pair starts 149528 bytes after the previous pair: 825204,
            ' 974732, 1124260 and 1273788.
            If GetCheckBox10().Checked = True Then
                ' The old block must be checksummed before it is overwritten. If the order were
                ' reversed, the new data's checksum would be subtracted and the total would be
                ' wrong.
                PwavFile.Reader.Position = 825204
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                ' Worked example: a total of 1000 with an old block summing to 300 becomes 700
                ' here. If the written block sums to 450, it becomes 1150 below.
                wavFilesBlockDataSize -= PwavPackSize
                ' The source is the path in blockFileA, read from byte 128 onward (see
                ' ReadBlockBytes). The requested length equals the destination block size.
                TempPwavArray = ReadBlockBytes(blockFileA, &H20000)
                Helper.ReverseWordPairs(TempPwavArray)

                VwavFile.Writer.Position = 825204
                VwavFile.Writer.WriteArray(TempPwavArray)
                ' Flushing pushes the new bytes to the file, so the re-read through PwavFile below
                ' sees them instead of the old contents.
                VwavFile.FlushStream()
                ' The buffer is zeroed after use; the variable is reassigned by the next
                ' ReadBlockBytes call.
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                ' The checksum is taken from the file as written, not from the buffer, which has
                ' just been cleared.
                PwavFile.Reader.Position = 825204
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                wavFilesBlockDataSize += PwavPackSize
                HasChanges = True
            End If
            ' The same steps for the 0x4000-byte block at 957320, sourced from blockFileB.
            ' VwavPackSize carries small-block checksums and PwavPackSize large ones, but each
            ' value is used only within its own block.
            If GetCheckBox11().Checked = True Then
                PwavFile.Reader.Position = 957320
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                wavFilesBlockDataSize -= VwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileB, &H4000)
                Helper.ReverseWordPairs(TempPwavArray)

                VwavFile.Writer.Position = 957320
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = 957320
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                wavFilesBlockDataSize += VwavPackSize
                HasChanges = True
            End If

            ' Second pair, large block: 974732, sourced from blockFileC.
            If GetCheckBox8().Checked = True Then
                PwavFile.Reader.Position = 974732
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                wavFilesBlockDataSize -= PwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileC, &H20000)
                Helper.ReverseWordPairs(TempPwavArray)

                VwavFile.Writer.Position = 974732
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = 974732
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                wavFilesBlockDataSize += PwavPackSize
                HasChanges = True
            End If
            ' Second pair, small block: 1106848, sourced from blockFileD.
            If GetCheckBox9().Checked = True Then
                PwavFile.Reader.Position = 1106848
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                wavFilesBlockDataSize -= VwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileD, &H4000)
                Helper.ReverseWordPairs(TempPwavArray)

                VwavFile.Writer.Position = 1106848
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = 1106848
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                wavFilesBlockDataSize += VwavPackSize
                HasChanges = True
            End If

            ' Third pair, large block: 1124260, sourced from blockFileE.
            If GetCheckBox62().Checked = True Then
                PwavFile.Reader.Position = 1124260
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                wavFilesBlockDataSize -= PwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileE, &H20000)
                Helper.ReverseWordPairs(TempPwavArray)

                VwavFile.Writer.Position = 1124260
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = 1124260
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                wavFilesBlockDataSize += PwavPackSize
                HasChanges = True
            End If
            ' Third pair, small block: 1256376, sourced from blockFileF.
            If GetCheckBox72().Checked = True Then
                PwavFile.Reader.Position = 1256376
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                wavFilesBlockDataSize -= VwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileF, &H4000)
                Helper.ReverseWordPairs(TempPwavArray)

                VwavFile.Writer.Position = 1256376
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = 1256376
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                wavFilesBlockDataSize += VwavPackSize
                HasChanges = True
            End If

            ' Fourth pair, large block: 1273788, sourced from blockFileG.
            If GetCheckBox42().Checked = True Then
                PwavFile.Reader.Position = 1273788
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                wavFilesBlockDataSize -= PwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileG, &H20000)
                Helper.ReverseWordPairs(TempPwavArray)

                VwavFile.Writer.Position = 1273788
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = 1273788
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                wavFilesBlockDataSize += PwavPackSize
                HasChanges = True
            End If
            ' Fourth pair, small block: 1405904, sourced from blockFileH.
            If GetCheckBox52().Checked = True Then
                PwavFile.Reader.Position = 1405904
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                wavFilesBlockDataSize -= VwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileH, &H4000)
                Helper.ReverseWordPairs(TempPwavArray)

                VwavFile.Writer.Position = 1405904
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = 1405904
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                wavFilesBlockDataSize += VwavPackSize
                HasChanges = True
            End If

            ' The same total is written to all three positions, then handed to PatchOffsets.
            If HasChanges = True Then
                VwavFile.StreamPosition = 53260
                VwavFile.Writer.WriteInt(wavFilesBlockDataSize)
                VwavFile.StreamPosition = 1426208
                VwavFile.Writer.WriteInt(wavFilesBlockDataSize)
                VwavFile.StreamPosition = 1427348
                VwavFile.Writer.WriteInt(wavFilesBlockDataSize)
                PatchOffsets(wavFilesBlockDataSize)
            End If
        Finally
            ' Both handles are closed even when a step throws. In that case the exception
            ' propagates and the message below is skipped.
            VwavFile.CloseStream()
            PwavFile.CloseStream()
        End Try
        MsgBox(DecodeLiteral(""), MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' A slot-relative variant of PatchSavedata. It uses the same subtract, write and add scheme,
    ''' but every position is a base plus _slotIndex * 62179352, and imported bytes are written as
    ''' read, without word-pair reversal. Example: for slot 2 the total is read at 12 + 124358716 =
    ''' 124358728, and the first block starts at 755572 + 124358716 = 125114288.
    ''' </summary>
    Private Sub PatchSavedataAtOffset()
        Dim PwavFile As New PatchFile(GetGroupBox4().Text, PatchFile.EndianType.BigEndian, 0)
        Dim VwavFile As New PatchFile(GetGroupBox4().Text, PatchFile.EndianType.BigEndian, 0)


        Try
            Dim wavFilesBlockFileOffset As UInt32 = 0
            Dim blockDataSizeTemp As UInt32 = 0
            Dim PwavPackSize As UInt32 = 0
            Dim VwavPackSize As UInt32 = 0
            Dim HasChanges As Boolean = False

            ' The slot product is computed in Decimal, so it cannot overflow Integer arithmetic.
            ' The result passes through CStr and is converted implicitly on assignment; every
            ' position in this method is formed the same way.
            PwavFile.StreamPosition = CStr(12 + CDec(_slotIndex) * 62179352)
            wavFilesBlockFileOffset = PwavFile.Reader.ReadUInt32()
            blockDataSizeTemp = wavFilesBlockFileOffset
            Dim NewPwavPack As New Checksums.ChecksumCalculator
            Dim TempPwavArray As Byte()
            ' Each block base here is 69632 lower than in PatchSavedata (825204 becomes 755572),
            ' while the 149528-byte stride between pairs is kept.
            If GetCheckBox10().Checked = True Then
                PwavFile.Reader.Position = CStr(755572 + CDec(_slotIndex) * 62179352)
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                blockDataSizeTemp -= PwavPackSize
                ' Unlike PatchSavedata, this buffer goes to the file without ReverseWordPairs.
                TempPwavArray = ReadBlockBytes(blockFileA, &H20000)

                VwavFile.Writer.Position = CStr(755572 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = CStr(755572 + CDec(_slotIndex) * 62179352)
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                blockDataSizeTemp += PwavPackSize
                HasChanges = True
            End If
            If GetCheckBox11().Checked = True Then
                PwavFile.Reader.Position = CStr(887688 + CDec(_slotIndex) * 62179352)
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                blockDataSizeTemp -= VwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileB, &H4000)

                VwavFile.Writer.Position = CStr(887688 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = CStr(887688 + CDec(_slotIndex) * 62179352)
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                blockDataSizeTemp += VwavPackSize
                HasChanges = True
            End If

            ' Second pair, large block: base 905100, sourced from blockFileC.
            If GetCheckBox8().Checked = True Then
                PwavFile.Reader.Position = CStr(905100 + CDec(_slotIndex) * 62179352)
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                blockDataSizeTemp -= PwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileC, &H20000)

                VwavFile.Writer.Position = CStr(905100 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = CStr(905100 + CDec(_slotIndex) * 62179352)
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                blockDataSizeTemp += PwavPackSize
                HasChanges = True
            End If
            If GetCheckBox9().Checked = True Then
                PwavFile.Reader.Position = CStr(1037216 + CDec(_slotIndex) * 62179352)
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                blockDataSizeTemp -= VwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileD, &H4000)

                VwavFile.Writer.Position = CStr(1037216 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = CStr(1037216 + CDec(_slotIndex) * 62179352)
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                blockDataSizeTemp += VwavPackSize
                HasChanges = True
            End If

            ' Third pair, large block: base 1054628, sourced from blockFileE.
            If GetCheckBox62().Checked = True Then
                PwavFile.Reader.Position = CStr(1054628 + CDec(_slotIndex) * 62179352)
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                blockDataSizeTemp -= PwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileE, &H20000)

                VwavFile.Writer.Position = CStr(1054628 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = CStr(1054628 + CDec(_slotIndex) * 62179352)
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                blockDataSizeTemp += PwavPackSize
                HasChanges = True
            End If
            If GetCheckBox72().Checked = True Then
                PwavFile.Reader.Position = CStr(1186744 + CDec(_slotIndex) * 62179352)
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                blockDataSizeTemp -= VwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileF, &H4000)

                VwavFile.Writer.Position = CStr(1186744 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = CStr(1186744 + CDec(_slotIndex) * 62179352)
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                blockDataSizeTemp += VwavPackSize
                HasChanges = True
            End If

            ' Fourth pair, large block: base 1204156, sourced from blockFileG.
            If GetCheckBox42().Checked = True Then
                PwavFile.Reader.Position = CStr(1204156 + CDec(_slotIndex) * 62179352)
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                blockDataSizeTemp -= PwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileG, &H20000)

                VwavFile.Writer.Position = CStr(1204156 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = CStr(1204156 + CDec(_slotIndex) * 62179352)
                PwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H20000))
                blockDataSizeTemp += PwavPackSize
                HasChanges = True
            End If
            If GetCheckBox52().Checked = True Then
                PwavFile.Reader.Position = CStr(1336272 + CDec(_slotIndex) * 62179352)
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                blockDataSizeTemp -= VwavPackSize
                TempPwavArray = ReadBlockBytes(blockFileH, &H4000)

                VwavFile.Writer.Position = CStr(1336272 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteArray(TempPwavArray)
                VwavFile.FlushStream()
                Array.Clear(TempPwavArray, 0, TempPwavArray.Length)
                PwavFile.Reader.Position = CStr(1336272 + CDec(_slotIndex) * 62179352)
                VwavPackSize = NewPwavPack.ComputeChecksum(PwavFile.Reader.ReadBytes(&H4000))
                blockDataSizeTemp += VwavPackSize
                HasChanges = True
            End If

            ' The same three-way total update as PatchSavedata, at slot-relative positions 12,
            ' 1358560 and 1359700.
            If HasChanges = True Then
                VwavFile.StreamPosition = CStr(12 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteInt(blockDataSizeTemp)
                VwavFile.StreamPosition = CStr(1358560 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteInt(blockDataSizeTemp)
                VwavFile.StreamPosition = CStr(1359700 + CDec(_slotIndex) * 62179352)
                VwavFile.Writer.WriteInt(blockDataSizeTemp)
                PatchOffsets(blockDataSizeTemp)
            End If
        Finally
            ' Both handles are closed even on failure; an exception skips the message that
            ' follows.
            VwavFile.CloseStream()
            PwavFile.CloseStream()
        End Try
        MsgBox(DecodeLiteral(""), MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Checks a candidate import file's header, where three little-endian Int32 values at offset 12
    ''' are read as width, height and data length. It returns True only when both dimensions equal
    ''' the expected ones and the length does not exceed maxDataLength. Example with 64 by 64 and a
    ''' limit of 0x4000: a header of 64, 64, 16384 passes, while 64, 64, 16385 or 32, 64, 100 fails.
    ''' </summary>
    Private Function VerifyEntry(ByVal expectedWidth As Integer, ByVal expectedHeight As Integer, ByVal maxDataLength As Integer, ByVal filePath As String) As Boolean
        Dim MagicNumberToCompare As String = expectedWidth & DecodeLiteral("y") & expectedHeight
        ' Both strings start from the expected pair and use the same separator; the second is
        ' overwritten from the file below. The comparison is text equality.
        Dim ReplacingMagicNumberToCompare As String = expectedWidth & DecodeLiteral("y") & expectedHeight
        Dim dataLength As Integer = 0
        ' The file is read little-endian, unlike the big-endian target files the blocks are
        ' written into.
        Dim TempPAC As New PatchFile(filePath, PatchFile.EndianType.Little, 0)
        Try
            TempPAC.StreamPosition = 12
            Dim width As Integer = TempPAC.Reader.ReadInt4()
            Dim height As Integer = TempPAC.Reader.ReadInt4()
            ReplacingMagicNumberToCompare = width & DecodeLiteral("y") & height
            dataLength = TempPAC.Reader.ReadInt4()
        Finally
            ' If a read throws, the stream is still closed and the exception leaves this function
            ' without a result.
            TempPAC.CloseStream()
        End Try
        If ReplacingMagicNumberToCompare.Equals(MagicNumberToCompare) = True Then
            If dataLength <= maxDataLength Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns ReadSize bytes starting at offset 128 of InputFile, so the first 128 bytes of the
    ''' source are never copied. The stream is closed before the array is returned.
    ''' </summary>
    Private Function ReadBlockBytes(ByVal InputFile As String, ByVal ReadSize As Integer) As Byte()
        Dim TempPAC As New PatchFile(InputFile, PatchFile.EndianType.BigEndian, 0)
        TempPAC.Reader.Position = 128
        Dim TempArray As Byte() = TempPAC.Reader.ReadBytes(ReadSize, PatchFile.EndianType.BigEndian)
        TempPAC.CloseStream()
        Return TempArray
    End Function
    ''' <summary>
    ''' Fires on every change of RadioButton10, both checking and unchecking, but acts only when
    ''' GetRadioButton42 reports checked. It hides Panel3 and raises Panel12, so only one of the two
    ''' overlapping panels is shown.
    ''' </summary>
    Private Sub SwitchToSecondPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        If GetRadioButton42().Checked = True Then
            GetPanel3().Visible = False
            GetPanel3().SendToBack()


            GetPanel12().Visible = True
            GetPanel12().BringToFront()

        End If
    End Sub

    ''' <summary>
    ''' The mirror of SwitchToSecondPanel: on RadioButton11 changes, if GetRadioButton52 is checked,
    ''' Panel12 is hidden and Panel3 is shown.
    ''' </summary>
    Private Sub SwitchToFirstPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If GetRadioButton52().Checked = True Then
            GetPanel12().Visible = False
            GetPanel12().SendToBack()

            GetPanel3().Visible = True
            GetPanel3().BringToFront()


        End If
    End Sub
#End Region
End Class
