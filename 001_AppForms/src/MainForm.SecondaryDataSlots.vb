Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the fourth list view with one row per fixed-size slot in the file, 50 slots in all.
    ''' Each row holds a number read from the slot and, as its subitem, a text read right after that
    ''' number. Slot k starts at 1353684 + k × 62179352 bytes, so each block's header offset is the
    ''' previous one plus 62179352. Any slot added or moved must keep that arithmetic in step for
    ''' both the header offset and the ID offset.
    ''' </summary>
    Public Sub LoadEntries(ByVal filePath As String)
        ' Created before the Try, so if the constructor throws there is no stream to close and the
        ' Finally never runs. The BigEndian argument is passed to PatchFile for every read that
        ' follows, including each ReadUInt32.
        Dim MyApp As New PatchFile(filePath, PatchFile.EndianType.BigEndian, 0)
        Try
            ' Clearing first is what lets the fixed Items(0) to Items(49) indexes below point at
            ' the rows this call adds. Without it, rows from an earlier load would hold those
            ' indexes and each subitem would land on the wrong row.
            GetListView4().Items.Clear()
            ' Slot 0 header. Every block reads 28 units at the slot start and compares them with a
            ' decoded literal; any mismatch marks the slot as filled.
            MyApp.StreamPosition = 1353684UL
            ' The VB string <> follows the file's Option Compare setting, so a text compare
            ' setting would change which headers count as matching the decoded literal.
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                ' The ID sits 52 bytes past the slot start (1353736 − 1353684 = 52), beyond the
                ' 28-unit field. The position is therefore set explicitly rather than continuing
                ' from where the header read left off.
                MyApp.StreamPosition = 1353736UL
                ' The UInt32 passes through CInt before CStr, so it shows as a signed decimal. A
                ' stored value above 2147483647 makes CInt throw OverflowException; the rows
                ' already added stay in the list, and control leaves through the Finally.
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                ' There is no seek here. The text is read straight after the 4-byte ID, at offset
                ' +56 in the slot, so it relies on the reader having advanced past the ID.
                GetListView4().Items(0).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                ' The else branch still adds exactly one row, filled with decoded placeholder
                ' literals. This keeps the row count and the index of every later slot fixed
                ' whether or not a slot is filled, so a normal run ends with 50 rows.
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(0).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 1 header: 1353684 + 62179352 = 63533036. Its ID is at 63533036 + 52 = 63533088.
            MyApp.StreamPosition = 63533036UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 63533088UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                ' Items(1) assumes the previous block added exactly one row and that GetListView4
                ' returns the same list on each call.
                GetListView4().Items(1).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(1).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 2: 1353684 + 2 × 62179352 = 125712388. Each block repeats the same header
            ' check, ID seek, ID read and text read, differing only in its two offsets and its row
            ' index.
            MyApp.StreamPosition = 125712388UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                ' 125712388 + 52 = 125712440, the same +52 ID offset used in every slot.
                MyApp.StreamPosition = 125712440UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(2).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(2).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 187891740UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 187891792UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(3).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(3).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 4 header: 1353684 + 4 × 62179352 = 250071092. Its ID is at 250071144.
            MyApp.StreamPosition = 250071092UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 250071144UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(4).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(4).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 312250444UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 312250496UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(5).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(5).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 374429796UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 374429848UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(6).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(6).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 7: 1353684 + 7 × 62179352 = 436609148. A wrong offset here would not fail
            ' loudly; it would just read unrelated bytes as a header and ID.
            MyApp.StreamPosition = 436609148UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 436609200UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                ' The row index must match the slot number. Here slot 7 goes to Items(7), the
                ' eighth row added so far.
                GetListView4().Items(7).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(7).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 498788500UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 498788552UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(8).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(8).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 560967852UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 560967904UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(9).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(9).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 623147204UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 623147256UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(10).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(10).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 685326556UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 685326608UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(11).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(11).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 12: 1353684 + 12 × 62179352 = 747505908. Its ID follows at 747505960.
            MyApp.StreamPosition = 747505908UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 747505960UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(12).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(12).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 809685260UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 809685312UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(13).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(13).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 871864612UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 871864664UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(14).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(14).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 934043964UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 934044016UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(15).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(15).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 996223316UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 996223368UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(16).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(16).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1058402668UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1058402720UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(17).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(17).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 18: 1353684 + 18 × 62179352 = 1120582020. From here on, offsets pass one
            ' gigabyte.
            MyApp.StreamPosition = 1120582020UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1120582072UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(18).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(18).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1182761372UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1182761424UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(19).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(19).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1244940724UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1244940776UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(20).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(20).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1307120076UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1307120128UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(21).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(21).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1369299428UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1369299480UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(22).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(22).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1431478780UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1431478832UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(23).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(23).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 24: 1353684 + 24 × 62179352 = 1493658132. Its ID is at 1493658184.
            MyApp.StreamPosition = 1493658132UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1493658184UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(24).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(24).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1555837484UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1555837536UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(25).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(25).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1618016836UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1618016888UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(26).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(26).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1680196188UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1680196240UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(27).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(27).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1742375540UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1742375592UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(28).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(28).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1804554892UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1804554944UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(29).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(29).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1866734244UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1866734296UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(30).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(30).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 31: 1353684 + 31 × 62179352 = 1928913596.
            MyApp.StreamPosition = 1928913596UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1928913648UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(31).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(31).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 1991092948UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 1991093000UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(32).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(32).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 2053272300UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2053272352UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(33).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(33).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 34: 1353684 + 34 × 62179352 = 2115451652. This is the last header offset below
            ' 2147483647.
            MyApp.StreamPosition = 2115451652UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2115451704UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(34).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(34).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 35: 2177631004 is the first offset above 2147483647. The UL suffix makes it a
            ' UInt64 literal, so the value is written without wrapping.
            MyApp.StreamPosition = 2177631004UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2177631056UL
                MyApp.StreamPosition = 2177631056UL
                ' Same ID read as in every other block, taken from 2177631056 = 2177631004 + 52.
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(35).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(35).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 2239810356UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2239810408UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(36).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(36).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 2301989708UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2301989760UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(37).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(37).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 2364169060UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2364169112UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(38).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(38).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 39: 1353684 + 39 × 62179352 = 2426348412. Its ID follows at 2426348464.
            MyApp.StreamPosition = 2426348412UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2426348464UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(39).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(39).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 40: 1353684 + 40 × 62179352 = 2488527764.
            MyApp.StreamPosition = 2488527764UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2488527816UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(40).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(40).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 2550707116UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2550707168UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(41).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(41).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 2612886468UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2612886520UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(42).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(42).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 2675065820UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2675065872UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(43).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(43).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 44: 1353684 + 44 × 62179352 = 2737245172. The header, ID and text reads keep
            ' the same layout as slot 0.
            MyApp.StreamPosition = 2737245172UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2737245224UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(44).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(44).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 45: 1353684 + 45 × 62179352 = 2799424524.
            MyApp.StreamPosition = 2799424524UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2799424576UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(45).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(45).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 2861603876UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2861603928UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(46).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(46).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            MyApp.StreamPosition = 2923783228UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2923783280UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(47).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(47).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 48: 1353684 + 48 × 62179352 = 2985962580. Its ID is at 2985962632.
            MyApp.StreamPosition = 2985962580UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 2985962632UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                GetListView4().Items(48).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(48).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Slot 49, the last: 1353684 + 49 × 62179352 = 3048141932. A filled last row needs the
            ' file to extend past 3048141932 + 56 plus the text length.
            MyApp.StreamPosition = 3048141932UL
            If MyApp.Reader.ReadString(28) <> DecodeLiteral("") Then
                MyApp.StreamPosition = 3048141984UL
                GetListView4().Items.Add(CStr(CInt(MyApp.Reader.ReadUInt32())))
                ' Index 49 closes the run, giving 50 rows numbered 0 to 49, one per slot, in file
                ' order.
                GetListView4().Items(49).SubItems.Add(MyApp.Reader.ReadUnicodeString(50))
            Else
                ' The placeholder row for the last slot keeps the final count at 50, the same as
                ' for any other empty slot.
                GetListView4().Items.Add(DecodeLiteral(","))
                GetListView4().Items(49).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
        Finally
            ' CloseStream runs whether all 50 blocks finish or a read or conversion throws. An
            ' exception still reaches the caller after this, with any rows added so far left in
            ' the list.
            MyApp.CloseStream()
        End Try
    End Sub
End Class
