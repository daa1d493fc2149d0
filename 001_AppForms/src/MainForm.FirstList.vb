Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Rebuilds ListOne as 45 rows, one for each member from ListOneValue00 through ListOneValue44.
    ''' For each row it moves the stream of the file opened from the _filePath field to that
    ''' member's position. It reads a number and then a 50-length string starting where the number
    ''' ended, and shows them in subitem columns 1 and 2. The first column and subitem 3 take
    ''' whatever DecodeLiteral returns. Any seek, read or conversion error reaches the caller after
    ''' the stream is closed.
    ''' </summary>
    Public Sub PopulateList(ByVal filePath As String)

        ' One PatchFile stays open for all 45 reads, and each block only moves StreamPosition, so
        ' the positions can lie anywhere in the file and in any order without reopening it.
        Dim p As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)
        ' There is no Catch here, so a failed seek, read or conversion passes the exception up and
        ' leaves the rows added so far in ListOne; the Finally still closes the stream.
        Try

            ' Clearing first is required because every block addresses its row as Items(n) by a
            ' fixed index. Without it, a second call would append new rows after the old ones and
            ' attach the new subitems to the stale rows at indexes 0 to 44.
            ListOne.Items.Clear()

            ' The seek position is _baseOffset plus the member value plus 52, summed as Double,
            ' turned into text by CStr and parsed back by CULng. For example, _baseOffset 4096 and
            ' ListOneValue00 200 give 200 + 52 = 252, then 4096 + 252 = 4348, so the stream moves
            ' to position 4348. A negative total makes CULng throw an OverflowException.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue00) + 52))))
            ' Adding the row before its subitems fixes it at index 0, which the next three lines
            ' rely on.
            ListOne.Items.Add(DecodeLiteral(""))
            ' The number has to be read before the string because both reads advance the same
            ' stream. CInt throws an OverflowException for a value outside the Integer range.
            ListOne.Items(0).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ' This read starts where ReadNumber stopped, not at a separately computed offset, so
            ' swapping it with the number read would shift both fields.
            ListOne.Items(0).SubItems.Add(p.Reader.ReadString(50))
            ' Each row gets this fourth column, so all 45 rows end up with the same number of
            ' subitems.
            ListOne.Items(0).SubItems.Add(DecodeLiteral(""))

            ' Row 1 repeats the row-0 steps with ListOneValue01; Items(1) exists here only because
            ' the block before added exactly one row.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue01) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(1).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(1).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(1).SubItems.Add(DecodeLiteral(""))

            ' Nothing checks for duplicate member values, so two members with the same value
            ' produce two rows read from the same position.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue02) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(2).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(2).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(2).SubItems.Add(DecodeLiteral(""))

            ' Because the total passes through CULng, a fractional member value is rounded to a
            ' whole position, with halves going to the even neighbour. For example, 100.5 + 52 =
            ' 152.5 with _baseOffset 0 seeks to 152.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue03) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(3).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(3).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(3).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue04) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(4).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(4).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(4).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue05) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(5).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(5).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(5).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue06) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(6).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(6).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(6).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue07) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(7).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(7).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(7).SubItems.Add(DecodeLiteral(""))

            ' Each block reads from its own member, so the row order need not follow file order;
            ' row 8 is read wherever ListOneValue08 plus 52 points past _baseOffset.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue08) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(8).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(8).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(8).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue09) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(9).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(9).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(9).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue10) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(10).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(10).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(10).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue11) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(11).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(11).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(11).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue12) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(12).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(12).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(12).SubItems.Add(DecodeLiteral(""))

            ' If a block throws, the blocks after it never run. ListOne.Items.Count after a
            ' failure therefore equals the index of the failing row, or one more if the failure
            ' came after that row's Items.Add.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue13) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(13).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(13).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(13).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue14) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(14).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(14).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(14).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue15) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(15).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(15).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(15).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue16) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(16).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(16).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(16).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue17) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(17).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(17).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(17).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue18) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(18).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(18).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(18).SubItems.Add(DecodeLiteral(""))

            ' The row index and the two-digit member suffix must stay equal. Shifting one without
            ' the other would put a value under the wrong row, or throw when Items(n) does not
            ' exist yet.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue19) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(19).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(19).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(19).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue20) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(20).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(20).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(20).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue21) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(21).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(21).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(21).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue22) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(22).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(22).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(22).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue23) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(23).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(23).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(23).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue24) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(24).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(24).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(24).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue25) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(25).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(25).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(25).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue26) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(26).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(26).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(26).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue27) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(27).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(27).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(27).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue28) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(28).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(28).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(28).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue29) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(29).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(29).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(29).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue30) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(30).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(30).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(30).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue31) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(31).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(31).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(31).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue32) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(32).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(32).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(32).SubItems.Add(DecodeLiteral(""))

            ' The 52 and the 50 are written out in every block rather than shared, so changing
            ' them for all rows means editing all 45 blocks.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue33) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(33).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(33).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(33).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue34) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(34).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(34).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(34).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue35) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(35).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(35).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(35).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue36) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(36).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(36).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(36).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue37) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(37).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(37).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(37).SubItems.Add(DecodeLiteral(""))

            ' The list holds only strings, so code that needs the number back has to parse the
            ' text of subitem 1.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue38) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(38).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(38).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(38).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue39) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(39).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(39).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(39).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue40) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(40).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(40).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(40).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue41) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(41).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(41).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(41).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue42) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(42).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(42).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(42).SubItems.Add(DecodeLiteral(""))

            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue43) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(43).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(43).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(43).SubItems.Add(DecodeLiteral(""))

            ' Row 44 is the last of 45; a further row needs a ListOneValue45 member and a block
            ' using Items(45) placed after this one.
            p.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDbl(CDec(CDbl(ListOneValue44) + 52))))
            ListOne.Items.Add(DecodeLiteral(""))
            ListOne.Items(44).SubItems.Add(CStr(CInt(p.Reader.ReadNumber())))
            ListOne.Items(44).SubItems.Add(p.Reader.ReadString(50))
            ListOne.Items(44).SubItems.Add(DecodeLiteral(""))

        Finally
            ' This runs whether the reads succeed or throw, so the stream held by p is released
            ' even when PopulateList fails part way.
            p.CloseStream()
        End Try

    End Sub

End Class
