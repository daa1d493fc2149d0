Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Written as the byte at record offset 252. SelectFirstUnit sets it to 0 and SelectSecondUnit
    ''' sets it to 1; until one of them runs it keeps the Integer default of 0.
    ''' </summary>
    Dim unitChoice As Integer
    ''' <summary>
    ''' Written at record offset 253. UpdateUnitLabel reads it to choose the unit label's text, and
    ''' SyncUnitIndexFromLabel sets it back from that text; the two are inverse mappings over the
    ''' same six cases.
    ''' </summary>
    Dim unitIndex As Integer

    ''' <summary>
    ''' Saves the edited entry as one record in _filePath, starting at _baseOffset + _entryOffset.
    ''' Layout from that start: 0–13 the fourteen up-down values, 14–27 fixed 255 bytes, 28–31
    ''' _valueA three times then _valueB, 40–43 the level track bars, 54 the name, 122 the short
    ''' name, 214 the code, 252–253 unit choice and index, 270–276 the selection codes, 300–319 ten
    ''' Int16 choices. Bytes not listed are skipped, not written. Any exception ends the save early.
    ''' </summary>
    Private Sub WriteBinaryFile(ByVal filePath As String)


        Try
            Dim patch As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)


            ' The position goes through Double and a string before CULng. With _baseOffset 4096
            ' and _entryOffset "320" it becomes 4416; a negative sum cannot become an unsigned
            ' position, so it throws into the Catch.
            patch.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(_entryOffset))))

            ' Convert.ToByte rounds a Decimal to the nearest whole number and throws
            ' OverflowException above 255 or below 0. Each of these fourteen controls must
            ' therefore stay within 0 to 255 for the save to finish.
            patch.Writer.WriteByte(Convert.ToByte(GetPaddingUpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetMarginUpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetOffsetYUpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetOffsetXUpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetDepthUpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetHeightUpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetWidthUpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetValue8UpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetValue9UpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetValue10UpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetValue11UpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetValue12UpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetValue13UpDown().Value))
            patch.Writer.WriteByte(Convert.ToByte(GetValue14UpDown().Value))

            ' Record bytes 14 to 27 are written as 255 on every save, whatever they held before.
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)
            patch.Writer.WriteByte(255)

            ' CSByte accepts -128 to 127; a value outside that range throws and ends the save in
            ' the Catch.
            patch.Writer.WriteSByte(CSByte(_valueA))
            patch.Writer.WriteSByte(CSByte(_valueA))
            patch.Writer.WriteSByte(CSByte(_valueA))
            patch.Writer.WriteSByte(CSByte(_valueB))

            ' Skips bytes 32 to 39, leaving the file's existing bytes there as they were.
            patch.StreamPosition += 8

            patch.Writer.WriteSByte(CSByte(GetLevel1TrackBar().Value))
            patch.Writer.WriteSByte(CSByte(GetLevel2TrackBar().Value))
            patch.Writer.WriteSByte(CSByte(GetLevel3TrackBar().Value))
            patch.Writer.WriteSByte(CSByte(GetLevel4TrackBar().Value))

            ' After the four level bytes at 40 to 43, this lands at 54, the same spot the next
            ' line sets explicitly from the record start.
            patch.StreamPosition += 10

            patch.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(_entryOffset)) + 54))

            ' Thirty writes of the same hex string, starting at offset 54, lay down a fill before
            ' the name. The position is then reset to 54, so the name text is written from the
            ' start of that filled span.
            For i As Integer = 0 To 29
                patch.Writer.WriteHexString(DecodeLiteral("2ı"))
            Next

            patch.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(_entryOffset)) + 54))

            ' The next field is placed by an absolute offset of 122, so the name's length does not
            ' move any later field.
            patch.Writer.WriteString(GetNameTextBox().Text)

            patch.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(_entryOffset)) + 122))

            ' Same fill-then-rewind pattern for the short name: forty fill writes from offset 122,
            ' then the text from 122.
            For i As Integer = 0 To 39
                patch.Writer.WriteHexString(DecodeLiteral("2ı"))
            Next

            patch.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(_entryOffset)) + 122))

            patch.Writer.WriteString(GetShortNameTextBox().Text)

            patch.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(_entryOffset)) + 214))

            ' Twenty fill writes from offset 214, then the code text from 214; the later unit
            ' bytes start at 252.
            For i As Integer = 0 To 19
                patch.Writer.WriteHexString(DecodeLiteral("2ı"))
            Next

            patch.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(_entryOffset)) + 214))

            patch.Writer.WriteString(GetCodeTextBox().Text)

            patch.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(_entryOffset)) + 252))

            ' Unit choice (0 or 1 from the radio buttons) goes to byte 252 and unit index to byte
            ' 253. The 16 bytes after them, 254 to 269, are skipped.
            patch.Writer.WriteSByte(CSByte(unitChoice))
            patch.Writer.WriteSByte(CSByte(unitIndex))

            patch.StreamPosition += 16

            ' The seven selection codes fill bytes 270 to 276, and each must fit CSByte's range of
            ' -128 to 127.
            patch.Writer.WriteSByte(CSByte(firstSelectionCode))
            patch.Writer.WriteSByte(CSByte(secondSelectionCode))
            patch.Writer.WriteSByte(CSByte(thirdSelectionCode))
            patch.Writer.WriteSByte(CSByte(fourthSelectionCode))
            patch.Writer.WriteSByte(CSByte(fifthSelectionCode))
            patch.Writer.WriteSByte(CSByte(sixthSelectionCode))
            patch.Writer.WriteSByte(CSByte(seventhSelectionCode))

            patch.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(_entryOffset)) + 300))

            ' Ten Int16 values fill bytes 300 to 319, two bytes each in the big-endian order
            ' chosen when PatchFile was opened. CShort throws outside -32768 to 32767.
            patch.Writer.WriteInt16(CShort(choice1))
            patch.Writer.WriteInt16(CShort(choice2))
            patch.Writer.WriteInt16(CShort(choice3))
            patch.Writer.WriteInt16(CShort(choice4))
            patch.Writer.WriteInt16(CShort(choice5))
            patch.Writer.WriteInt16(CShort(choice6))
            patch.Writer.WriteInt16(CShort(choice7))
            patch.Writer.WriteInt16(CShort(choice8))
            patch.Writer.WriteInt16(CShort(choice9))
            patch.Writer.WriteInt16(CShort(choice10))

            ' CloseStream is reached only when every write above succeeded.
            patch.CloseStream()
        Catch ex As Exception
            ' Every failure, from a bad offset to an out-of-range value, shows the same message;
            ' no detail from ex is shown.
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"), MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the unit label from unitIndex by comparing it, in turn, with numbers parsed from six
    ''' decoded literals. The first match wins, and an index that matches none leaves the label's
    ''' text as it was.
    ''' </summary>
    Private Sub UpdateUnitLabel()
        If unitIndex = CDbl(DecodeLiteral("2İ")) Then
            GetUnitLabel().Text = "cm"
        ElseIf unitIndex = CDbl(DecodeLiteral("2ĳ")) Then
            GetUnitLabel().Text = "ft"
        ElseIf unitIndex = CDbl(DecodeLiteral("2Ĳ")) Then
            GetUnitLabel().Text = "in"
        ElseIf unitIndex = CDbl(DecodeLiteral("2ĵ")) Then
            GetUnitLabel().Text = "m"
        ElseIf unitIndex = CDbl(DecodeLiteral("2Ĵ")) Then
            GetUnitLabel().Text = "°"
        ElseIf unitIndex = CDbl(DecodeLiteral("2ı")) Then
            GetUnitLabel().Text = DecodeLiteral("JŬɬͤ")
        End If
    End Sub

    ''' <summary>
    ''' Although it handles the combo box's SelectedIndexChanged, it reads the unit label's text
    ''' rather than the combo's selection. unitIndex therefore follows whatever text the label holds
    ''' at that moment, and unrecognised text leaves unitIndex unchanged.
    ''' </summary>
    Private Sub SyncUnitIndexFromLabel(ByVal sender As Object, ByVal e As System.EventArgs) Handles WeighterComboBox.SelectedIndexChanged
        If GetUnitLabel().Text = "cm" Then
            unitIndex = CInt(DecodeLiteral("2İ"))
        ElseIf GetUnitLabel().Text = "ft" Then
            unitIndex = CInt(DecodeLiteral("2ĳ"))
        ElseIf GetUnitLabel().Text = "in" Then
            unitIndex = CInt(DecodeLiteral("2Ĳ"))
        ElseIf GetUnitLabel().Text = "m" Then
            unitIndex = CInt(DecodeLiteral("2ĵ"))
        ElseIf GetUnitLabel().Text = "°" Then
            unitIndex = CInt(DecodeLiteral("2Ĵ"))
        ElseIf GetUnitLabel().Text = DecodeLiteral("JŬɬͤ") Then
            unitIndex = CInt(DecodeLiteral("2ı"))
        End If
    End Sub

    ''' <summary>
    ''' Checking this button clears the other one and stores 0, the value written at byte 252.
    ''' Unchecking does nothing, so unitChoice keeps the value of the last button checked.
    ''' </summary>
    Private Sub SelectFirstUnit(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If GetFirstUnitRadioButton().Checked = True Then
            GetSecondUnitRadioButton().Checked = False
            unitChoice = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirror of SelectFirstUnit, storing 1. Clearing the first button here raises its
    ''' CheckedChanged, and that handler returns without acting because its button is no longer
    ''' checked.
    ''' </summary>
    Private Sub SelectSecondUnit(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If GetSecondUnitRadioButton().Checked = True Then
            GetFirstUnitRadioButton().Checked = False
            unitChoice = 1
        End If
    End Sub

    ''' <summary>
    ''' Clamps the height up-down to 160..218 before deriving anything. Setting Value inside its own
    ''' ValueChanged raises the event again, so a clamped entry runs this handler a second time with
    ''' the clamped value, and that inner run finishes first. _rawHeight is the value times 21.6,
    ''' rounded: 180 gives 3888 and 160 gives 3456.
    ''' </summary>
    Private Sub OnHeightChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        If GetStatureUpDown().Value <= 160 Then
            GetStatureUpDown().Value = 160
        End If
        If GetStatureUpDown().Value >= 218 Then
            GetStatureUpDown().Value = 218
        End If
        UpdateFeetAndInches()
        _rawHeight = CInt(Convert.ToDouble(GetStatureUpDown().Value) * 21.6)
    End Sub

    ''' <summary>
    ''' Converts centimetres to whole inches with CInt, which rounds (to even on .5), then splits
    ''' the result into feet and remainder. For example, 180 cm is 70.87 in, rounded to 71, giving 5
    ''' and 11; 160 cm gives 63, so 5 and 3; 218 cm gives 86, so 7 and 2. The label joins the two
    ''' numbers with decoded separators.
    ''' </summary>
    Private Sub UpdateFeetAndInches()
        Dim foot As Integer = CInt(Convert.ToDouble(GetStatureUpDown().Value) / 2.54) \ 12
        Dim inches As Integer = foot * 12
        Dim measure As Integer = CInt(Convert.ToDouble(GetStatureUpDown().Value) / 2.54) - inches
        GetFeetInchesLabel().Text = CStr(foot) + DecodeLiteral("&") + CStr(measure) + DecodeLiteral("#")
    End Sub

#Region "Value UpDown Handlers"

    ''' <summary>
    ''' The fourteen up-down handlers share one pattern. A 0 is bumped to 1, which re-raises
    ''' ValueChanged so the inner run syncs the track bar first; then the paired track bar takes the
    ''' value and the status text is refreshed. This value is the byte WriteBinaryFile writes at
    ''' record offset 0, and Value2 to Value14 follow at offsets 1 to 13.
    ''' </summary>
    Private Sub OnValue1Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv1.ValueChanged
        If GetPaddingUpDown().Value = 0 Then
            GetPaddingUpDown().Value += 1
        End If
        GetValue1TrackBar().Value = CInt(GetPaddingUpDown().Value)
        ' VB compares a String with Nothing as if Nothing were an empty string. This test
        ' therefore skips the status update both before a file is chosen and when _filePath is
        ' empty.
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue2Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv2.ValueChanged
        If GetMarginUpDown().Value = 0 Then
            GetMarginUpDown().Value += 1
        End If
        GetValue2TrackBar().Value = CInt(GetMarginUpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue3Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv3.ValueChanged
        If GetOffsetYUpDown().Value = 0 Then
            GetOffsetYUpDown().Value += 1
        End If
        GetValue3TrackBar().Value = CInt(GetOffsetYUpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue4Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv4.ValueChanged
        If GetOffsetXUpDown().Value = 0 Then
            GetOffsetXUpDown().Value += 1
        End If
        GetValue4TrackBar().Value = CInt(GetOffsetXUpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue5Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv5.ValueChanged
        If GetDepthUpDown().Value = 0 Then
            GetDepthUpDown().Value += 1
        End If
        GetValue5TrackBar().Value = CInt(GetDepthUpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue6Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv6.ValueChanged
        If GetHeightUpDown().Value = 0 Then
            GetHeightUpDown().Value += 1
        End If
        GetValue6TrackBar().Value = CInt(GetHeightUpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue7Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv7.ValueChanged
        If GetWidthUpDown().Value = 0 Then
            GetWidthUpDown().Value += 1
        End If
        GetValue7TrackBar().Value = CInt(GetWidthUpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue8Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv8.ValueChanged
        If GetValue8UpDown().Value = 0 Then
            GetValue8UpDown().Value += 1
        End If
        GetValue8TrackBar().Value = CInt(GetValue8UpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue9Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv9.ValueChanged
        If GetValue9UpDown().Value = 0 Then
            GetValue9UpDown().Value += 1
        End If
        GetValue9TrackBar().Value = CInt(GetValue9UpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue10Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv10.ValueChanged
        If GetValue10UpDown().Value = 0 Then
            GetValue10UpDown().Value += 1
        End If
        GetValue10TrackBar().Value = CInt(GetValue10UpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue11Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv11.ValueChanged
        If GetValue11UpDown().Value = 0 Then
            GetValue11UpDown().Value += 1
        End If
        GetValue11TrackBar().Value = CInt(GetValue11UpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue12Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv12.ValueChanged
        If GetValue12UpDown().Value = 0 Then
            GetValue12UpDown().Value += 1
        End If
        GetValue12TrackBar().Value = CInt(GetValue12UpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue13Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv13.ValueChanged
        If GetValue13UpDown().Value = 0 Then
            GetValue13UpDown().Value += 1
        End If
        GetValue13TrackBar().Value = CInt(GetValue13UpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

    Private Sub OnValue14Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numv14.ValueChanged
        If GetValue14UpDown().Value = 0 Then
            GetValue14UpDown().Value += 1
        End If
        GetValue14TrackBar().Value = CInt(GetValue14UpDown().Value)
        If _filePath <> Nothing Then config.UpdateStatusText()
    End Sub

#End Region

#Region "Track Bar Handlers"

    ''' <summary>
    ''' The track bar Scroll handlers copy the bar's position into the paired up-down, then show it
    ''' on the preview. Scroll fires only for user moves, not for the Value assignments made by the
    ''' up-down handlers, so the two sides do not loop. A bar dragged to 0 sets the up-down to 0;
    ''' its handler bumps that to 1 and moves the bar to 1, so the preview then shows 1.
    ''' </summary>
    Private Sub SyncValue1FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        GetPaddingUpDown().Value = GetValue1TrackBar().Value
        GetValue1Preview().ShowValue(GetValue1TrackBar().Value)
    End Sub

    Private Sub SyncValue2FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        GetMarginUpDown().Value = GetValue2TrackBar().Value
        GetValue2Preview().ShowValue(GetValue2TrackBar().Value)
    End Sub

    Private Sub SyncValue3FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll
        GetOffsetYUpDown().Value = GetValue3TrackBar().Value
        GetValue3Preview().ShowValue(GetValue3TrackBar().Value)
    End Sub

    Private Sub SyncValue4FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll
        GetOffsetXUpDown().Value = GetValue4TrackBar().Value
        GetValue4Preview().ShowValue(GetValue4TrackBar().Value)
    End Sub

    Private Sub SyncValue5FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar5.Scroll
        GetDepthUpDown().Value = GetValue5TrackBar().Value
        GetValue5Preview().ShowValue(GetValue5TrackBar().Value)
    End Sub

    Private Sub SyncValue6FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll
        GetHeightUpDown().Value = GetValue6TrackBar().Value
        GetValue6Preview().ShowValue(GetValue6TrackBar().Value)
    End Sub

    Private Sub SyncValue7FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar7.Scroll
        GetWidthUpDown().Value = GetValue7TrackBar().Value
        GetValue7Preview().ShowValue(GetValue7TrackBar().Value)
    End Sub

    Private Sub SyncValue8FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar8.Scroll
        GetValue8UpDown().Value = GetValue8TrackBar().Value
        GetValue8Preview().ShowValue(GetValue8TrackBar().Value)
    End Sub

    Private Sub SyncValue9FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar9.Scroll
        GetValue9UpDown().Value = GetValue9TrackBar().Value
        GetValue9Preview().ShowValue(GetValue9TrackBar().Value)
    End Sub

    Private Sub SyncValue10FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar10.Scroll
        GetValue10UpDown().Value = GetValue10TrackBar().Value
        GetValue10Preview().ShowValue(GetValue10TrackBar().Value)
    End Sub

    Private Sub SyncValue11FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar11.Scroll
        GetValue11UpDown().Value = GetValue11TrackBar().Value
        GetValue11Preview().ShowValue(GetValue11TrackBar().Value)
    End Sub

    Private Sub SyncValue12FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar12.Scroll
        GetValue12UpDown().Value = GetValue12TrackBar().Value
        GetValue12Preview().ShowValue(GetValue12TrackBar().Value)
    End Sub

    Private Sub SyncValue13FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar13.Scroll
        GetValue13UpDown().Value = GetValue13TrackBar().Value
        GetValue13Preview().ShowValue(GetValue13TrackBar().Value)
    End Sub

    Private Sub SyncValue14FromTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar14.Scroll
        GetValue14UpDown().Value = GetValue14TrackBar().Value
        GetValue14Preview().ShowValue(GetValue14TrackBar().Value)
    End Sub

#End Region

End Class
