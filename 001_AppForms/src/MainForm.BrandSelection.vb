Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Indexes chosen in the two brand combo boxes. OnBrandComboChanged and OnUbrandComboChanged
    ''' write them; SelectBrandItem and SelectUbrandItem read them back. Both start at 0, so before
    ''' any selection the first item is the one restored.
    ''' </summary>
    Dim selectedBrand, selectedUbrand As Integer

    ''' <summary>
    ''' Records levelCB's selection as selectedBrand by finding the first index from 0 to 13 whose
    ''' item equals SelectedItem; with duplicate items the lower index wins. If no index matches,
    ''' selectedBrand keeps its old value and levelCB shows a literal text instead. Each comparison
    ''' indexes levelCB.Items directly, so unless a match comes first the box needs 14 items, or
    ''' ArgumentOutOfRangeException leaves the handler.
    ''' </summary>
    Private Sub OnBrandComboChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxBrand.SelectedIndexChanged
        If levelCB.SelectedItem = levelCB.Items.Item(0) Then
            selectedBrand = 0
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(1) Then
            selectedBrand = 1
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(2) Then
            selectedBrand = 2
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(3) Then
            selectedBrand = 3
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(4) Then
            selectedBrand = 4
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(5) Then
            selectedBrand = 5
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(6) Then
            selectedBrand = 6
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(7) Then
            selectedBrand = 7
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(8) Then
            selectedBrand = 8
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(9) Then
            selectedBrand = 9
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(10) Then
            selectedBrand = 10
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(11) Then
            selectedBrand = 11
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(12) Then
            selectedBrand = 12
        ElseIf levelCB.SelectedItem = levelCB.Items.Item(13) Then
            selectedBrand = 13
        Else
            ' On this branch selectedBrand is left unchanged, so SelectBrandItem will still
            ' restore the previous index.
            levelCB.Text = DecodeLiteral(">")
        End If
    End Sub

    ''' <summary>
    ''' Maps levelCB_2's selected index to a stored value. Indexes 0, 1 and 2 are stored unchanged;
    ''' 3, 4 and 5 are stored as 4, 5 and 6, so the value 3 is never produced. SelectUbrandItem
    ''' applies the inverse. With no Else branch, an unmatched selection leaves selectedUbrand as it
    ''' was and changes no text.
    ''' </summary>
    Private Sub OnUbrandComboChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxUbrand.SelectedIndexChanged
        If levelCB_2.SelectedItem = levelCB_2.Items.Item(0) Then
            selectedUbrand = 0
        ElseIf levelCB_2.SelectedItem = levelCB_2.Items.Item(1) Then
            selectedUbrand = 1
        ElseIf levelCB_2.SelectedItem = levelCB_2.Items.Item(2) Then
            selectedUbrand = 2
        ElseIf levelCB_2.SelectedItem = levelCB_2.Items.Item(3) Then
            ' Example: choosing the item at index 3 stores 4, and SelectUbrandItem later turns 4
            ' back into index 3.
            selectedUbrand = 4
        ElseIf levelCB_2.SelectedItem = levelCB_2.Items.Item(4) Then
            selectedUbrand = 5
        ElseIf levelCB_2.SelectedItem = levelCB_2.Items.Item(5) Then
            selectedUbrand = 6
        End If
    End Sub

    ''' <summary>
    ''' Loads and shows the code and value of the slot picked in offsetCB. Rows 0 to 13 are tested
    ''' in order, and only the first selected row is used. The slot address is the same table start
    ''' plus 52 * row that LoadRecords reads, plus &amp;H30 (48) to reach the code. Example: primary
    ''' row 1 reads at _baseOffset + 447088 + 48 = _baseOffset + 447136. After the stream is closed,
    ''' ShowItemForCode shows the item for the new selectedCode.
    ''' </summary>
    Private Sub OnBrandRowSelected(ByVal sender As Object, ByVal e As EventArgs) Handles brandListView.SelectedIndexChanged
        ' The value box is cleared and the check box unchecked first. A pass that reads nothing,
        ' because no row is selected or neither mode is set, therefore leaves them blank rather
        ' than showing the previous slot.
        subIDCB.Text = DecodeLiteral("")
        cpuLeftyChkBox.Checked = 0
        ' A plain Try/Finally closes the stream even when a read throws. The exception still
        ' leaves the handler, so ShowItemForCode is skipped in that case.
        Dim table As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)
        Try
            ' offsetCB.Items.Item(k) must exist for every k up to the first selected row; a list
            ' with fewer rows throws before any read.
            If offsetCB.Items.Item(0).Selected = True Then
                If IsPrimaryMode = True Then
                    ' codeText for row k is the same literal that ShowItemForCode pairs with item
                    ' index k + 1. Row 0 uses the index 1 literal, and row 13 the index 14
                    ' literal.
                    codeText = DecodeLiteral("0")
                    levelCB_3.Text = offsetCB.Items.Item(0).Text
                    ' ReadCode and then ReadValue are read from this position, matching
                    ' WriteFullRecord, which writes WriteSByte then WriteByte at +48.
                    table.StreamPosition = CStr(_baseOffset + 447036 + &H30)
                    ' The code is kept as decimal text via CInt then CStr. ShowItemForCode
                    ' compares this text, and WriteFullRecord converts it back with CSByte.
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    ' Enabled is assigned an Integer: 0 converts to False and 1 to True. Rows 2, 3
                    ' and 7 to 12 enable the check box, the same slots LoadRecords tests against
                    ' its marker literal in primary mode; all other rows disable it.
                    cpuLeftyChkBox.Enabled = 0
                    ' Every row sets offsetText to this same literal. OnWriteClick,
                    ' WriteFixedBlock and WriteFullRecord read offsetText as the record offset.
                    offsetText = DecodeLiteral("")

                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("0")
                    levelCB_3.Text = offsetCB.Items.Item(0).Text
                    ' Secondary row 0 reads at _baseOffset + 823996 + 48 = _baseOffset + 824044.
                    table.StreamPosition = CStr(_baseOffset + 823996 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                End If


            ElseIf offsetCB.Items.Item(1).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("3")
                    levelCB_3.Text = offsetCB.Items.Item(1).Text
                    ' Row k in primary mode starts at 447036 + 52 * k; here k = 1, so the code is
                    ' read at 447088 + 48 = 447136.
                    table.StreamPosition = CStr(_baseOffset + 447088 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("3")
                    levelCB_3.Text = offsetCB.Items.Item(1).Text
                    table.StreamPosition = CStr(_baseOffset + 824048 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                End If

            ElseIf offsetCB.Items.Item(2).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("2")
                    levelCB_3.Text = offsetCB.Items.Item(2).Text
                    table.StreamPosition = CStr(_baseOffset + 447140 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    ' Only on the rows that enable the check box, a value text equal to one
                    ' literal is replaced by another before display.
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("2")
                    levelCB_3.Text = offsetCB.Items.Item(2).Text
                    table.StreamPosition = CStr(_baseOffset + 824100 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                End If

            ElseIf offsetCB.Items.Item(3).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("5")
                    levelCB_3.Text = offsetCB.Items.Item(3).Text
                    ' Row 3 is at 447036 + 3 * 52 = 447192, so the code is read at 447240.
                    table.StreamPosition = CStr(_baseOffset + 447192 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("5")
                    levelCB_3.Text = offsetCB.Items.Item(3).Text
                    table.StreamPosition = CStr(_baseOffset + 824152 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                End If

            ElseIf offsetCB.Items.Item(4).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("4")
                    levelCB_3.Text = offsetCB.Items.Item(4).Text
                    table.StreamPosition = CStr(_baseOffset + 447244 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("4")
                    levelCB_3.Text = offsetCB.Items.Item(4).Text
                    table.StreamPosition = CStr(_baseOffset + 824204 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                End If

            ElseIf offsetCB.Items.Item(5).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("7")
                    levelCB_3.Text = offsetCB.Items.Item(5).Text
                    table.StreamPosition = CStr(_baseOffset + 447296 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("7")
                    levelCB_3.Text = offsetCB.Items.Item(5).Text
                    table.StreamPosition = CStr(_baseOffset + 824256 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                End If

            ElseIf offsetCB.Items.Item(6).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("6")
                    levelCB_3.Text = offsetCB.Items.Item(6).Text
                    table.StreamPosition = CStr(_baseOffset + 447348 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("6")
                    levelCB_3.Text = offsetCB.Items.Item(6).Text
                    table.StreamPosition = CStr(_baseOffset + 824308 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                End If

            ElseIf offsetCB.Items.Item(7).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("9")
                    levelCB_3.Text = offsetCB.Items.Item(7).Text
                    table.StreamPosition = CStr(_baseOffset + 447400 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("9")
                    levelCB_3.Text = offsetCB.Items.Item(7).Text
                    table.StreamPosition = CStr(_baseOffset + 824360 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                End If

            ElseIf offsetCB.Items.Item(8).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("8")
                    levelCB_3.Text = offsetCB.Items.Item(8).Text
                    table.StreamPosition = CStr(_baseOffset + 447452 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("8")
                    levelCB_3.Text = offsetCB.Items.Item(8).Text
                    table.StreamPosition = CStr(_baseOffset + 824412 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                End If


            ElseIf offsetCB.Items.Item(9).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("3ı")
                    levelCB_3.Text = offsetCB.Items.Item(9).Text
                    ' Row 9 is at 447036 + 9 * 52 = 447504, so the code is read at 447552.
                    table.StreamPosition = CStr(_baseOffset + 447504 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("3ı")
                    levelCB_3.Text = offsetCB.Items.Item(9).Text
                    table.StreamPosition = CStr(_baseOffset + 824464 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")

                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                End If


            ElseIf offsetCB.Items.Item(10).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("3İ")
                    levelCB_3.Text = offsetCB.Items.Item(10).Text
                    table.StreamPosition = CStr(_baseOffset + 447556 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("3İ")
                    levelCB_3.Text = offsetCB.Items.Item(10).Text
                    table.StreamPosition = CStr(_baseOffset + 824516 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                End If

            ElseIf offsetCB.Items.Item(11).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("3ĳ")
                    levelCB_3.Text = offsetCB.Items.Item(11).Text
                    table.StreamPosition = CStr(_baseOffset + 447608 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("3ĳ")
                    levelCB_3.Text = offsetCB.Items.Item(11).Text
                    table.StreamPosition = CStr(_baseOffset + 824568 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                End If

            ElseIf offsetCB.Items.Item(12).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("3Ĳ")
                    levelCB_3.Text = offsetCB.Items.Item(12).Text
                    table.StreamPosition = CStr(_baseOffset + 447660 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")

                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("3Ĳ")
                    levelCB_3.Text = offsetCB.Items.Item(12).Text
                    table.StreamPosition = CStr(_baseOffset + 824620 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 1
                    offsetText = DecodeLiteral("")
                    If subIDCB.Text = DecodeLiteral("1") Then subIDCB.Text = DecodeLiteral("2Ļȳ")
                End If

            ElseIf offsetCB.Items.Item(13).Selected = True Then
                If IsPrimaryMode = True Then
                    codeText = DecodeLiteral("3ĵ")
                    levelCB_3.Text = offsetCB.Items.Item(13).Text
                    ' The last row, 13, reads at 447712 + 48 = 447760 in primary mode and at
                    ' 824672 + 48 = 824720 in secondary mode. The check box is disabled, as for
                    ' rows 0, 1 and 4 to 6.
                    table.StreamPosition = CStr(_baseOffset + 447712 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                ElseIf IsSecondaryMode = True Then
                    codeText = DecodeLiteral("3ĵ")
                    levelCB_3.Text = offsetCB.Items.Item(13).Text
                    table.StreamPosition = CStr(_baseOffset + 824672 + &H30)
                    selectedCode = CStr(CInt(table.Reader.ReadCode()))
                    subIDCB.Text = CStr(table.Reader.ReadValue())
                    cpuLeftyChkBox.Enabled = 0
                    offsetText = DecodeLiteral("")
                End If

            End If
        Finally
            ' Runs whether or not a row matched, including when neither mode flag is set.
            table.CloseStream()
        End Try
        ' Runs even when no row was selected, in which case it shows the item for the selectedCode
        ' left from earlier.
        ShowItemForCode()
    End Sub

End Class
