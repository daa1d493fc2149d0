Imports App.Forms

Public Class EndianReaderTests

    ''' <summary>Every loader of the save editor reads big-endian numbers and text through PatchFile.</summary>
    <Fact>
    Public Sub BigEndianNumbersAndTextReadFromAFile()
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(path, New Byte() {&H12, &H34, &HDE, &HAD, &HBE, &HEF, &H41, &H42, &H43})
        Dim file As New PatchFile(path, PatchFile.EndianType.BigEndian, 0)
        Try
            Assert.Equal(CUShort(&H1234), file.Reader.ReadUInt16())
            Assert.Equal(&HDEADBEEFUI, file.Reader.ReadUInt32())
            Assert.Equal("ABC", file.Reader.ReadAsciiString(3))
        Finally
            file.CloseStream()
            IO.File.Delete(path)
        End Try
    End Sub

End Class
