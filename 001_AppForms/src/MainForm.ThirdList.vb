Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Sub's "

    ''' <summary>
    ''' Fills ListView1 with eleven rows from the file at _filePath, opened as big-endian. Each row
    ''' is read at _baseOffset plus its offset field plus 52: a 16-bit number goes into the first
    ''' sub-item and the 50-character string right after it into the second. The row text and the
    ''' last sub-item come from DecodeLiteral, not from the file.
    ''' </summary>
    Public Sub PopulateListView(ByVal LoadPath As String)
        Dim bin As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
        Try
            ' Clearing first means Items(0) through Items(10) below are the rows this call adds,
            ' since each block adds exactly one row; without it, a second call would write
            ' sub-items onto the old rows.
            ListView1.Items.Clear()

            ' The sum passes through Double, Decimal and a string before CULng, so _baseOffset
            ' 4096 and ListThreeValue00 16 give position 4164. A sum below zero makes CULng throw,
            ' and the exception goes on to the caller after Finally closes the stream.
            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(ListThreeValue00) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ' CInt cannot overflow here because an unsigned 16-bit value is at most 65535; the
            ' number is shown as decimal text.
            ListView1.Items(0).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(0).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(0).SubItems.Add(DecodeLiteral(""))

            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(ListThreeValue01) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(1).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(1).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(1).SubItems.Add(DecodeLiteral(""))

            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(ListThreeValue02) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(2).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(2).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(2).SubItems.Add(DecodeLiteral(""))

            ' Rows follow the order of these blocks rather than the size of the offsets, so this
            ' fourth row uses FourthRowOffset whatever its value.
            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(FourthRowOffset) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(3).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(3).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(3).SubItems.Add(DecodeLiteral(""))

            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(FifthRowOffset) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(4).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(4).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(4).SubItems.Add(DecodeLiteral(""))

            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(ListThreeValue05) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(5).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(5).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(5).SubItems.Add(DecodeLiteral(""))

            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(ListThreeValue06) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(6).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(6).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(6).SubItems.Add(DecodeLiteral(""))

            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(EighthRowOffset) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(7).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(7).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(7).SubItems.Add(DecodeLiteral(""))

            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(ListThreeValue08) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(8).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(8).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(8).SubItems.Add(DecodeLiteral(""))

            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(ListThreeValue09) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(9).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(9).SubItems.Add(bin.Reader.ReadString(50))
            ListView1.Items(9).SubItems.Add(DecodeLiteral(""))

            bin.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(CDbl(EleventhRowOffset) + 52)))
            ListView1.Items.Add(DecodeLiteral(""))
            ListView1.Items(10).SubItems.Add(CStr(CInt(bin.Reader.ReadUInt16())))
            ListView1.Items(10).SubItems.Add(bin.Reader.ReadString(50))
            ' The method has no loop or count, so a new row needs its own block with the next
            ' index.
            ListView1.Items(10).SubItems.Add(DecodeLiteral(""))

        Finally
            ' Runs even when a read or conversion throws part way, so the stream is closed and the
            ' list keeps only the rows added before the failure.
            bin.CloseStream()
        End Try
    End Sub

#End Region

End Class
