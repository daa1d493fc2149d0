Partial Public Class MainForm
    Inherits Form

#Region "WWE13 Methods"

    ''' <summary>
    ''' Fills PrimaryComboBox and MirrorComboBox from a table of 14 slots in the file at _filePath.
    ''' Slots are 52 bytes apart, starting at _baseOffset + 447036 in primary mode or _baseOffset +
    ''' 823996 in secondary mode, so slot k sits at start + 52 * k; for k = 13 that is 447036 + 676
    ''' = 447712. Both boxes receive the same item in the same order, so index k in either box names
    ''' slot k. OnBrandRowSelected uses the same base addresses for row k of offsetCB.
    ''' </summary>
    Private Sub LoadRecords(ByVal source As String)
        Try
            ' The file is opened fresh, big-endian from position 0, for each load. Every read goes
            ' through this one PatchFile, which is closed after whichever mode branch ran,
            ' including when neither mode flag is set.
            Dim patch As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
            ' Each slot test overwrites marker with a fresh read before comparing, so this
            ' starting value never decides a branch.
            Dim marker As String = DecodeLiteral("}]ĺȲɺ")
            ' Primary mode is tested before secondary mode. If both flags are set, only the
            ' primary table is loaded; if neither is set, both boxes keep their previous items.
            If IsPrimaryMode = True Then
                ' Both boxes are emptied before the first read, so a read that throws part way
                ' through leaves them holding only the slots read so far.
                PrimaryComboBox.Items.Clear()
                MirrorComboBox.Items.Clear()
                ' Addresses are summed as Double and passed as text, which relies on VB's implicit
                ' conversion back to the StreamPosition type. Slot 0 is at _baseOffset + 447036.
                ' Slots 0, 1, 4, 5, 6 and 13 are always read with ReadString(17) and have no
                ' marker test.
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447036.0)
                Dim entry1 As String = patch.Reader.ReadString(17)
                PrimaryComboBox.Items.Add(entry1)
                MirrorComboBox.Items.Add(entry1)
                ' Slot 1 is at 447036 + 52 = 447088.
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447088.0)
                Dim entry2 As String = patch.Reader.ReadString(17)
                PrimaryComboBox.Items.Add(entry2)
                MirrorComboBox.Items.Add(entry2)
                ' Slot 2 is at 447036 + 2 * 52 = 447140. Slots 2, 3 and 7 through 12 are first
                ' read with ReadHexString(17) and compared with a fixed literal; on a match that
                ' literal is listed in place of the slot's name.
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447140.0)
                marker = patch.Reader.ReadHexString(17)
                ' Exact string equality: the hex text must equal the literal character for
                ' character to count as the marker.
                If marker = DecodeLiteral("}]ĺȲɺ") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                    MirrorComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                Else
                    ' Stepping back 17 undoes the hex read so ReadString starts at the slot start
                    ' again. This depends on ReadHexString(17) having advanced exactly 17
                    ' positions; the secondary branch seeks by absolute address instead.
                    patch.StreamPosition -= 17
                    Dim entry3 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(entry3)
                    MirrorComboBox.Items.Add(entry3)
                End If
                ' Slot 3 is at 447036 + 3 * 52 = 447192 and gets the same marker test as slot 2.
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447192.0)
                marker = patch.Reader.ReadHexString(17)
                If marker = DecodeLiteral("}]ĺȲɺ") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                    MirrorComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                Else
                    patch.StreamPosition -= 17
                    Dim entry4 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(entry4)
                    MirrorComboBox.Items.Add(entry4)
                End If
                ' Slot 4 is at 447036 + 4 * 52 = 447244 and starts a run of plain slots 4 to 6, at
                ' 447244, 447296 and 447348.
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447244.0)
                Dim entry5 As String = patch.Reader.ReadString(17)
                PrimaryComboBox.Items.Add(entry5)
                MirrorComboBox.Items.Add(entry5)
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447296.0)
                Dim entry6 As String = patch.Reader.ReadString(17)
                PrimaryComboBox.Items.Add(entry6)
                MirrorComboBox.Items.Add(entry6)
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447348.0)
                Dim entry7 As String = patch.Reader.ReadString(17)
                PrimaryComboBox.Items.Add(entry7)
                MirrorComboBox.Items.Add(entry7)
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447400.0)
                ' Slot 7 is at 447036 + 7 * 52 = 447400. It begins the run of marker-tested slots
                ' 7 to 12, which ends at 447660.
                marker = patch.Reader.ReadHexString(17)
                If marker = DecodeLiteral("}]ĺȲɺ") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                    MirrorComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                Else
                    patch.StreamPosition -= 17
                    Dim entry8 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(entry8)
                    MirrorComboBox.Items.Add(entry8)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447452.0)
                marker = patch.Reader.ReadHexString(17)
                If marker = DecodeLiteral("}]ĺȲɺ") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                    MirrorComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                Else
                    patch.StreamPosition -= 17
                    Dim entry9 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(entry9)
                    MirrorComboBox.Items.Add(entry9)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447504.0)
                marker = patch.Reader.ReadHexString(17)
                If marker = DecodeLiteral("}]ĺȲɺ") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                    MirrorComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                Else
                    patch.StreamPosition -= 17
                    Dim entry10 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(entry10)
                    MirrorComboBox.Items.Add(entry10)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447556.0)
                marker = patch.Reader.ReadHexString(17)
                If marker = DecodeLiteral("}]ĺȲɺ") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                    MirrorComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                Else
                    patch.StreamPosition -= 17
                    Dim entry11 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(entry11)
                    MirrorComboBox.Items.Add(entry11)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447608.0)
                marker = patch.Reader.ReadHexString(17)
                If marker = DecodeLiteral("}]ĺȲɺ") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                    MirrorComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                Else
                    patch.StreamPosition -= 17
                    Dim entry12 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(entry12)
                    MirrorComboBox.Items.Add(entry12)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447660.0)
                marker = patch.Reader.ReadHexString(17)
                If marker = DecodeLiteral("}]ĺȲɺ") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                    MirrorComboBox.Items.Add(DecodeLiteral("}]ĺȲɺ"))
                Else
                    patch.StreamPosition -= 17
                    Dim entry13 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(entry13)
                    MirrorComboBox.Items.Add(entry13)
                End If
                ' The last slot, 13, is at 447712. The primary branch has now added exactly 14
                ' items to each box, whichever way the marker tests went.
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 447712.0)
                Dim entry14 As String = patch.Reader.ReadString(17)
                PrimaryComboBox.Items.Add(entry14)
                MirrorComboBox.Items.Add(entry14)
            ElseIf IsSecondaryMode = True Then
                ' code starts as the text of -1 by implicit conversion and is overwritten by the
                ' first probe before any comparison.
                Dim code As String = -1
                PrimaryComboBox.Items.Clear()
                MirrorComboBox.Items.Clear()
                ' Secondary slots use the same 52-byte stride from 823996, so slot 13 lands at
                ' 823996 + 676 = 824672. Each slot is probed with ReadHexString(2). If the probe
                ' equals either of two literals, the slot gets a placeholder item; otherwise its
                ' name is read.
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 823996.0)
                code = patch.Reader.ReadHexString(2)
                ' Or on two Booleans evaluates both comparisons. A match on either literal selects
                ' the placeholder branch.
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    ' The placeholder keeps one item per slot, so indexes stay aligned with slot
                    ' numbers even when a slot has no name.
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    ' Instead of stepping back by the probe length as the primary branch does,
                    ' this seeks to the absolute slot start again. It therefore does not depend on
                    ' how far ReadHexString moved the stream.
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 823996.0)
                    ' Slots 0 to 4 are trimmed of surrounding whitespace. From slot 5 onward the
                    ' text from ReadString(17) is added as read, so any padding in those names
                    ' stays in the item text.
                    Dim item1 As String = patch.Reader.ReadString(17).Trim()
                    PrimaryComboBox.Items.Add(item1)
                    MirrorComboBox.Items.Add(item1)
                End If
                ' Slot 1 of the secondary table is at 823996 + 52 = 824048.
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824048.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824048.0)
                    Dim item2 As String = patch.Reader.ReadString(17).Trim()
                    PrimaryComboBox.Items.Add(item2)
                    MirrorComboBox.Items.Add(item2)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824100.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824100.0)
                    Dim item3 As String = patch.Reader.ReadString(17).Trim()
                    PrimaryComboBox.Items.Add(item3)
                    MirrorComboBox.Items.Add(item3)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824152.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824152.0)
                    Dim item4 As String = patch.Reader.ReadString(17).Trim()
                    PrimaryComboBox.Items.Add(item4)
                    MirrorComboBox.Items.Add(item4)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824204.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824204.0)
                    Dim item5 As String = patch.Reader.ReadString(17).Trim()
                    PrimaryComboBox.Items.Add(item5)
                    MirrorComboBox.Items.Add(item5)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824256.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    ' Slot 5 is at 823996 + 5 * 52 = 824256, the first secondary slot whose name
                    ' is added untrimmed.
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824256.0)
                    Dim item6 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(item6)
                    MirrorComboBox.Items.Add(item6)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824308.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824308.0)
                    Dim item7 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(item7)
                    MirrorComboBox.Items.Add(item7)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824360.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824360.0)
                    Dim item8 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(item8)
                    MirrorComboBox.Items.Add(item8)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824412.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824412.0)
                    Dim item9 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(item9)
                    MirrorComboBox.Items.Add(item9)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824464.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824464.0)
                    Dim item10 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(item10)
                    MirrorComboBox.Items.Add(item10)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824516.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824516.0)
                    Dim item11 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(item11)
                    MirrorComboBox.Items.Add(item11)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824568.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824568.0)
                    Dim item12 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(item12)
                    MirrorComboBox.Items.Add(item12)
                End If
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824620.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824620.0)
                    Dim item13 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(item13)
                    MirrorComboBox.Items.Add(item13)
                End If
                ' The last secondary slot is at 824672. As in primary mode, each box now holds
                ' exactly 14 items.
                patch.StreamPosition = CStr(CDbl(_baseOffset) + 824672.0)
                code = patch.Reader.ReadHexString(2)
                If code = DecodeLiteral("6ĳȲ̱") Or code = DecodeLiteral("4ĳȲ̱") Then
                    PrimaryComboBox.Items.Add(DecodeLiteral(""))
                    MirrorComboBox.Items.Add(DecodeLiteral(""))
                Else
                    patch.StreamPosition = CStr(CDbl(_baseOffset) + 824672.0)
                    Dim item14 As String = patch.Reader.ReadString(17)
                    PrimaryComboBox.Items.Add(item14)
                    MirrorComboBox.Items.Add(item14)
                End If
            End If
            ' Reached only when no read threw.
            patch.CloseStream()
        Catch
            ' Any exception from opening or reading ends up here and is only reported with a
            ' message box. Nothing is rethrown, so OnWriteClick, after calling LoadRecords, still
            ' goes on to its checksum calls.
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"))
        End Try
    End Sub
    ''' <summary>
    ''' Selects in PrimaryComboBox the item whose index equals selectedBrand, so values 0 to 13 map
    ''' one-to-one onto the 14 slots LoadRecords adds. Any other value leaves the selection
    ''' unchanged and sets the box text to a literal instead. The box must already hold at least
    ''' selectedBrand + 1 items, and LoadRecords provides 14 in either mode; on a box with fewer
    ''' items the indexer throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub SelectBrandItem()
        ' Example: selectedBrand = 7, stored by OnBrandComboChanged when levelCB's item at index 7
        ' matched, selects Items(7), the slot LoadRecords read from start + 7 * 52.
        If selectedBrand = 0 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(0) Else If selectedBrand = 1 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(1) Else If selectedBrand = 2 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(2) Else If selectedBrand = 3 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(3) Else If selectedBrand = 4 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(4) Else If selectedBrand = 5 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(5) Else If selectedBrand = 6 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(6) Else If selectedBrand = 7 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(7) Else If selectedBrand = 8 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(8) Else If selectedBrand = 9 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(9) Else If selectedBrand = 10 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(10) Else If selectedBrand = 11 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(11) Else If selectedBrand = 12 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(12) Else If selectedBrand = 13 Then PrimaryComboBox.SelectedItem = PrimaryComboBox.Items(13) Else PrimaryComboBox.Text = DecodeLiteral(">")
    End Sub
    ''' <summary>
    ''' Reverses the mapping in OnUbrandComboChanged. Stored values 0, 1 and 2 select the same
    ''' index, while 4, 5 and 6 select indexes 3, 4 and 5. A stored 3, which OnUbrandComboChanged
    ''' never produces, or any value above 6 takes the literal-text branch.
    ''' </summary>
    Private Sub SelectUbrandItem()
        ' Example: selectedUbrand = 5 selects SecondaryComboBox.Items(4). The value 6 needs at
        ' least six items in the box.
        If selectedUbrand = 0 Then SecondaryComboBox.SelectedItem = SecondaryComboBox.Items(0) Else If selectedUbrand = 1 Then SecondaryComboBox.SelectedItem = SecondaryComboBox.Items(1) Else If selectedUbrand = 2 Then SecondaryComboBox.SelectedItem = SecondaryComboBox.Items(2) Else If selectedUbrand = 4 Then SecondaryComboBox.SelectedItem = SecondaryComboBox.Items(3) Else If selectedUbrand = 5 Then SecondaryComboBox.SelectedItem = SecondaryComboBox.Items(4) Else If selectedUbrand = 6 Then SecondaryComboBox.SelectedItem = SecondaryComboBox.Items(5) Else SecondaryComboBox.Text = DecodeLiteral(">")
    End Sub

#End Region

End Class
