Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Fills two list views from fifty fixed records in the file at _filePath. Each record is found
    ''' at _baseOffset plus one of the fields Value01 to Value50, and its 28-long string is compared
    ''' with a DecodeLiteral result. The record is then either read (a number and a 50-long string)
    ''' or replaced by placeholder text. The recent list is built first, row by row, and the
    ''' ListView32 list is then rebuilt from it, so ListView32 changes only when every read has
    ''' succeeded.
    ''' </summary>
    Sub LoadRows(ByVal Location As String)
        ' One PatchFile and its Reader serve all fifty slots. It is created with the
        ' EndianType.BigEndian setting and a third argument of 0, and its stream is closed in the
        ' Finally block whatever happens in between.
        Dim patch As PatchFile = New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
        ' There is no Catch. Any exception thrown by a seek, a read or the CInt conversion leaves
        ' the method after Finally closes the stream. The recent list is then partly filled and
        ' the ListView32 copy loop below is never reached.
        Try
            ' Clearing first is required because every block below addresses its row by a fixed
            ' index from 0 to 49. A leftover row would sit at Items(0), so every later lookup
            ' would point one or more rows too early and sub-items would land on the wrong
            ' entries.
            GetRecentList().Items.Clear()
            ' The sum of _baseOffset and CDec(Value01) is converted to text with CStr and assigned
            ' as the stream position, and the 28-long string is read from there. For example,
            ' _baseOffset 4096 with Value01 = 512 places the stream at 4608.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value01))
            ' Only when the 28-long string differs from this DecodeLiteral result is the rest of
            ' the record read; otherwise the row gets placeholder text. The check string itself is
            ' never displayed.
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                ' The number lies 52 past the record start, so the stream is moved again with an
                ' absolute seek. The 52 is added to Value01 in Value01's own type before CDec.
                ' With the example above, the number is read at 4096 + 564 = 4660.
                patch.StreamPosition = CStr(_baseOffset + CDec(Value01 + 52))
                ' Each branch adds exactly one item, which keeps slot k at index k - 1 for the
                ' Items(0) to Items(49) lookups. The item text itself is never copied into
                ' ListView32.
                GetRecentList().Items.Add(DecodeLiteral(""))
                ' In a WinForms ListViewItem, SubItems(0) is the item's own text, so this first
                ' added sub-item becomes SubItems(1), which the final loop copies as the
                ' ListView32 item text. Under default integer checking, CInt throws
                ' OverflowException for a UInt32 above 2147483647, which ends the load.
                GetRecentList().Items(0).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                ' The 50-long fixed string is read from where the UInt32 read left the stream. It
                ' becomes SubItems(2), the value the final loop attaches to ListView32.
                GetRecentList().Items(0).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                ' The placeholder branch still adds one item and two sub-items. The row count and
                ' the SubItems(1)/SubItems(2) layout therefore match the read branch, so the final
                ' loop can index every row the same way.
                GetRecentList().Items.Add(DecodeLiteral(""))
                ' Placeholder for the number column, so this slot's row never holds a number taken
                ' from the file.
                GetRecentList().Items(0).SubItems.Add(DecodeLiteral(","))
                ' Placeholder for the name column; it is what ListView32 shows for this slot after
                ' the copy loop.
                GetRecentList().Items(0).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 2 repeats the steps with Value02 and row index 1. The stream position is set
            ' absolutely on every slot, so nothing depends on where the previous slot's reads
            ' stopped.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value02))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                ' As in slot 1, the second seek lands 52 past the record start. For example,
                ' Value02 = 600 with _baseOffset 4096 puts it at 4748.
                patch.StreamPosition = CStr(_baseOffset + CDec(Value02 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                ' Items(1) is valid only because exactly one row was added for slot 1 and one for
                ' this slot. Adding or removing a block without renumbering every later index
                ' breaks the lookups.
                GetRecentList().Items(1).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(1).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(1).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(1).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 3 (Value03, row 2): row order follows the order of these blocks, not the order
            ' of the offsets in the file, so the Value fields need not be increasing.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value03))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value03 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(2).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(2).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(2).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(2).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 4 (Value04, row 3): if two Value fields held the same number, both slots would
            ' read the same record and produce two identical rows; nothing here removes
            ' duplicates.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value04))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value04 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(3).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(3).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(3).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(3).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 5 (Value05, row 4): a Value field of 0 makes the record start at _baseOffset
            ' itself, and its number then comes from _baseOffset + 52.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value05))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value05 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(4).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(4).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(4).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(4).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 6 (Value06, row 5): a read slot issues two seeks and three reads, while a
            ' placeholder slot issues one seek and only the 28-long read.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value06))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value06 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(5).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(5).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(5).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(5).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 7 (Value07, row 6): the branch depends only on this slot's own 28-long string,
            ' so a placeholder row does not stop later slots from being read.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value07))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value07 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(6).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(6).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(6).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(6).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 8 (Value08, row 7): for example, Value08 = 1000 with _baseOffset 0 checks the
            ' string at 1000 and takes the number from 1052, with the name after it.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value08))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value08 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(7).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(7).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(7).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(7).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 9 (Value09, row 8): the Else branch writes no value read from the file, so a
            ' placeholder row shows only DecodeLiteral results.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value09))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value09 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(8).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(8).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(8).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(8).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 10 (Value10, row 9): the shared Reader continues from wherever the stream was
            ' left, which is why each slot sets StreamPosition before reading.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value10))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value10 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(9).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(9).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(9).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(9).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 11 (Value11, row 10): an exception here leaves rows 0 to 9 in the recent list,
            ' plus row 10 if it comes after the Items.Add. ListView32 stays untouched.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value11))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value11 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(10).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(10).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(10).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(10).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 12 (Value12, row 11): the number column is produced by CStr on an Integer, so
            ' it holds plain digits with no grouping.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value12))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value12 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(11).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(11).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(11).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(11).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 13 (Value13, row 12): only the number and the 50-long name reach the list; the
            ' 28-long check string serves the branch decision alone.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value13))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value13 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(12).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(12).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(12).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(12).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 14 (Value14, row 13): _baseOffset 2048 with Value14 = 3328 gives 5376 for the
            ' check and 5428 for the number.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value14))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value14 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(13).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(13).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(13).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(13).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 15 (Value15, row 14): the fixed indexes rely on each GetRecentList() call
            ' reaching the list that was cleared at the top of the method.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value15))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value15 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(14).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(14).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(14).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(14).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 16 (Value16, row 15): the item text comes from DecodeLiteral in both branches,
            ' so only the sub-items distinguish a read slot from a placeholder slot.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value16))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value16 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(15).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(15).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(15).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(15).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 17 (Value17, row 16): the number keeps the UInt32 value while it fits in an
            ' Integer; a larger value raises OverflowException in CInt rather than wrapping.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value17))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value17 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(16).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(16).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(16).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(16).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 18 (Value18, row 17): as in every slot, Value18 + 52 is evaluated before CDec
            ' and follows the arithmetic of Value18's own type.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value18))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value18 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(17).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(17).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(17).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(17).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 19 (Value19, row 18): the steps match slot 1 exactly. Only the Value field and
            ' the row index differ, and both must change together when editing a block.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value19))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value19 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(18).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(18).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(18).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(18).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 20 (Value20, row 19): after this block the recent list holds twenty rows,
            ' whichever branches were taken.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value20))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value20 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(19).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(19).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(19).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(19).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 21 (Value21, row 20): _baseOffset 100 with Value21 = 2100 gives a check at 2200
            ' and a number at 2252.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value21))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value21 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(20).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(20).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(20).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(20).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 22 (Value22, row 21): the number and name are placed in the row exactly as
            ' returned by the Reader, with no trimming in this method.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value22))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value22 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(21).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(21).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(21).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(21).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 23 (Value23, row 22): the position is rebuilt from _baseOffset on every slot,
            ' so a different _baseOffset moves all fifty records together.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value23))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value23 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(22).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(22).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(22).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(22).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 24 (Value24, row 23): placeholder rows also become placeholder rows in
            ' ListView32, since the copy loop does not skip them.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value24))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value24 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(23).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(23).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(23).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(23).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 25 (Value25, row 24): rows 0 to 24 are in place once this block finishes.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value25))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value25 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(24).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(24).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(24).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(24).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 26 (Value26, row 25): Value26 = 7800 with _baseOffset 200 checks at 8000 and
            ' reads the number at 8052.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value26))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value26 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(25).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(25).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(25).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(25).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 27 (Value27, row 26): Items(26) refers to the item added just above because
            ' rows are only appended and never removed during the load.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value27))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value27 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(26).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(26).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(26).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(26).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 28 (Value28, row 27): the 50-long name read here later becomes the only
            ' ListView32 sub-item of row 27.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value28))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value28 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(27).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(27).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(27).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(27).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 29 (Value29, row 28): the absolute seek to +52 makes the number read
            ' independent of how far the 28-long check advanced the stream.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value29))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value29 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(28).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(28).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(28).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(28).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 30 (Value30, row 29): thirty rows exist after this block, and an exception in a
            ' later slot still leaves these thirty in the recent list.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value30))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value30 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(29).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(29).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(29).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(29).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 31 (Value31, row 30): _baseOffset 0 with Value31 = 3100 checks at 3100 and
            ' reads the number at 3152.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value31))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value31 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(30).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(30).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(30).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(30).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 32 (Value32, row 31): both branches end with exactly two sub-items, which the
            ' copy loop's SubItems(1) and SubItems(2) need for every row.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value32))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value32 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(31).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(31).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(31).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(31).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 33 (Value33, row 32): the stream position after this block depends on the
            ' branch taken, and the next block resets it before any read.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value33))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value33 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(32).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(32).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(32).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(32).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 34 (Value34, row 33): a record whose 28-long string equals the DecodeLiteral
            ' result is not read further, so its number and name stay unread.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value34))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value34 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(33).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(33).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(33).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(33).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 35 (Value35, row 34): Value35 = 9000 with _baseOffset 1000 checks at 10000 and
            ' reads the number at 10052.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value35))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value35 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(34).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(34).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(34).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(34).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 36 (Value36, row 35): the number becomes text here, so both lists hold strings
            ' only; any numeric use must parse SubItems(1) again.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value36))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value36 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(35).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(35).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(35).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(35).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 37 (Value37, row 36): the row index is always the slot number minus one, the
            ' same pattern as in every block.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value37))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value37 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(36).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(36).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(36).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(36).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 38 (Value38, row 37): this slot runs only if the previous 37 finished without
            ' an exception, since all blocks run in sequence inside one Try.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value38))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value38 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(37).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(37).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(37).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(37).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 39 (Value39, row 38): the name is appended after the number, so both lists show
            ' the number column first and the name second.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value39))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value39 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(38).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(38).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(38).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(38).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 40 (Value40, row 39): forty rows exist after this block, and the final ten
            ' slots follow the same layout.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value40))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value40 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(39).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(39).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(39).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(39).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 41 (Value41, row 40): _baseOffset 512 with Value41 = 4608 checks at 5120 and
            ' reads the number at 5172.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value41))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value41 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(40).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(40).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(40).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(40).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 42 (Value42, row 41): GetRecentList() is called several times per block, and
            ' each Items(41) lookup needs the same list that received the Add.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value42))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value42 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(41).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(41).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(41).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(41).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 43 (Value43, row 42): in the placeholder branch the stream is left just after
            ' the 28-long read, which has no effect because slot 44 seeks again.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value43))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value43 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(42).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(42).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(42).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(42).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 44 (Value44, row 43): the record start is the plain sum of _baseOffset and
            ' Value44, with no clamping in this method.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value44))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value44 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(43).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(43).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(43).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(43).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 45 (Value45, row 44): Value45 = 0 with _baseOffset 6000 checks at 6000 and
            ' reads the number at 6052.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value45))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value45 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(44).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(44).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(44).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(44).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 46 (Value46, row 45): the number is CStr of an Integer, so a stored zero shows
            ' as 0 rather than as a placeholder.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value46))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value46 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(45).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(45).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(45).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(45).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 47 (Value47, row 46): placeholders and read values share the same columns, so
            ' ListView32 rows differ only in their text.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value47))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value47 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(46).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(46).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(46).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(46).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 48 (Value48, row 47): the copy to ListView32 waits until the three remaining
            ' slots have been added.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value48))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value48 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(47).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(47).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(47).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(47).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 49 (Value49, row 48): _baseOffset 300 with Value49 = 700 checks at 1000 and
            ' reads the number at 1052, with the name after it.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value49))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value49 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(48).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(48).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(48).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(48).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 50 (Value50, row 49) is the last; after it the recent list holds exactly fifty
            ' rows and the Try ends normally.
            patch.StreamPosition = CStr(_baseOffset + CDec(Value50))
            If Not patch.Reader.ReadString(28) = DecodeLiteral("") Then
                patch.StreamPosition = CStr(_baseOffset + CDec(Value50 + 52))
                GetRecentList().Items.Add(DecodeLiteral(""))
                ' Items(49) is the highest index used here; a further slot would need its own
                ' Value field and index 50 together.
                GetRecentList().Items(49).SubItems.Add(CStr(CInt(patch.Reader.ReadUInt32())))
                GetRecentList().Items(49).SubItems.Add(patch.Reader.ReadFixedString(50))
            Else
                ' This last placeholder row keeps the count at fifty, and the copy loop then walks
                ' every one of those rows.
                GetRecentList().Items.Add(DecodeLiteral(""))
                GetRecentList().Items(49).SubItems.Add(DecodeLiteral(","))
                GetRecentList().Items(49).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
        Finally
            ' CloseStream runs after both normal completion and exceptions. The PatchFile is not
            ' used after this point, so the copy below works only from the recent list.
            patch.CloseStream()
        End Try
        ' ListView32 is cleared so that its index i matches row i of the recent list during the
        ' copy; otherwise the SubItems.Add below would attach to an older item.
        GetListView32().Items.Clear()
        Dim i As Integer
        ' After a normal run the recent list holds fifty rows, so the loop runs i = 0 to 49; using
        ' Count - 1 keeps it in step with however many rows were added.
        For i = 0 To GetRecentList().Items.Count - 1
            ' Row i's SubItems(1), the number or its placeholder, becomes the text of the new
            ' ListView32 item, which is that list's first column.
            GetListView32().Items.Add(GetRecentList().Items(i).SubItems(1).Text)
            ' Row i's SubItems(2), the name or its placeholder, is appended as the single
            ' sub-item, keeping the number-then-name order of the recent list.
            GetListView32().Items(i).SubItems.Add(GetRecentList().Items(i).SubItems(2).Text)
        Next
    End Sub
End Class
