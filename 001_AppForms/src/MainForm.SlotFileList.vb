Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Fills the list with exactly 50 rows, one per fixed region of the file, in file order. Each
    ''' row's first column is a byte read from the file, or a placeholder when the region's
    ''' 12-character check field is all spaces. The second column is 50 characters of text, or a
    ''' second placeholder. No Catch exists, so read errors propagate to the caller after the
    ''' Finally block closes the stream.
    ''' </summary>
    Public Sub LoadSlotFileEntries(filePath As String)
        ' Opens the file named by firstFilePath for big-endian reading. The constructor runs
        ' before Try, so if it throws, CloseStream is never reached and the exception goes
        ' straight to the caller.
        Dim o_o As New PatchFile(firstFilePath, PatchFile.EndianType.BigEndian, 0L)
        Try
            ' Clearing first is required because every block below addresses its row by a fixed
            ' index, Items(0) through Items(49). Those indexes only line up when the list starts
            ' empty and each block adds exactly one row, which both branches of every If do.
            GetListView1().Items.Clear()
            ' Block n places its 12-character check at n × 62179352 and its data at that offset +
            ' 1353736. For block 0 the check offset is 0, so an explicit reset to 0 is all it
            ' needs.
            o_o.StreamPosition = 0
            ' An entry counts as present only when the 12 characters read differ from twelve
            ' spaces (Chr(32) is a space). A field of exactly twelve spaces takes the placeholder
            ' branch.
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                ' The data offset is 0 + 1353736 = 1353736. Each whole-number Decimal literal
                ' passes through CStr and back through CULng, which yields the same value as a
                ' ULong position.
                o_o.StreamPosition = CULng(CStr(1353736D))
                ' The Byte argument becomes the row's first-column text as its decimal digits, and
                ' it creates row 0.
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(0).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                ' The placeholder keeps the row count in step, so the next block's Items(1) still
                ' exists even though this entry is empty.
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(0).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 1: check at 1 × 62179352 = 62179352, data at 62179352 + 1353736 = 63533088,
            ' row index 1.
            o_o.StreamPosition = CULng(CStr(62179352D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(63533088D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                ' Index 1 is correct only because block 0 added exactly one row, on either branch.
                GetListView1().Items(1).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                ' The same two placeholders are used for every empty entry, so empty rows all look
                ' alike.
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(1).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 2: check at 124358704, data at 125712440; the gap of 1353736 between them is
            ' the same in every block.
            o_o.StreamPosition = CULng(CStr(124358704D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(125712440D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(2).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(2).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 3: check at 3 × 62179352 = 186538056, data at 187891792, row 3.
            o_o.StreamPosition = CULng(CStr(186538056D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(187891792D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(3).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(3).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 4: check at 248717408, data at 250071144, row 4.
            o_o.StreamPosition = CULng(CStr(248717408D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(250071144D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(4).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(4).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 5: 5 × 62179352 = 310896760 for the check; 310896760 + 1353736 = 312250496 for
            ' the data.
            o_o.StreamPosition = CULng(CStr(310896760D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(312250496D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(5).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(5).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 6: check at 373076112, data at 374429848, row 6.
            o_o.StreamPosition = CULng(CStr(373076112D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(374429848D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(6).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(6).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 7: check at 435255464, data at 436609200, row 7.
            o_o.StreamPosition = CULng(CStr(435255464D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(436609200D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(7).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(7).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 8: check at 8 × 62179352 = 497434816, data at 498788552.
            o_o.StreamPosition = CULng(CStr(497434816D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(498788552D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(8).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(8).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 9: check at 559614168, data at 560967904, row 9.
            o_o.StreamPosition = CULng(CStr(559614168D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(560967904D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(9).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(9).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 10: check at 621793520, data at 623147256, row 10.
            o_o.StreamPosition = CULng(CStr(621793520D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(623147256D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(10).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(10).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 11: check at 683972872, data at 685326608, row 11.
            o_o.StreamPosition = CULng(CStr(683972872D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(685326608D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(11).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(11).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 12: check at 746152224, data at 747505960, row 12.
            o_o.StreamPosition = CULng(CStr(746152224D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(747505960D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(12).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(12).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 13: check at 808331576, data at 809685312, row 13.
            o_o.StreamPosition = CULng(CStr(808331576D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(809685312D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(13).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(13).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 14: check at 870510928, data at 871864664, row 14.
            o_o.StreamPosition = CULng(CStr(870510928D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(871864664D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(14).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(14).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 15: check at 932690280, data at 934044016, row 15.
            o_o.StreamPosition = CULng(CStr(932690280D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(934044016D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(15).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(15).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 16: check at 994869632, data at 996223368, row 16.
            o_o.StreamPosition = CULng(CStr(994869632D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(996223368D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(16).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(16).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 17: check at 1057048984, data at 1058402720, row 17.
            o_o.StreamPosition = CULng(CStr(1057048984D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1058402720D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(17).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(17).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 18: check at 1119228336, data at 1120582072, row 18.
            o_o.StreamPosition = CULng(CStr(1119228336D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1120582072D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(18).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(18).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 19: check at 1181407688, data at 1182761424, row 19.
            o_o.StreamPosition = CULng(CStr(1181407688D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1182761424D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(19).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(19).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 20: check at 20 × 62179352 = 1243587040, data at 1244940776.
            o_o.StreamPosition = CULng(CStr(1243587040D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1244940776D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(20).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(20).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 21: check at 1305766392, data at 1307120128, row 21.
            o_o.StreamPosition = CULng(CStr(1305766392D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1307120128D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(21).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(21).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 22: check at 1367945744, data at 1369299480, row 22.
            o_o.StreamPosition = CULng(CStr(1367945744D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1369299480D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(22).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(22).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 23: check at 1430125096, data at 1431478832, row 23.
            o_o.StreamPosition = CULng(CStr(1430125096D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1431478832D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(23).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(23).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 24: check at 1492304448, data at 1493658184, row 24.
            o_o.StreamPosition = CULng(CStr(1492304448D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1493658184D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(24).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(24).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 25: check at 1554483800, data at 1555837536, row 25.
            o_o.StreamPosition = CULng(CStr(1554483800D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1555837536D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(25).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(25).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 26: check at 1616663152, data at 1618016888, row 26.
            o_o.StreamPosition = CULng(CStr(1616663152D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1618016888D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(26).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(26).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 27: check at 1678842504, data at 1680196240, row 27.
            o_o.StreamPosition = CULng(CStr(1678842504D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1680196240D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(27).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(27).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 28: check at 1741021856, data at 1742375592, row 28.
            o_o.StreamPosition = CULng(CStr(1741021856D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1742375592D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(28).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(28).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 29: check at 1803201208, data at 1804554944, row 29.
            o_o.StreamPosition = CULng(CStr(1803201208D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1804554944D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(29).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(29).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 30: check at 1865380560, data at 1866734296, row 30.
            o_o.StreamPosition = CULng(CStr(1865380560D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1866734296D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(30).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(30).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 31: check at 1927559912, data at 1928913648, row 31.
            o_o.StreamPosition = CULng(CStr(1927559912D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1928913648D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(31).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(31).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 32: check at 1989739264, data at 1991093000, row 32.
            o_o.StreamPosition = CULng(CStr(1989739264D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(1991093000D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(32).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(32).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 33: check at 2051918616, data at 2053272352, row 33.
            o_o.StreamPosition = CULng(CStr(2051918616D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2053272352D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(33).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(33).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 34: check at 2114097968, data at 2115451704. These are the last offsets in the
            ' list below Integer.MaxValue (2147483647).
            o_o.StreamPosition = CULng(CStr(2114097968D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2115451704D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(34).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(34).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 35: check at 35 × 62179352 = 2176277320, which exceeds Integer.MaxValue. From
            ' here on, positions only fit because StreamPosition takes a ULong.
            o_o.StreamPosition = CULng(CStr(2176277320D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                ' The data offset is 2176277320 + 1353736 = 2177631056, for row 35.
                o_o.StreamPosition = CULng(CStr(2177631056D))
                o_o.StreamPosition = 2177631056UL
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(35).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(35).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 36: check at 2238456672, data at 2239810408, row 36.
            o_o.StreamPosition = CULng(CStr(2238456672D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2239810408D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(36).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(36).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 37: check at 2300636024, data at 2301989760, row 37.
            o_o.StreamPosition = CULng(CStr(2300636024D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2301989760D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(37).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(37).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 38: check at 2362815376, data at 2364169112, row 38.
            o_o.StreamPosition = CULng(CStr(2362815376D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2364169112D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(38).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(38).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 39: check at 2424994728, data at 2426348464, row 39.
            o_o.StreamPosition = CULng(CStr(2424994728D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2426348464D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(39).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(39).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 40: check at 40 × 62179352 = 2487174080, data at 2488527816.
            o_o.StreamPosition = CULng(CStr(2487174080D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2488527816D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(40).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(40).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 41: check at 2549353432, data at 2550707168, row 41.
            o_o.StreamPosition = CULng(CStr(2549353432D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2550707168D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(41).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(41).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 42: check at 2611532784, data at 2612886520, row 42.
            o_o.StreamPosition = CULng(CStr(2611532784D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2612886520D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(42).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(42).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 43: check at 2673712136, data at 2675065872, row 43.
            o_o.StreamPosition = CULng(CStr(2673712136D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2675065872D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(43).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(43).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 44: check at 2735891488, data at 2737245224, row 44.
            o_o.StreamPosition = CULng(CStr(2735891488D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2737245224D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(44).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(44).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 45: check at 2798070840, data at 2799424576, row 45.
            o_o.StreamPosition = CULng(CStr(2798070840D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2799424576D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(45).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(45).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 46: check at 2860250192, data at 2861603928, row 46.
            o_o.StreamPosition = CULng(CStr(2860250192D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2861603928D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(46).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(46).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 47: check at 2922429544, data at 2923783280, row 47.
            o_o.StreamPosition = CULng(CStr(2922429544D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2923783280D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(47).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(47).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 48: check at 2984608896, data at 2985962632, row 48.
            o_o.StreamPosition = CULng(CStr(2984608896D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(2985962632D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                GetListView1().Items(48).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(48).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
            ' Block 49 is the final one: check at 49 × 62179352 = 3046788248, data at 3048141984,
            ' row 49. It brings the total to 50 rows when nothing fails.
            o_o.StreamPosition = CULng(CStr(3046788248D))
            If o_o.Reader.ReadString(12) <> Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) Then
                o_o.StreamPosition = CULng(CStr(3048141984D))
                GetListView1().Items.Add(o_o.Reader.ReadByte)
                ' After this row is added, Items holds indexes 0 to 49, one per block, in the same
                ' order as the file offsets.
                GetListView1().Items(49).SubItems.Add(o_o.Reader.ReadText(50))
            Else
                GetListView1().Items.Add(DecodeLiteral(","))
                GetListView1().Items(49).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
            End If
        Finally
            ' Runs whether all 50 blocks finish or a read throws partway. On a throw, rows added
            ' before the failure stay in the list, because the Clear happened earlier.
            o_o.CloseStream()
        End Try
    End Sub
End Class
