Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Fills the list returned by GetListView4 with one row per slot, fifty slots in total, from a
    ''' file read as big-endian. Slot k starts at _baseOffset plus ValueNN, where NN is k. A 28-byte
    ''' ASCII header decides what the slot shows. An occupied slot shows a number and a Unicode
    ''' string read 52 bytes past the slot start. Any other slot shows a fixed pair of decoded
    ''' literals. If every block succeeds, the list ends with exactly fifty rows, and row k-1 always
    ''' belongs to slot k.
    ''' </summary>
    Public Sub LoadItems(ByVal filePath As String)
        ' The file is opened before the Try, so if the constructor throws, the list is not cleared
        ' and CloseStream is never reached. The BigEndian setting governs every ReadUInt16 below,
        ' so the bytes 0x01 0x02 read as 258.
        Dim file As PatchFile = New PatchFile(filePath, PatchFile.EndianType.BigEndian, 0)
        Try
            ' Clearing first makes row positions restart at 0, and each Items.Item(n) below relies
            ' on that. Without it, Item(0) would name a stale row from an earlier load, and the
            ' second column would be attached to that old row instead of the new one.
            GetListView4().Items.Clear()
            ' The offset is built as a Decimal sum, turned into text by CStr and parsed back by
            ' CULng. For example, a base of 4096 and a slot value of 512 give "4608" and then
            ' position 4608. A negative sum makes CULng raise OverflowException, which only the
            ' Finally sees, so it reaches the caller.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value01)))
            ' The header read consumes 0x1C, or 28, bytes, but the stream is repositioned
            ' explicitly on the next line, so where this read stops has no effect. Only the
            ' comparison with DecodeLiteral's result matters: a different header means the slot is
            ' treated as occupied.
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                ' The 52 is added to Value01 before the Decimal conversion, so it is measured from
                ' the slot start and skips the 28 header bytes plus 24 more that are never read.
                ' With the slot at 4608 from the example above, the number is read at 4660.
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value01 + 52)))
                ' ReadUInt16 consumes two bytes, so the string that follows starts 54 bytes into
                ' the slot, at 4662 in the running example. The value, from 0 to 65535, is passed
                ' to Items.Add and becomes the new row's first column.
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                ' Item(0) is the row just added, because the list was cleared and nothing else was
                ' added before it. The string read with length argument &H32, which is 50 in
                ' PatchFile's own units, becomes the row's second column.
                GetListView4().Items.Item(0).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                ' The placeholder row keeps the count at exactly one row per slot. If it were
                ' dropped, every later Item(n) would be shifted by one, and the last block's
                ' Item(49) would fail with an out-of-range error.
                GetListView4().Items.Add(DecodeLiteral(","))
                ' The placeholder's second column also comes from DecodeLiteral, so both cells of
                ' an unoccupied slot are fixed text and never depend on the file's contents.
                GetListView4().Items.Item(0).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The second slot repeats the same steps with Value02 and row 1. Because every block
            ' sets StreamPosition absolutely, no block depends on where the previous one left the
            ' reader.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value02)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                ' The record offset is again slot start plus 52, so the layout rule of a 28-byte
                ' header and a number at +52 is assumed to be the same for every slot.
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value02 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                ' Item(1) is valid here only because the first block added exactly one row,
                ' whichever branch it took.
                GetListView4().Items.Item(1).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(1).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' For the third slot, the row position is the slot number minus one. Reordering,
            ' inserting or deleting a block breaks this rule for all the blocks after it.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value03)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value03 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(2).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(2).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value04)))
            ' The header test is independent for each slot. An unoccupied fourth slot does not
            ' stop slots five to fifty from being read.
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value04 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(3).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(3).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' For the fifth slot, four rows already exist, so Items.Add appends the fifth and
            ' Item(4) names it.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value05)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value05 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(4).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(4).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value06)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value06 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(5).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(5).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value07)))
            ' If the header read runs past the end of the stream, whatever PatchFile raises skips
            ' every remaining block. The Finally still closes the file, and the list keeps only
            ' rows 0 to 5.
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value07 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(6).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(6).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Row 7 comes from Value08. The pairing of ValueNN with row NN-1 is kept by hand in
            ' every block, so editing the field name without the index, or the reverse, mismatches
            ' the columns.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value08)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value08 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(7).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(7).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value09)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value09 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(8).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(8).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The tenth slot fills row 9, the last single-digit row position. The pattern carries
            ' on unchanged to row 49.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value10)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                ' As in every block, the 52 is added in Value10's own type before CDec, so that
                ' addition happens before the Decimal sum with _baseOffset.
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value10 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(9).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(9).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value11)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value11 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(10).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(10).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The twelfth slot fills row 11. A Decimal offset with a fraction would be rounded by
            ' CULng to the nearest whole number, with halves going to the even neighbour, so
            ' 4608.5 becomes position 4608.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value12)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value12 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(11).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(11).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value13)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value13 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(12).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(12).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value14)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value14 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(13).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(13).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The fifteenth slot fills row 14. Rows appear in slot order, not sorted by the number
            ' read, so row order always follows the ValueNN order.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value15)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value15 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(14).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(14).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value16)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value16 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(15).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(15).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value17)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value17 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(16).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(16).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The eighteenth slot, Value18, fills row 17. All fifty blocks read the same 28-byte
            ' header length, so a slot whose header is a different size would need its own
            ' constant here.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value18)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value18 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(17).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(17).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value19)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value19 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(18).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(18).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Row 19 comes from Value20. The twenty rows before it exist whether their slots were
            ' occupied or not.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value20)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value20 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(19).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(19).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value21)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value21 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(20).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(20).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value22)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value22 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(21).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(21).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value23)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value23 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(22).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(22).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value24)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value24 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(23).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(23).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value25)))
            ' For the twenty-fifth slot, the record lies at Value25 plus 52 from the base, and its
            ' string starts two bytes later, at Value25 plus 54.
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value25 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(24).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(24).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value26)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value26 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(25).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(25).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value27)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value27 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(26).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(26).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The twenty-eighth slot, Value28, fills row 27. Occupied and placeholder rows look
            ' the same to later code, apart from their cell text.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value28)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value28 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(27).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(27).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value29)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value29 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(28).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(28).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value30)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value30 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(29).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(29).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value31)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value31 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(30).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(30).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Row 31 comes from Value32. A failure here would leave rows 0 to 30 filled and no
            ' rows for later slots.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value32)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value32 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(31).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(31).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value33)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value33 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(32).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(32).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value34)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value34 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(33).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(33).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value35)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value35 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(34).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(34).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The thirty-sixth slot fills row 35. GetListView4 is called again in each block, and
            ' every call is assumed to return the list that was cleared at the start.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value36)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value36 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(35).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(35).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value37)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value37 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(36).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(36).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value38)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value38 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(37).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(37).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value39)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value39 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(38).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(38).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value40)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value40 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(39).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(39).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The forty-first slot fills row 40. At this point forty rows already exist, so
            ' Item(40) is the one just appended.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value41)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value41 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(40).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(40).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value42)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value42 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(41).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(41).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value43)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value43 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(42).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(42).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value44)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value44 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(43).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(43).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Row 44 comes from Value45. Its header is read in exactly the same way as slot one's.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value45)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value45 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(44).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(44).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value46)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value46 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(45).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(45).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value47)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value47 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(46).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(46).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value48)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value48 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(47).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(47).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The forty-ninth slot fills row 48, the second-to-last row.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value49)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value49 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                GetListView4().Items.Item(48).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items.Item(48).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' The fiftieth and final slot fills row 49. After this block, a successful load always
            ' leaves exactly fifty rows.
            file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value50)))
            If file.Reader.ReadAsciiString(&H1C) <> DecodeLiteral("") Then
                file.StreamPosition = CULng(CStr(_baseOffset + CDec(Value50 + 52)))
                GetListView4().Items.Add(file.Reader.ReadUInt16)
                ' Item(49) is the highest position used. Adding a fifty-first slot would need a
                ' new block with Value51 and Item(50), placed after this one.
                GetListView4().Items.Item(49).SubItems.Add(file.Reader.ReadUnicodeString(&H32))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                ' After the placeholder, the list holds fifty rows here as well, so both branches
                ' end with the same count.
                GetListView4().Items.Item(49).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
        Finally
            ' CloseStream runs on success and on any exception from the reads or offset
            ' conversions. An exception still passes to the caller afterwards, leaving the rows
            ' already added in the list.
            file.CloseStream()
        End Try
    End Sub
End Class
