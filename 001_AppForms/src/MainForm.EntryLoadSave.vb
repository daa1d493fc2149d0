Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Offset of the current entry, kept as text and converted with CDec each time it is added to
    ''' _baseOffset.
    ''' </summary>
    Private _entryOffset As String
    ''' <summary>
    ''' The 16-bit value at entry byte 50. The scale box shows it divided by 21.6, and SaveSettings
    ''' writes this field back at bytes 48 and 50.
    ''' </summary>
    Private _rawHeight As Integer
    ''' <summary>
    ''' Signed byte at entry offset 31. It is kept from load to save without any control showing it.
    ''' </summary>
    Private _valueB As Integer
    ''' <summary>
    ''' Signed byte at entry offset 28. SaveSettings writes it to bytes 28, 29 and 30.
    ''' </summary>
    Private _valueA As Integer

    ''' <summary>
    ''' Reads one entry of _filePath into the controls and fields, starting at _baseOffset +
    ''' _entryOffset. It differs from PopulateControls only in its handling: any exception shows a
    ''' message, and Finally closes the stream even when a read fails.
    ''' </summary>
    Private Sub LoadSettings(ByVal filePath As String)
        Try
            Dim br As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
            Try
                ' The sum is a Decimal, formatted as text and parsed to ULong for the unsigned
                ' position.
                br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset)))

                ' Entry bytes 0 to 13 are fourteen unsigned bytes, one per up-down. A value
                ' outside an up-down's Minimum to Maximum range throws
                ' ArgumentOutOfRangeException.
                GetPaddingUpDown().Value = br.Reader.ReadU8()
                GetMarginUpDown().Value = br.Reader.ReadU8()
                GetOffsetYUpDown().Value = br.Reader.ReadU8()
                GetOffsetXUpDown().Value = br.Reader.ReadU8()
                GetDepthUpDown().Value = br.Reader.ReadU8()
                GetHeightUpDown().Value = br.Reader.ReadU8()
                GetWidthUpDown().Value = br.Reader.ReadU8()
                GetUpDown08().Value = br.Reader.ReadU8()
                GetUpDown09().Value = br.Reader.ReadU8()
                GetUpDown10().Value = br.Reader.ReadU8()
                GetUpDown11().Value = br.Reader.ReadU8()
                GetUpDown12().Value = br.Reader.ReadU8()
                GetUpDown13().Value = br.Reader.ReadU8()
                GetUpDown14().Value = br.Reader.ReadU8()
                ' Skips bytes 14 to 27, reads _valueA at 28, skips 29 and 30, reads _valueB at 31,
                ' then skips 32 to 39. SaveSettings fills that skipped span with 255s and copies
                ' of _valueA.
                br.StreamPosition += 14
                _valueA = br.Reader.ReadS8()
                br.StreamPosition += 2
                _valueB = br.Reader.ReadS8()
                br.StreamPosition += 8

                ' Bytes 40 to 43 are signed and go straight to the track bars, whose ranges must
                ' hold them.
                GetTrackBar1().Value = br.Reader.ReadS8()
                GetTrackBar2().Value = br.Reader.ReadS8()
                GetTrackBar3().Value = br.Reader.ReadS8()
                GetTrackBar4().Value = br.Reader.ReadS8()
                ' Skips 44 to 49, then reads the 16-bit height at 50. For example, a stored 324
                ' divided by 21.6 sets the scale box to 15.
                br.StreamPosition += 6
                _rawHeight = br.Reader.ReadInt16()
                GetScaleUpDown().Value = _rawHeight / 21.6

                ' Text fields are read by absolute position: 30 at 54, 40 at 122 and 20 at 214.
                br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 54))
                GetNameTextBox().Text = br.Reader.ReadString(30)
                br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 122))
                GetSecondTextBox().Text = br.Reader.ReadString(40)
                br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 214))
                GetThirdTextBox().Text = br.Reader.ReadString(20)

                ' unitChoice is at 252 and unitIndex at 253. After 16 skipped bytes come seven
                ' selection codes at 270 to 276.
                br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 252))
                unitChoice = br.Reader.ReadS8()
                unitIndex = br.Reader.ReadS8()
                br.StreamPosition += 16
                firstSelectionCode = br.Reader.ReadS8()
                secondSelectionCode = br.Reader.ReadS8()
                thirdSelectionCode = br.Reader.ReadS8()
                fourthSelectionCode = br.Reader.ReadS8()
                fifthSelectionCode = br.Reader.ReadS8()
                sixthSelectionCode = br.Reader.ReadS8()
                seventhSelectionCode = br.Reader.ReadS8()

                ' The ten 16-bit choices occupy bytes 300 to 319.
                br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 300))
                choice1 = br.Reader.ReadInt16()
                choice2 = br.Reader.ReadInt16()
                choice3 = br.Reader.ReadInt16()
                choice4 = br.Reader.ReadInt16()
                choice5 = br.Reader.ReadInt16()
                choice6 = br.Reader.ReadInt16()
                choice7 = br.Reader.ReadInt16()
                choice8 = br.Reader.ReadInt16()
                choice9 = br.Reader.ReadInt16()
                choice10 = br.Reader.ReadInt16()
            Finally
                br.CloseStream()
            End Try

            ' Only 0 and 1 change the radios. Any other stored value leaves them as they were.
            If unitChoice = 0 Then
                GetModeOneRadio().Checked = False
                GetModeZeroRadio().Checked = True
            ElseIf unitChoice = 1 Then
                GetModeZeroRadio().Checked = False
                GetModeOneRadio().Checked = True
            End If

            ' These four calls run after the stream is closed and every field has been loaded from
            ' the entry.
            UpdateUnitLabel()
            RestoreSelections()
            SelectBrandItem()
            SelectUbrandItem()

            ' ToIndex maps each stored choice to an item index. An index past the combo's items
            ' throws, and in this method that lands in the Catch.
            GetViewCombo().SelectedItem = GetViewCombo().Items(CInt(ToIndex(choice1, True)))
            GetGroupCombo().SelectedItem = GetGroupCombo().Items(CInt(ToIndex(choice2, True)))
            GetSortCombo().SelectedItem = GetSortCombo().Items(CInt(ToIndex(choice3, True)))
            GetFilterCombo().SelectedItem = GetFilterCombo().Items(CInt(ToIndex(choice4, True)))
            GetModeCombo().SelectedItem = GetModeCombo().Items(CInt(ToIndex(choice5, True)))
            GetTertiaryCombo().SelectedItem = GetTertiaryCombo().Items(CInt(ToIndex(choice6, True)))
            GetSecondaryCombo().SelectedItem = GetSecondaryCombo().Items(CInt(ToIndex(choice7, True)))
            GetComboBox03().SelectedItem = GetComboBox03().Items(CInt(ToIndex(choice8, True)))
            GetComboBox02().SelectedItem = GetComboBox02().Items(CInt(ToIndex(choice9, True)))
            GetComboBox01().SelectedItem = GetComboBox01().Items(CInt(ToIndex(choice10, True)))

        Catch ex As Exception
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"))
        End Try
    End Sub

    ''' <summary>
    ''' Performs the same reads, in the same order, with the same control updates as LoadSettings,
    ''' but without a Try. Any read, range or index exception goes to the caller.
    ''' </summary>
    Private Sub PopulateControls(ByVal filePath As String)

        Dim br As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
        br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset)))

        GetPaddingUpDown().Value = br.Reader.ReadU8()
        GetMarginUpDown().Value = br.Reader.ReadU8()
        GetOffsetYUpDown().Value = br.Reader.ReadU8()
        GetOffsetXUpDown().Value = br.Reader.ReadU8()
        GetDepthUpDown().Value = br.Reader.ReadU8()
        GetHeightUpDown().Value = br.Reader.ReadU8()
        GetWidthUpDown().Value = br.Reader.ReadU8()
        GetUpDown08().Value = br.Reader.ReadU8()
        GetUpDown09().Value = br.Reader.ReadU8()
        GetUpDown10().Value = br.Reader.ReadU8()
        GetUpDown11().Value = br.Reader.ReadU8()
        GetUpDown12().Value = br.Reader.ReadU8()
        GetUpDown13().Value = br.Reader.ReadU8()
        GetUpDown14().Value = br.Reader.ReadU8()
        br.StreamPosition += 14
        _valueA = br.Reader.ReadS8()
        br.StreamPosition += 2
        _valueB = br.Reader.ReadS8()
        br.StreamPosition += 8
        GetTrackBar1().Value = br.Reader.ReadS8()
        GetTrackBar2().Value = br.Reader.ReadS8()
        GetTrackBar3().Value = br.Reader.ReadS8()
        GetTrackBar4().Value = br.Reader.ReadS8()
        br.StreamPosition += 6
        _rawHeight = br.Reader.ReadInt16()
        GetScaleUpDown().Value = _rawHeight / 21.6

        br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 54))
        GetNameTextBox().Text = br.Reader.ReadString(30)
        br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 122))
        GetSecondTextBox().Text = br.Reader.ReadString(40)
        br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 214))
        GetThirdTextBox().Text = br.Reader.ReadString(20)

        br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 252))
        unitChoice = br.Reader.ReadS8()
        unitIndex = br.Reader.ReadS8()
        br.StreamPosition += 16
        firstSelectionCode = br.Reader.ReadS8()
        secondSelectionCode = br.Reader.ReadS8()
        thirdSelectionCode = br.Reader.ReadS8()
        fourthSelectionCode = br.Reader.ReadS8()
        fifthSelectionCode = br.Reader.ReadS8()
        sixthSelectionCode = br.Reader.ReadS8()
        seventhSelectionCode = br.Reader.ReadS8()

        br.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 300))
        choice1 = br.Reader.ReadInt16()
        choice2 = br.Reader.ReadInt16()
        choice3 = br.Reader.ReadInt16()
        choice4 = br.Reader.ReadInt16()
        choice5 = br.Reader.ReadInt16()
        choice6 = br.Reader.ReadInt16()
        choice7 = br.Reader.ReadInt16()
        choice8 = br.Reader.ReadInt16()
        choice9 = br.Reader.ReadInt16()
        choice10 = br.Reader.ReadInt16()

        br.CloseStream()

        If unitChoice = 0 Then
            GetModeOneRadio().Checked = False
            GetModeZeroRadio().Checked = True
        ElseIf unitChoice = 1 Then
            GetModeZeroRadio().Checked = False
            GetModeOneRadio().Checked = True
        End If

        UpdateUnitLabel()
        RestoreSelections()
        SelectBrandItem()
        SelectUbrandItem()

        ' An out-of-range index from ToIndex throws here straight to the caller.
        GetViewCombo().SelectedItem = GetViewCombo().Items(CInt(ToIndex(choice1, True)))
        GetGroupCombo().SelectedItem = GetGroupCombo().Items(CInt(ToIndex(choice2, True)))
        GetSortCombo().SelectedItem = GetSortCombo().Items(CInt(ToIndex(choice3, True)))
        GetFilterCombo().SelectedItem = GetFilterCombo().Items(CInt(ToIndex(choice4, True)))
        GetModeCombo().SelectedItem = GetModeCombo().Items(CInt(ToIndex(choice5, True)))
        GetTertiaryCombo().SelectedItem = GetTertiaryCombo().Items(CInt(ToIndex(choice6, True)))
        GetSecondaryCombo().SelectedItem = GetSecondaryCombo().Items(CInt(ToIndex(choice7, True)))
        GetComboBox03().SelectedItem = GetComboBox03().Items(CInt(ToIndex(choice8, True)))
        GetComboBox02().SelectedItem = GetComboBox02().Items(CInt(ToIndex(choice9, True)))
        GetComboBox01().SelectedItem = GetComboBox01().Items(CInt(ToIndex(choice10, True)))

    End Sub

    ''' <summary>
    ''' The text of the save-mode box is matched against decoded literals in order. One match calls
    ''' WriteBinaryFile and the others call SaveSettings. Text matching none of them writes no entry
    ''' data.
    ''' </summary>
    Private Sub OnSaveButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

        If GetSaveModeBox().Text = DecodeLiteral("") Then
            SaveSettings(_filePath)
        ElseIf GetSaveModeBox().Text = DecodeLiteral("") Then
            SaveSettings(_filePath)
        ElseIf GetSaveModeBox().Text = DecodeLiteral("Aōɕ̓ђ") Then
            SaveSettings(_filePath)
        ElseIf GetSaveModeBox().Text = DecodeLiteral("") Then
            SaveSettings(_filePath)
        ElseIf GetSaveModeBox().Text = DecodeLiteral("@Ńɖ") Then
            WriteBinaryFile(_filePath)
        End If
        ' Checksums are recomputed after every click, whichever branch ran. ComputeNewChecksums
        ' always comes before UpdateBaseChecksum, the same order ImportSelectedFile uses.
        ComputeNewChecksums(_filePath)
        UpdateBaseChecksum(_filePath)
    End Sub

    ''' <summary>
    ''' Writes the controls and fields back into the entry in the layout LoadSettings reads, with
    ''' the extra writes noted below. Any error is shown as the exception's message.
    ''' </summary>
    Private Sub SaveSettings(ByVal filePath As String)
        Try

            Dim bw As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
            bw.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset)))
            ' Up-down values go to bytes 0 to 13 as unsigned bytes.
            bw.Writer.WriteU8(GetPaddingUpDown().Value)
            bw.Writer.WriteU8(GetMarginUpDown().Value)
            bw.Writer.WriteU8(GetOffsetYUpDown().Value)
            bw.Writer.WriteU8(GetOffsetXUpDown().Value)
            bw.Writer.WriteU8(GetDepthUpDown().Value)
            bw.Writer.WriteU8(GetHeightUpDown().Value)
            bw.Writer.WriteU8(GetWidthUpDown().Value)
            bw.Writer.WriteU8(GetUpDown08().Value)
            bw.Writer.WriteU8(GetUpDown09().Value)
            bw.Writer.WriteU8(GetUpDown10().Value)
            bw.Writer.WriteU8(GetUpDown11().Value)
            bw.Writer.WriteU8(GetUpDown12().Value)
            bw.Writer.WriteU8(GetUpDown13().Value)
            bw.Writer.WriteU8(GetUpDown14().Value)
            ' Bytes 14 to 27, which the load skips, are set to 255 on every save.
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            bw.Writer.WriteU8(255)
            ' _valueA is written three times, at 28, 29 and 30, then _valueB at 31. Bytes 29 and
            ' 30 therefore no longer keep what the load skipped.
            bw.Writer.WriteS8(_valueA)
            bw.Writer.WriteS8(_valueA)
            bw.Writer.WriteS8(_valueA)
            bw.Writer.WriteS8(_valueB)
            ' Bytes 32 to 39 are left as they are, and the track bars follow at 40 to 43.
            bw.StreamPosition += 8
            bw.Writer.WriteS8(GetTrackBar1().Value)
            bw.Writer.WriteS8(GetTrackBar2().Value)
            bw.Writer.WriteS8(GetTrackBar3().Value)
            bw.Writer.WriteS8(GetTrackBar4().Value)
            ' Skipping only 4 bytes lands at 48, so _rawHeight is written at 48 and again at 50,
            ' where the load reads it.
            bw.StreamPosition += 4
            bw.Writer.WriteInt16(_rawHeight)
            bw.Writer.WriteInt16(_rawHeight)
            bw.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 54))
            ' The name field at 54 is first covered by 30 writes of the decoded fill literal, then
            ' the text is written from 54 on top of it. The fields at 122 and 214 repeat this with
            ' 40 and 20 writes.
            For i As Integer = 0 To 29
                bw.Writer.WriteHexString(DecodeLiteral("2ı"))
            Next
            bw.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 54))
            bw.Writer.WriteString(GetNameTextBox().Text)

            bw.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 122))
            For i As Integer = 0 To 39
                bw.Writer.WriteHexString(DecodeLiteral("2ı"))
            Next
            bw.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 122))
            bw.Writer.WriteString(GetSecondTextBox().Text)

            bw.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 214))
            For i As Integer = 0 To 19
                bw.Writer.WriteHexString(DecodeLiteral("2ı"))
            Next
            bw.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 214))
            bw.Writer.WriteString(GetThirdTextBox().Text)
            ' From 252 on, the order matches the load: unitChoice, unitIndex, 16 untouched bytes,
            ' the seven selection codes, then the ten choices at 300.
            bw.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 252))
            bw.Writer.WriteS8(unitChoice)
            bw.Writer.WriteS8(unitIndex)
            bw.StreamPosition += 16
            bw.Writer.WriteS8(firstSelectionCode)
            bw.Writer.WriteS8(secondSelectionCode)
            bw.Writer.WriteS8(thirdSelectionCode)
            bw.Writer.WriteS8(fourthSelectionCode)
            bw.Writer.WriteS8(fifthSelectionCode)
            bw.Writer.WriteS8(sixthSelectionCode)
            bw.Writer.WriteS8(seventhSelectionCode)
            bw.StreamPosition = CULng(CStr(_baseOffset + CDec(_entryOffset) + 300))
            bw.Writer.WriteInt16(choice1)
            bw.Writer.WriteInt16(choice2)
            bw.Writer.WriteInt16(choice3)
            bw.Writer.WriteInt16(choice4)
            bw.Writer.WriteInt16(choice5)
            bw.Writer.WriteInt16(choice6)
            bw.Writer.WriteInt16(choice7)
            bw.Writer.WriteInt16(choice8)
            bw.Writer.WriteInt16(choice9)
            bw.Writer.WriteInt16(choice10)

            bw.CloseStream()
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        End Try

    End Sub

End Class
