Public Class AppFormsCoreTests

    Private Shared Function TempFile(ByVal size As Integer) As String
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(path, New Byte(size - 1) {})
        Return path
    End Function

    ''' <summary>The editors write numbers and names big-endian through PatchFile and read them back the same way.</summary>
    <Fact>
    Public Sub BigEndianWritesReadBackAndLieBigEndianOnDisk()
        Dim path = TempFile(200)
        Dim file As New PatchFile(path, PatchFile.EndianType.BigEndian, 0)
        Try
            file.Writer.WriteUInt16(&H1234US)
            file.Writer.WriteInt16(-2S)
            file.Writer.WriteS8(-3)
            file.Writer.WriteU8(200)
            file.Writer.WriteUInt24(&H10203UI)
            file.Writer.WriteInt(&HDEADBEEFUI)
            file.Writer.WriteArray(New Byte() {1, 2, 3})
            ' A name slot as MainForm.SlotPatchAndChecksums fills it: 64 NULs, then the text over them.
            file.StreamPosition = 100
            file.Writer.WritePaddedString("")
            file.StreamPosition -= 64
            file.Writer.WriteString("Slot")
            file.StreamPosition = 170
            file.Writer.WriteString("  12 chars  ")

            file.StreamPosition = 0
            Assert.Equal(CUShort(&H1234), file.Reader.ReadNumber())
            Assert.Equal(-2S, file.Reader.ReadInt16())
            Assert.Equal(CSByte(-3), file.Reader.ReadS8())
            Assert.Equal(CByte(200), file.Reader.ReadU8())
            Assert.Equal(&H10203UI, file.Reader.ReadUInt24())
            Assert.Equal(&HDEADBEEFUI, file.Reader.ReadUInt())
            Assert.Equal(New Byte() {1, 2, 3}, file.Reader.ReadBytes(3))
            file.StreamPosition = 100
            Assert.Equal("Slot", file.Reader.ReadString(28))
            Assert.Equal(128L, file.Reader.Position)
            Assert.Equal("", file.Reader.ReadString(28))
            file.StreamPosition = 170
            Assert.Equal("  12 chars  ", file.Reader.ReadString(12))
        Finally
            file.CloseStream()
        End Try
        Dim bytes = IO.File.ReadAllBytes(path)
        Assert.Equal(New Byte() {&H12, &H34, &HFF, &HFE, &HFD, 200, 1, 2, 3, &HDE, &HAD, &HBE, &HEF, 3, 2, 1}, bytes.Take(16).ToArray())
        Assert.Equal(New Byte(59) {}, bytes.Skip(104).Take(60).ToArray())
        IO.File.Delete(path)
    End Sub

    ''' <summary>Unicode text reads back in the byte order it was written in.</summary>
    <Fact>
    Public Sub UnicodeTextReadsBackInEitherByteOrder()
        For Each order In {PatchFile.EndianType.BigEndian, PatchFile.EndianType.Little}
            Dim path = TempFile(8)
            Dim file As New PatchFile(path, order, 0)
            Try
                file.Writer.WriteUnicode("Slot")
                file.StreamPosition = 0
                Assert.Equal("Slot", file.Reader.ReadUnicodeString(8))
            Finally
                file.CloseStream()
                IO.File.Delete(path)
            End Try
        Next
    End Sub

    ''' <summary>Opening a main save takes its base offset from the two little-endian 24-bit numbers ReadEntryAddress follows.</summary>
    <Fact>
    Public Sub ReadHeaderGivesTheMainSavesBaseOffset()
        Dim path = TempFile(&HE000 + 60)
        Dim bytes = IO.File.ReadAllBytes(path)
        bytes(894) = 2                       ' segment 2: &HC000 + 2 * &H1000 = &HE000
        bytes(&HE000 + 47) = 1               ' count &H201 = 513, little-endian
        bytes(&HE000 + 48) = 2
        IO.File.WriteAllBytes(path, bytes)
        Dim file As New PatchFile(path, PatchFile.EndianType.BigEndian, 0)
        Try
            Dim baseOffset As String = file.Reader.ReadEntryAddress(path)
            ' &HC000 + 513 * &H1000, plus (513 \ 170 + 1) * &H2000 for the one pass of the loop.
            Assert.Equal(&H215000L, CLng(baseOffset))
            ' Given the segment's address, ReadIndirectAddress reads the same count (ReadEntryAddress left the reader little-endian).
            Assert.Equal(&H215000L, CLng(file.Reader.ReadIndirectAddress(AddressHelper.FormatSegmentAddress(2))))
        Finally
            file.CloseStream()
            IO.File.Delete(path)
        End Try
    End Sub

    ''' <summary>The import sums each block's bytes into an unsigned 32-bit checksum.</summary>
    <Fact>
    Public Sub ChecksumIsTheSumOfTheBytes()
        Dim data(&H4000 - 1) As Byte
        For i = 0 To data.Length - 1
            data(i) = CByte(i And &HFF)
        Next
        Assert.Equal(2088960UI, New Checksums.ChecksumCalculator().ComputeChecksum(data))
    End Sub

    ''' <summary>The meters turn a value into a whole percent of the maximum, clamped to 0..100, and paint it.</summary>
    <Fact>
    Public Sub MeterClampsThePercentAndPaintsIt()
        Using bar As New CfProgressBar()
            bar.SetValue(40)
            Assert.Equal(40.0, bar.GetPercent())
            bar.SetMaximum(200)
            Assert.Equal(20.0, bar.GetPercent())
            bar.SetValue(250)
            Assert.Equal(100.0, bar.GetPercent())
            Assert.Equal(200.0, bar.GetValue())
            bar.SetValue(-5)
            Assert.Equal(0.0, bar.GetPercent())
            ' A maximum of 0 with the value 0 is 0 %.
            bar.SetValue(0)
            bar.SetMaximum(0)
            Assert.Equal(0.0, bar.GetPercent())
            bar.SetMaximum(200)

            bar.Size = New Size(100, 20)
            bar.SetValue(100)
            Using image As New Bitmap(100, 20)
                bar.DrawToBitmap(image, New Rectangle(0, 0, 100, 20))
                Assert.NotEqual(image.GetPixel(80, 10), image.GetPixel(25, 10))
            End Using
        End Using
    End Sub

End Class
