Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'MISC VARIABLES

    Private Sub WriteNumericValues(ByVal sender As Object, ByVal e As EventArgs) Handles button4.Click
        ' Each of the fourteen blocks below follows one pattern. When the block's delta control is
        ' nonzero, the delta is added to a paired base control and clamped to 1..255. The result
        ' is written as a byte at _baseOffset + _entryOffset + k, where k runs from 0 to 13 in
        ' block order, and a 0xFF byte is then written fourteen bytes after that slot.
        Try
            ' All blocks share this one big-endian PatchFile on _filePath, which is closed after
            ' the last block, so every write in this handler goes through the same stream.
            Dim IF4File As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)

            ' Zero is the "no change" value. The whole block, including the 0xFF marker, is
            ' skipped, so an unchanged channel keeps the byte the file already holds.
            If GetNumericUpDown01.Value <> 0 Then

                ' The sum is computed in Decimal and converted to Integer, so fractional control
                ' values are rounded before clamping; for example, base 250 plus delta 10 gives
                ' 260.
                Dim LastNaValue As Integer = Convert.ToInt32(GetPaddingUpDown.Value + GetNumericUpDown01.Value)

                ' The clamp keeps the value storable in one unsigned byte and never zero: 260
                ' becomes 255, and base 5 with delta -10 gives -5, which becomes 1. Without it
                ' CByte would throw on out-of-range values, and the catch would end the remaining
                ' blocks.
                If LastNaValue < 1 Then LastNaValue = 1
                If LastNaValue > 255 Then LastNaValue = 255

                ' Adding in Decimal before converting to Long keeps the two offsets' sum exact.
                ' This block's slot is the first of the fourteen, at offset +0.
                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset))

                ' WriteByte advances the position by one, so after this the writer sits at slot +
                ' 1.
                IF4File.Writer.WriteByte(CByte(LastNaValue))

                With IF4File.Writer
                    ' From slot + 1, skipping 13 lands on slot + 14, the matching entry in a
                    ' second 14-byte run right after the value run. For this block that is +14,
                    ' and for the last block (+13) it is +27.
                    .Position += 13
                End With

                ' 0xFF is written only alongside a changed value, so the marker bytes of unchanged
                ' channels keep their old content.
                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetAmountBox12.Value <> 0 Then

                Dim LastHoValue As Integer = Convert.ToInt32(GetMarginUpDown.Value + GetAmountBox12.Value)

                If LastHoValue < 1 Then LastHoValue = 1
                If LastHoValue > 255 Then LastHoValue = 255

                ' Same pattern with slot +1, so its marker lands at +15.
                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 1)

                IF4File.Writer.WriteByte(CByte(LastHoValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetAmountBox11.Value <> 0 Then

                Dim LastFiValue As Integer = Convert.ToInt32(GetOffsetYUpDown.Value + GetAmountBox11.Value)

                If LastFiValue < 1 Then LastFiValue = 1
                If LastFiValue > 255 Then LastFiValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 2)

                IF4File.Writer.WriteByte(CByte(LastFiValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetAmountBox10.Value <> 0 Then

                Dim LastSeValue As Integer = Convert.ToInt32(GetOffsetXUpDown.Value + GetAmountBox10.Value)

                If LastSeValue < 1 Then LastSeValue = 1
                If LastSeValue > 255 Then LastSeValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 3)

                IF4File.Writer.WriteByte(CByte(LastSeValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetAmountBox09.Value <> 0 Then

                Dim LastJoValue As Integer = Convert.ToInt32(GetDepthUpDown.Value + GetAmountBox09.Value)

                If LastJoValue < 1 Then LastJoValue = 1
                If LastJoValue > 255 Then LastJoValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 4)

                IF4File.Writer.WriteByte(CByte(LastJoValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetAmountBox08.Value <> 0 Then

                Dim LastLkValue As Integer = Convert.ToInt32(GetHeightUpDown.Value + GetAmountBox08.Value)

                If LastLkValue < 1 Then LastLkValue = 1
                If LastLkValue > 255 Then LastLkValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 5)

                IF4File.Writer.WriteByte(CByte(LastLkValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetNumericUpDown02.Value <> 0 Then

                Dim LastLsValue As Integer = Convert.ToInt32(GetWidthUpDown.Value + GetNumericUpDown02.Value)

                If LastLsValue < 1 Then LastLsValue = 1
                If LastLsValue > 255 Then LastLsValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 6)

                IF4File.Writer.WriteByte(CByte(LastLsValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetAmountBox07.Value <> 0 Then

                ' From here the base controls are named per channel, but the slot is still fixed
                ' by the block's place in this sequence: +7 here, with the marker at +21.
                Dim LastLoValue As Integer = Convert.ToInt32(GetChannel08BaseUpDown.Value + GetAmountBox07.Value)

                If LastLoValue < 1 Then LastLoValue = 1
                If LastLoValue > 255 Then LastLoValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 7)

                IF4File.Writer.WriteByte(CByte(LastLoValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetAmountBox06.Value <> 0 Then

                Dim LastNiValue As Integer = Convert.ToInt32(GetChannel09BaseUpDown.Value + GetAmountBox06.Value)

                If LastNiValue < 1 Then LastNiValue = 1
                If LastNiValue > 255 Then LastNiValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 8)

                IF4File.Writer.WriteByte(CByte(LastNiValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetAmountBox05.Value <> 0 Then

                Dim LastTeValue As Integer = Convert.ToInt32(GetChannel10BaseUpDown.Value + GetAmountBox05.Value)

                If LastTeValue < 1 Then LastTeValue = 1
                If LastTeValue > 255 Then LastTeValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 9)

                IF4File.Writer.WriteByte(CByte(LastTeValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetAmountBox04.Value <> 0 Then

                Dim LastElValue As Integer = Convert.ToInt32(GetChannel11BaseUpDown.Value + GetAmountBox04.Value)

                If LastElValue < 1 Then LastElValue = 1
                If LastElValue > 255 Then LastElValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 10)

                IF4File.Writer.WriteByte(CByte(LastElValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetChannel12UpDown.Value <> 0 Then

                Dim LastTwValue As Integer = Convert.ToInt32(GetChannel12BaseUpDown.Value + GetChannel12UpDown.Value)

                If LastTwValue < 1 Then LastTwValue = 1
                If LastTwValue > 255 Then LastTwValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 11)

                IF4File.Writer.WriteByte(CByte(LastTwValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetChannel13UpDown.Value <> 0 Then

                Dim LastThValue As Integer = Convert.ToInt32(GetChannel13BaseUpDown.Value + GetChannel13UpDown.Value)

                If LastThValue < 1 Then LastThValue = 1
                If LastThValue > 255 Then LastThValue = 255

                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 12)

                IF4File.Writer.WriteByte(CByte(LastThValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            If GetChannel14UpDown.Value <> 0 Then

                Dim LastFoValue As Integer = Convert.ToInt32(GetChannel14BaseUpDown.Value + GetChannel14UpDown.Value)

                If LastFoValue < 1 Then LastFoValue = 1
                If LastFoValue > 255 Then LastFoValue = 255

                ' The last slot, +13. Its marker at +27 is the end of the 28-byte area these
                ' blocks can touch.
                IF4File.Writer.Position = CLng(CDec(_baseOffset) + CDec(_entryOffset) + 13)

                IF4File.Writer.WriteByte(CByte(LastFoValue))

                With IF4File.Writer
                    .Position += 13
                End With

                IF4File.Writer.WriteByte(&HFF)

            End If

            IF4File.CloseStream()

        Catch ex As Exception
            ' Any exception in the blocks, such as a failure to open the file or an out-of-range
            ' conversion, lands here and shows one fixed message. Blocks written before the
            ' failure are not rolled back by this handler.
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"))
        End Try
    End Sub

    ''' <summary>
    ''' The fourteen handler pairs below keep each numeric control and its track bar in step. Each
    ''' ValueChanged handler copies the numeric value into the track bar, rounded because
    ''' TrackBar.Value is Integer. A value outside the bar's Minimum..Maximum throws
    ''' ArgumentOutOfRangeException, so each numeric range must fit its bar.
    ''' </summary>
    Private Sub SyncChannel01TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown2.ValueChanged

        GetTrackBar01.Value = Convert.ToInt32(GetNumericUpDown01.Value)

    End Sub


    ''' <summary>
    ''' Scroll fires for user moves of the bar, not for the Value assignment in the partner handler.
    ''' Copying here raises the numeric control's ValueChanged, and the echo back to the bar only
    ''' sets the same value, so the pair does not loop.
    ''' </summary>
    Private Sub SyncChannel01NumericFromTrack(sender As Object, e As EventArgs) Handles TrackBar15.Scroll

        GetNumericUpDown01.Value = GetTrackBar01.Value

    End Sub

    ''' <summary>
    ''' This pair holds the delta that WriteNumericValues adds for slot +1. Whichever of the two
    ''' controls the user moves, both end up with the same value.
    ''' </summary>
    Private Sub SyncChannel02TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown84.ValueChanged

        GetTrackBar02.Value = Convert.ToInt32(GetAmountBox12.Value)

    End Sub


    Private Sub SyncChannel02NumericFromTrack(sender As Object, e As EventArgs) Handles TrackBar16.Scroll

        GetAmountBox12.Value = GetTrackBar02.Value

    End Sub


    Private Sub SyncChannel03TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown85.ValueChanged

        GetLevelTrackBar06.Value = Convert.ToInt32(GetAmountBox11.Value)

    End Sub


    Private Sub SyncChannel03NumericFromTrack(sender As Object, e As EventArgs) Handles trackBar17.Scroll

        GetAmountBox11.Value = GetLevelTrackBar06.Value

    End Sub

    Private Sub SyncChannel04TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown86.ValueChanged

        GetChannel04TrackBar.Value = Convert.ToInt32(GetAmountBox10.Value)

    End Sub


    Private Sub SyncChannel04NumericFromTrack(sender As Object, e As EventArgs) Handles trackBar18.Scroll

        GetAmountBox10.Value = GetChannel04TrackBar.Value

    End Sub

    Private Sub SyncChannel05TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown87.ValueChanged

        GetChannel05TrackBar.Value = Convert.ToInt32(GetAmountBox09.Value)

    End Sub


    Private Sub SyncChannel05NumericFromTrack(sender As Object, e As EventArgs) Handles trackBar19.Scroll

        GetAmountBox09.Value = GetChannel05TrackBar.Value

    End Sub


    Private Sub SyncChannel06TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown88.ValueChanged

        GetLevelTrackBar03.Value = Convert.ToInt32(GetAmountBox08.Value)

    End Sub


    Private Sub SyncChannel06NumericFromTrack(sender As Object, e As EventArgs) Handles trackBar20.Scroll

        GetAmountBox08.Value = GetLevelTrackBar03.Value

    End Sub

    Private Sub SyncChannel07TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown89.ValueChanged

        GetTrackBar08.Value = Convert.ToInt32(GetNumericUpDown02.Value)

    End Sub


    Private Sub SyncChannel07NumericFromTrack(sender As Object, e As EventArgs) Handles trackBar21.Scroll

        GetNumericUpDown02.Value = GetTrackBar08.Value

    End Sub

    Private Sub SyncChannel08TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown90.ValueChanged

        GetLevelTrackBar02.Value = Convert.ToInt32(GetAmountBox07.Value)

    End Sub


    Private Sub SyncChannel08NumericFromTrack(sender As Object, e As EventArgs) Handles trackBar22.Scroll

        GetAmountBox07.Value = GetLevelTrackBar02.Value

    End Sub


    Private Sub SyncChannel09TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown91.ValueChanged

        GetTrackBar07.Value = Convert.ToInt32(GetAmountBox06.Value)

    End Sub


    Private Sub SyncChannel09NumericFromTrack(sender As Object, e As EventArgs) Handles trackBar23.Scroll

        GetAmountBox06.Value = GetTrackBar07.Value

    End Sub

    Private Sub SyncChannel10TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown92.ValueChanged

        GetTrackBar06.Value = Convert.ToInt32(GetAmountBox05.Value)

    End Sub


    Private Sub SyncChannel10NumericFromTrack(sender As Object, e As EventArgs) Handles trackBar24.Scroll

        GetAmountBox05.Value = GetTrackBar06.Value

    End Sub

    ''' <summary>
    ''' This and the following pairs feed slots +10 through +13 of WriteNumericValues, in order.
    ''' </summary>
    Private Sub SyncChannel11TrackFromNumeric(sender As Object, e As EventArgs) Handles NumericUpDown82.ValueChanged

        GetChannel11TrackBar.Value = Convert.ToInt32(GetAmountBox04.Value)

    End Sub


    Private Sub SyncChannel11NumericFromTrack(sender As Object, e As EventArgs) Handles TrackBar25.Scroll

        GetAmountBox04.Value = GetChannel11TrackBar.Value

    End Sub

    Private Sub SyncChannel12TrackFromNumeric(sender As Object, e As EventArgs) Handles NumericUpDown83.ValueChanged

        GetChannel12TrackBar.Value = Convert.ToInt32(GetChannel12UpDown.Value)

    End Sub


    Private Sub SyncChannel12NumericFromTrack(sender As Object, e As EventArgs) Handles TrackBar26.Scroll

        GetChannel12UpDown.Value = GetChannel12TrackBar.Value

    End Sub


    Private Sub SyncChannel13TrackFromNumeric(sender As Object, e As EventArgs) Handles NumericUpDown93.ValueChanged

        GetTrackBar04.Value = Convert.ToInt32(GetChannel13UpDown.Value)

    End Sub


    Private Sub SyncChannel13NumericFromTrack(sender As Object, e As EventArgs) Handles TrackBar27.Scroll

        GetChannel13UpDown.Value = GetTrackBar04.Value

    End Sub

    Private Sub SyncChannel14TrackFromNumeric(sender As Object, e As EventArgs) Handles numericUpDown3.ValueChanged

        GetTrackBar03.Value = Convert.ToInt32(GetChannel14UpDown.Value)

    End Sub


    Private Sub SyncChannel14NumericFromTrack(sender As Object, e As EventArgs) Handles trackBar28.Scroll

        GetChannel14UpDown.Value = GetTrackBar03.Value

    End Sub

    ''' <summary>
    ''' Runs on every CheckedChanged of EnableCheck, both when it is checked and when it is cleared,
    ''' and it never unchecks items. The preset text is compared against decoded literals in order,
    ''' and only the first match selects a list whose items are all set Checked.
    ''' </summary>
    Private Sub CheckItemsByPreset(sender As Object, e As EventArgs) Handles EnableCheck.CheckedChanged

        Dim iCount As Integer
        If GetPresetTextBox.Text = DecodeLiteral("") Then
            ' Iterates by index over the current item count, so an empty list runs zero times.
            For iCount = 0 To GetPresetListA.Items.Count - 1
                GetPresetListA.Items(iCount).Checked = True
            Next
        Else
            If GetPresetTextBox.Text = DecodeLiteral("") Then
                For iCount = 0 To GetPresetListB.Items.Count - 1
                    GetPresetListB.Items(iCount).Checked = True
                Next
            Else
                ' Reached only when the earlier comparisons fail; a match here checks every item
                ' of the third list.
                If GetPresetTextBox.Text = DecodeLiteral("Aōɕ̓ђ") Then
                    For iCount = 0 To GetPresetListC.Items.Count - 1
                        GetPresetListC.Items(iCount).Checked = True
                    Next
                Else
                    If GetPresetTextBox.Text = DecodeLiteral("") Then
                        For iCount = 0 To GetFavoritesList.Items.Count - 1
                            GetFavoritesList.Items(iCount).Checked = True
                        Next
                    Else
                        ' When no earlier literal matches, this last comparison leaves every list
                        ' as it is.
                        If GetPresetTextBox.Text <> DecodeLiteral("@Ńɖ") Then

                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the selected patches in a fixed order: the optional block-range and offset passes,
    ''' then single-byte flags, then checksum updates. This order means the checksums are computed
    ''' over bytes that already include every change.
    ''' </summary>
    Private Sub WriteDeviceClick(sender As Object, e As EventArgs) Handles Button19.Click
        Try
            ' WriteBlockRange catches its own exceptions and shows its own message, so a failure
            ' there does not stop the steps after it.
            If GetBlockRangeCheck.Checked Then
                WriteBlockRange(_filePath)
            End If

            If GetOffsetPatchCheck.Checked Then
                ApplyOffsetPatches(_filePath)
            End If

            ' When WriteBlockRange succeeds, it has closed both its streams before this one is
            ' opened.
            Dim IF4File As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)

            ' Each flag offset is _baseOffset + ListFourValueNN + 264, summed as Double, turned
            ' into a String and parsed back by CULng. For example, _baseOffset 4096 and a list
            ' value of 40 give position 4400, where one signed byte 1 is written.
            If GetCheckH.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue00)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetCheckG.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue01)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetCheckF.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue02)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetCheckE.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue03)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetCheckD.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue04)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetCheckC.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue05)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetCheckB.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue06)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetCheckA.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue07)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetArchiveCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue08)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetBackupCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue09)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetSecureCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue10)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            If GetCaseCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue11)) + 264.0))
                IF4File.Writer.WriteSByte(1)
            End If

            ' The second group writes 0 to the same twelve offsets as the first, in the same order
            ' from ListFourValue00 to ListFourValue11. Because it runs later, when both boxes of a
            ' pair are checked, such as GetCheckH and GetStrictCheck, the byte ends up 0.
            If GetStrictCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue00)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetNotifyCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue01)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetTraceCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue02)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetDebugCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue03)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetLoggingCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue04)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetCompactCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue05)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetResetCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue06)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetShowHiddenCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue07)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetAutoSaveCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue08)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetRequiredCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue09)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetReadOnlyCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue10)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            If GetVisibleCheck.Checked Then
                IF4File.StreamPosition = CULng(CStr(CDbl(_baseOffset) + Convert.ToDouble(CDec(ListFourValue11)) + 264.0))
                IF4File.Writer.WriteSByte(0)
            End If

            ' Closed before the checksum routines, which receive only the path, so this stream is
            ' finished before they work on the file.
            IF4File.CloseStream()

            ' New checksums are computed before the base checksum is updated. In primary mode,
            ' WriteBlockRange may already have changed _baseChecksum.
            ComputeNewChecksums(_filePath)
            UpdateBaseChecksum(_filePath)

            ' Shown only when every step above has completed without throwing.
            MsgBox(DecodeLiteral(""))

        Catch ex As Exception
            ' A failure at any step lands here. Steps already done, including bytes written by
            ' earlier passes, remain as they are.
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"))
        End Try
    End Sub

    ''' <summary>
    ''' Sets every zero byte in a fixed 128-byte range to 1. The range starts at _baseOffset +
    ''' 1148044 in primary mode and at _baseOffset + 2401420 in secondary mode. With neither mode
    ''' set, nothing is read or written, though both streams are still opened and closed.
    ''' </summary>
    Private Sub WriteBlockRange(ByVal fileName As String)
        Try
            Dim IF4File As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)
            ' Two streams on the same path: IF4File only reads and IF43File only writes. Each
            ' position is read once before it may be written, so the reader never needs to see the
            ' writer's changes.
            Dim IF43File As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)

            If IsPrimaryMode Then
                ' The position is kept as a String and parsed on every use. With _baseOffset 0,
                ' the loop covers 1148044 through 1148171.
                Dim CheckPos As String = CStr(CDbl(_baseOffset) + 1148044.0)
                For iCount As Integer = 0 To 127
                    IF4File.StreamPosition = CULng(CheckPos)
                    If IF4File.Reader.ReadSByte() = 0 Then
                        IF43File.StreamPosition = CULng(CheckPos)
                        IF43File.Writer.WriteSByte(1)
                        ' One is added per byte changed, so a pass that finds 5 zero bytes raises
                        ' _baseChecksum by 5. The sum is taken as Long and converted back with
                        ' CUInt, which throws OverflowException past UInteger.MaxValue; the catch
                        ' below then ends the pass.
                        _baseChecksum = CUInt(_baseChecksum + 1L)
                    End If
                    ' Moves to the next byte, so the 128 iterations cover offsets +0 through +127
                    ' from the start.
                    CheckPos = CStr(CDbl(CheckPos) + 1.0)
                Next
            ElseIf IsSecondaryMode Then
                ' Secondary mode covers 2401420 through 2401547 from _baseOffset and writes the
                ' same 1 bytes, but leaves _baseChecksum unchanged.
                Dim CheckPos As String = CStr(CDbl(_baseOffset) + 2401420.0)
                For iCount As Integer = 0 To 127
                    IF4File.StreamPosition = CULng(CheckPos)
                    If IF4File.Reader.ReadSByte() = 0 Then
                        IF43File.StreamPosition = CULng(CheckPos)
                        IF43File.Writer.WriteSByte(1)
                    End If
                    CheckPos = CStr(CDbl(CheckPos) + 1.0)
                Next
            End If

            IF4File.CloseStream()
            IF43File.CloseStream()

        Catch ex As Exception
            ' Errors are reported here and not rethrown, so WriteDeviceClick continues with its
            ' later steps after a failure in this pass.
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"))
        End Try
    End Sub

End Class
