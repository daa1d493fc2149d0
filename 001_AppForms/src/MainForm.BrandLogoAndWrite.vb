Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows in itemComboBox the item paired with selectedCode, using a fixed table of 33 literal
    ''' codes mapped to indexes 0 to 32. CaptureItemCode holds the same pairs in the other
    ''' direction, so capturing an item and showing it again lands on the same index. Only Text is
    ''' assigned. A code that matches none of the literals leaves the text as it was.
    ''' OnBrandRowSelected supplies selectedCode as decimal text from CStr(CInt(...)).
    ''' </summary>
    Private Sub ShowItemForCode()
        ' The pairs are listed in index order, and each literal appears once, so at most one
        ' branch can match.
        If selectedCode = DecodeLiteral("1") Then
            itemComboBox.Text = itemComboBox.Items(0)
        ElseIf selectedCode = DecodeLiteral("0") Then
            itemComboBox.Text = itemComboBox.Items(1)
        ElseIf selectedCode = DecodeLiteral("3") Then
            itemComboBox.Text = itemComboBox.Items(2)
        ElseIf selectedCode = DecodeLiteral("2") Then
            itemComboBox.Text = itemComboBox.Items(3)
        ElseIf selectedCode = DecodeLiteral("5") Then
            itemComboBox.Text = itemComboBox.Items(4)
        ElseIf selectedCode = DecodeLiteral("4") Then
            itemComboBox.Text = itemComboBox.Items(5)
        ElseIf selectedCode = DecodeLiteral("7") Then
            itemComboBox.Text = itemComboBox.Items(6)
        ElseIf selectedCode = DecodeLiteral("6") Then
            itemComboBox.Text = itemComboBox.Items(7)
        ElseIf selectedCode = DecodeLiteral("9") Then
            itemComboBox.Text = itemComboBox.Items(8)
        ElseIf selectedCode = DecodeLiteral("8") Then
            itemComboBox.Text = itemComboBox.Items(9)
        ElseIf selectedCode = DecodeLiteral("3ı") Then
            itemComboBox.Text = itemComboBox.Items(10)
        ElseIf selectedCode = DecodeLiteral("3İ") Then
            itemComboBox.Text = itemComboBox.Items(11)
        ElseIf selectedCode = DecodeLiteral("3ĳ") Then
            itemComboBox.Text = itemComboBox.Items(12)
        ElseIf selectedCode = DecodeLiteral("3Ĳ") Then
            itemComboBox.Text = itemComboBox.Items(13)
        ElseIf selectedCode = DecodeLiteral("3ĵ") Then
            itemComboBox.Text = itemComboBox.Items(14)
        ElseIf selectedCode = DecodeLiteral("3Ĵ") Then
            itemComboBox.Text = itemComboBox.Items(15)
        ElseIf selectedCode = DecodeLiteral("3ķ") Then
            itemComboBox.Text = itemComboBox.Items(16)
        ElseIf selectedCode = DecodeLiteral("3Ķ") Then
            itemComboBox.Text = itemComboBox.Items(17)
        ElseIf selectedCode = DecodeLiteral("3Ĺ") Then
            itemComboBox.Text = itemComboBox.Items(18)
        ElseIf selectedCode = DecodeLiteral("3ĸ") Then
            itemComboBox.Text = itemComboBox.Items(19)
        ElseIf selectedCode = DecodeLiteral("0ı") Then
            itemComboBox.Text = itemComboBox.Items(20)
        ElseIf selectedCode = DecodeLiteral("0İ") Then
            itemComboBox.Text = itemComboBox.Items(21)
        ElseIf selectedCode = DecodeLiteral("0ĳ") Then
            itemComboBox.Text = itemComboBox.Items(22)
        ElseIf selectedCode = DecodeLiteral("0Ĳ") Then
            itemComboBox.Text = itemComboBox.Items(23)
        ElseIf selectedCode = DecodeLiteral("0ĵ") Then
            itemComboBox.Text = itemComboBox.Items(24)
        ElseIf selectedCode = DecodeLiteral("0Ĵ") Then
            itemComboBox.Text = itemComboBox.Items(25)
        ElseIf selectedCode = DecodeLiteral("0ķ") Then
            itemComboBox.Text = itemComboBox.Items(26)
        ElseIf selectedCode = DecodeLiteral("0Ķ") Then
            itemComboBox.Text = itemComboBox.Items(27)
        ElseIf selectedCode = DecodeLiteral("0Ĺ") Then
            itemComboBox.Text = itemComboBox.Items(28)
        ElseIf selectedCode = DecodeLiteral("0ĸ") Then
            itemComboBox.Text = itemComboBox.Items(29)
        ElseIf selectedCode = DecodeLiteral("1ı") Then
            itemComboBox.Text = itemComboBox.Items(30)
        ElseIf selectedCode = DecodeLiteral("1İ") Then
            itemComboBox.Text = itemComboBox.Items(31)
        ElseIf selectedCode = DecodeLiteral("1ĳ") Then
            itemComboBox.Text = itemComboBox.Items(32)
        End If
    End Sub
    ''' <summary>
    ''' Stores in selectedCode the literal paired with itemComboBox's selected item, checking
    ''' indexes 0 to 32 in order. Runs on brandLogoComboBox1.SelectedIndexChanged, the same event as
    ''' RestoreDefaultItem. If no index matches, selectedCode keeps its previous value.
    ''' WriteFullRecord later converts selectedCode with CSByte, so any code stored here must
    ''' convert to a number in -128 to 127 for that write to succeed.
    ''' </summary>
    Private Sub CaptureItemCode(ByVal sender As Object, ByVal e As EventArgs) Handles brandLogoComboBox1.SelectedIndexChanged

        ' SelectedItem and the list items are compared as Objects with late-bound =, so the first
        ' index whose item compares equal wins; two equal items always resolve to the lower index.
        If itemComboBox.SelectedItem = itemComboBox.Items(0) Then
            selectedCode = DecodeLiteral("1")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(1) Then
            selectedCode = DecodeLiteral("0")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(2) Then
            selectedCode = DecodeLiteral("3")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(3) Then
            selectedCode = DecodeLiteral("2")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(4) Then
            selectedCode = DecodeLiteral("5")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(5) Then
            selectedCode = DecodeLiteral("4")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(6) Then
            selectedCode = DecodeLiteral("7")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(7) Then
            selectedCode = DecodeLiteral("6")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(8) Then
            selectedCode = DecodeLiteral("9")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(9) Then
            selectedCode = DecodeLiteral("8")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(10) Then
            selectedCode = DecodeLiteral("3ı")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(11) Then
            selectedCode = DecodeLiteral("3İ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(12) Then
            selectedCode = DecodeLiteral("3ĳ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(13) Then
            selectedCode = DecodeLiteral("3Ĳ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(14) Then
            selectedCode = DecodeLiteral("3ĵ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(15) Then
            selectedCode = DecodeLiteral("3Ĵ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(16) Then
            selectedCode = DecodeLiteral("3ķ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(17) Then
            selectedCode = DecodeLiteral("3Ķ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(18) Then
            selectedCode = DecodeLiteral("3Ĺ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(19) Then
            selectedCode = DecodeLiteral("3ĸ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(20) Then
            selectedCode = DecodeLiteral("0ı")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(21) Then
            selectedCode = DecodeLiteral("0İ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(22) Then
            selectedCode = DecodeLiteral("0ĳ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(23) Then
            selectedCode = DecodeLiteral("0Ĳ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(24) Then
            selectedCode = DecodeLiteral("0ĵ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(25) Then
            selectedCode = DecodeLiteral("0Ĵ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(26) Then
            selectedCode = DecodeLiteral("0ķ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(27) Then
            selectedCode = DecodeLiteral("0Ķ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(28) Then
            selectedCode = DecodeLiteral("0Ĺ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(29) Then
            selectedCode = DecodeLiteral("0ĸ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(30) Then
            selectedCode = DecodeLiteral("1ı")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(31) Then
            selectedCode = DecodeLiteral("1İ")
        ElseIf itemComboBox.SelectedItem = itemComboBox.Items(32) Then
            selectedCode = DecodeLiteral("1ĳ")
        End If
    End Sub
    ''' <summary>
    ''' When nameTextBox holds the literal tested here, the current selection is copied over item 0.
    ''' From then on, index 0 in ShowItemForCode and CaptureItemCode refers to that value.
    ''' </summary>
    Private Sub RestoreDefaultItem(ByVal sender As Object, ByVal e As EventArgs) Handles brandLogoComboBox1.SelectedIndexChanged
        If nameTextBox.Text = DecodeLiteral("") Then
            itemComboBox.Items(0) = itemComboBox.SelectedItem
        End If
    End Sub
    ''' <summary>
    ''' Writes the record at offsetText, then reloads the table. With clearCheckBox checked, the
    ''' slot is overwritten by WriteFixedBlock; otherwise WriteFullRecord writes name, code and
    ''' value. The LoadRecords call afterwards refreshes both combo boxes from the changed file.
    ''' </summary>
    Private Sub OnWriteClick(ByVal sender As Object, ByVal e As EventArgs) Handles button3.Click
        ' A Nothing offsetText skips both the write and the reload, but not the checksum calls
        ' below.
        If offsetText = Nothing Then

        Else
            If clearCheckBox.Checked = True Then
                WriteFixedBlock(_filePath)
            Else
                WriteFullRecord(_filePath)
            End If
            LoadRecords(_filePath)
        End If

        ' These run after any write, in this order, so they work over the bytes as they now stand
        ' in the file. They also run when nothing was written.
        ComputeNewChecksums(_filePath)
        UpdateBaseChecksum(_filePath)
    End Sub
    ''' <summary>
    ''' Seeks to _baseOffset plus offsetText read as Decimal and writes one hex literal 52 times,
    ''' the same count as the slot stride in LoadRecords. If CDec cannot convert offsetText, the
    ''' Catch shows a message before any byte is written.
    ''' </summary>
    Private Sub WriteFixedBlock(ByVal fileName As String)
        Try
            Dim patch As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
            ' Example: with _baseOffset 0 and offsetText "447088", the writes start at slot 1 of
            ' the primary table.
            patch.StreamPosition = _baseOffset + CDec(offsetText)
            For i As Integer = 0 To 51
                patch.Writer.WriteHexString(DecodeLiteral("2ı"))
            Next
            patch.CloseStream()
        Catch
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"))
        End Try
    End Sub

    ''' <summary>
    ''' Writes one record at _baseOffset + offsetText in three steps. First the name area is blanked
    ''' with a hex literal written 20 times. Then nameTextBox.Text is written from the record start.
    ''' Finally selectedCode and the value byte are written from offset +48. The inner Finally
    ''' closes the stream on success and failure, and the outer Catch reports any failure.
    ''' </summary>
    Private Sub WriteFullRecord(ByVal fileName As String)
        Try
            Dim patch As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
            Try
                ' valueTextBox is converted before anything is written, so text that is not a
                ' number, or that falls outside 0 to 255 after rounding, throws with the file
                ' untouched. A selectedCode that CSByte cannot convert fails later, after the name
                ' has already been written.
                Dim value As Byte = CByte(valueTextBox.Text)
                patch.StreamPosition = _baseOffset + CDec(offsetText)
                For i As Integer = 0 To 19
                    patch.Writer.WriteHexString(DecodeLiteral("2ı"))
                Next
                ' Rewinds to the record start so the name is written over the blanked area from
                ' its first byte.
                patch.StreamPosition = _baseOffset + CDec(offsetText)
                patch.Writer.WriteString(nameTextBox.Text)


                ' +48 is &H30, the offset from which OnBrandRowSelected reads the code and then
                ' the value. The SByte here and the Byte after it follow that read order. Example:
                ' with _baseOffset 0 and offsetText 447088, the code goes to 447136 and the value
                ' to 447137.
                patch.StreamPosition = _baseOffset + CDec(offsetText) + 48
                patch.Writer.WriteSByte(CSByte(selectedCode))
                patch.Writer.WriteByte(value)
            Finally
                patch.CloseStream()
            End Try
        Catch
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"))
        End Try
    End Sub
    ''' <summary>
    ''' When descriptionRichTextBox has more than maxLines lines, shows a message naming the limit,
    ''' removes the last character of the text and moves the caret to the end. Only one character is
    ''' removed per call, and it is the final one wherever the caret was. An empty box has zero
    ''' lines, so Substring is never reached with a negative length.
    ''' </summary>
    Sub TrimLastCharacterIfOver(ByVal box As RichTextBox, ByVal maxLines As Integer)
        If descriptionRichTextBox.Lines.Length > maxLines Then
            MsgBox(DecodeLiteral("Gũɨͬѵԡ") & maxLines & DecodeLiteral(""))
            descriptionRichTextBox.Text = descriptionRichTextBox.Text.Substring(0, descriptionRichTextBox.TextLength - 1)
            descriptionRichTextBox.SelectionStart = descriptionRichTextBox.TextLength
        End If
    End Sub
    ''' <summary>
    ''' Limits the description to two lines. Pressing Enter at the end of the second line makes
    ''' three lines, and the line break just typed is removed again.
    ''' </summary>
    Private Sub OnDescriptionTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBoxName2.TextChanged
        TrimLastCharacterIfOver(descriptionRichTextBox, 2)
    End Sub
    ''' <summary>
    ''' The label shows the value read back with GetValue after SetValue, not the raw track bar
    ''' value. The same set-then-read pattern repeats for the other three bars.
    ''' </summary>
    Private Sub OnFirstTrackBarScroll(ByVal sender As Object, ByVal e As EventArgs) Handles tBarHEAD.Scroll
        firstMeter.SetValue(firstTrackBar.Value)
        firstValueLabel.Text = firstMeter.GetValue() & DecodeLiteral("$")
    End Sub

    Private Sub OnSecondTrackBarScroll(ByVal sender As Object, ByVal e As EventArgs) Handles tBarBODY.Scroll
        secondMeter.SetValue(secondTrackBar.Value)
        secondValueLabel.Text = secondMeter.GetValue() & DecodeLiteral("$")
    End Sub

    Private Sub OnThirdTrackBarScroll(ByVal sender As Object, ByVal e As EventArgs) Handles tBarARM.Scroll
        ' GetSecondaryEditor() is called once for the set and again for the read-back shown in the
        ' label.
        GetSecondaryEditor().SetValue(thirdTrackBar.Value)
        thirdValueLabel.Text = GetSecondaryEditor().GetValue() & DecodeLiteral("$")
    End Sub

    Private Sub OnFourthTrackBarScroll(ByVal sender As Object, ByVal e As EventArgs) Handles tBarLEG.Scroll
        fourthMeter.SetValue(fourthTrackBar.Value)
        fourthValueLabel.Text = fourthMeter.GetValue() & DecodeLiteral("$")
    End Sub
End Class
