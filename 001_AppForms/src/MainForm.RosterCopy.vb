Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region
#Region "Radios & Buttons"
    ''' <summary>
    ''' When GetRadioButton12 is checked, hides groups 3 and 4, shows groups 6 and 7 and disables
    ''' four buttons; unchecking leaves the layout as it is.
    ''' </summary>
    Private Sub ShowPatchPanels(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton5.CheckedChanged
        If GetRadioButton12().Checked = True Then
            GetGroupBox3().SendToBack()
            GetGroupBox3().Visible = False
            GetGroupBox4().SendToBack()
            GetGroupBox4().Visible = False

            GetGroupBox6().Visible = True
            GetGroupBox6().BringToFront()
            GetGroupBox7().Visible = True
            GetGroupBox7().BringToFront()

            GetButton8().Enabled = False
            GetButton72().Enabled = False
            GetButton62().Enabled = False
            GetButton52().Enabled = False
        End If
    End Sub

    Private Sub OnSelectFirstFileClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' A cancelled dialog returns Nothing, so cancelling also clears an earlier selection,
        ' which OnPatchClick then rejects.
        firstFilePath = ShowFirstFileDialog()
        If Not (firstFilePath = Nothing) Then
            LoadSlotFileEntries(firstFilePath)
            GetButton4().BackColor = Color.Green
        Else
            GetButton4().BackColor = Color.Transparent
        End If
    End Sub

    Private Sub OnSelectSecondFileClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        secondFilePath = ShowSecondFileDialog()
        If Not (secondFilePath = Nothing) Then
            Dim fileName As String
            fileName = System.IO.Path.GetFileName(secondFilePath)
            ' The file name goes to Label4 in the first mode and Label5 in the second, the
            ' opposite label from the one OnListItemsSelected fills, so each label shows source or
            ' target by direction.
            If GetRadioButton1().Checked Then
                GetLabel4().Text = fileName
            ElseIf GetRadioButton2().Checked Then
                GetLabel5().Text = fileName
            End If
            GetButton3().BackColor = Color.Green
        Else
            GetButton3().BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Both mode handlers set Label6 to the same decoded text.
    ''' </summary>
    Private Sub OnFirstModeChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If GetRadioButton1().Checked Then
            GetLabel6().Text = DecodeLiteral("RosterSelect")
        End If
    End Sub

    Private Sub OnSecondModeChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        If GetRadioButton2().Checked Then
            GetLabel6().Text = DecodeLiteral("RosterSelect")
        End If
    End Sub

    Private Function ShowFirstFileDialog() As String
        Dim dialog As New OpenFileDialog
        dialog.Filter = DecodeLiteral("")
        dialog.Title = DecodeLiteral("")
        dialog.FileName = DecodeLiteral("")
        If dialog.ShowDialog() = DialogResult.OK Then
            firstFilePath = Nothing
            Return dialog.FileName
        Else
            Return Nothing
        End If
    End Function

    Private Function ShowSecondFileDialog() As String
        Dim dialog As New OpenFileDialog
        dialog.Filter = DecodeLiteral("")
        dialog.Title = DecodeLiteral("")
        dialog.FileName = DecodeLiteral("")
        If dialog.ShowDialog() = DialogResult.OK Then
            secondFilePath = Nothing
            Return dialog.FileName
        Else
            Return Nothing
        End If
    End Function

    Private Sub OnListItemsSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView9.SelectedIndexChanged
        ' Positions 0 to 49 are indexed directly, so the list must hold at least 50 items; the
        ' loop doesn't stop at a match, so with several items selected the last one sets
        ' selectedIndex.
        For index As Integer = 0 To 49
            If GetListView1().Items(index).Selected Then
                selectedIndex = GetListView1().Items(index).Index
                If GetRadioButton1().Checked Then
                    GetLabel5().Text = GetListView1().Items(index).Text & DecodeLiteral("RosterQ10") & GetListView1().Items(index).SubItems(1).Text
                ElseIf GetRadioButton2().Checked Then
                    GetLabel4().Text = GetListView1().Items(index).Text & DecodeLiteral("RosterQ20") & GetListView1().Items(index).SubItems(1).Text
                End If
            End If
        Next
    End Sub
#End Region
#Region "Replace Asset Routines"
    Private Sub OnPatchClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' Checks run in order: first path, second path, then the mode; with neither mode checked
        ' nothing happens.
        If firstFilePath = Nothing Then
            MsgBox(DecodeLiteral("Utilities_CustomRosterBackgrounds_MSG5"))
            Exit Sub
        ElseIf secondFilePath = Nothing Then
            MsgBox(DecodeLiteral("Utilities_CustomRosterBackgrounds_MSG6"))
            Exit Sub
        ElseIf GetRadioButton1().Checked Then
            ApplyPatchToFirstFile()
            Exit Sub
        ElseIf GetRadioButton2().Checked Then
            PatchSave()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Builds a 1357720-byte buffer from record selectedIndex of the first file, swaps byte pairs
    ''' in eight ranges, and after confirmation writes it with an adjusted length into the second
    ''' file. Any exception closes the source stream if it was opened and shows the exception
    ''' message.
    ''' </summary>
    Private Sub ApplyPatchToFirstFile()
        Dim myASMOD As PatchFile = Nothing
        Try
            myASMOD = New PatchFile(firstFilePath, PatchFile.EndianType.BigEndian, 0)

            Dim sourcebuf(1357719) As Byte
            Dim maxlenbak As UInteger = 0
            Dim shiftvalue As Integer = 0

            ' Records are &H3B4C818 bytes apart; the UInt32 at byte 12 of the record is read
            ' first, then the stream goes back to the record start.
            myASMOD.Reader.Position = CStr(12 + (CDec(selectedIndex) * &H3B4C818))
            maxlenbak = myASMOD.Reader.ReadUInt32()
            myASMOD.Reader.Position = CStr(0 + (CDec(selectedIndex) * &H3B4C818))
            ' Three sequential reads follow: &H14AC68 bytes for the buffer, &H7C0 bytes that only
            ' feed the checksum, and &HB30 bytes appended after the first part; &H14AC68 + &HB30
            ' equals the 1357720-byte buffer.
            Dim tmpbuf2 As Byte() = myASMOD.Reader.ReadBytes(&H14AC68, PatchFile.EndianType.Little)
            Dim converter As New Checksums.ChecksumCalculator
            shiftvalue = converter.ComputeChecksum(myASMOD.Reader.ReadBytes(&H7C0))
            ' The stored length is reduced by the checksum of the 1984-byte block, and this value
            ' is what WriteSecondFileData stores in three places.
            maxlenbak = maxlenbak - shiftvalue
            Dim tmpbuf3 As Byte() = myASMOD.Reader.ReadBytes(&HB30, PatchFile.EndianType.Little)

            myASMOD.CloseStream()

            'Fix buffer
            tmpbuf2.CopyTo(sourcebuf, 0)
            tmpbuf3.CopyTo(sourcebuf, &H14AC68)

            ' Eight ranges alternate between &H20000 and &H4000 bytes, separated by untouched gaps
            ' of &H414 and &H404 bytes; each loop runs while the pair start is at most its end
            ' value, so the last pair starts exactly there. All ranges end before &H14AC68, so the
            ' appended &HB30 bytes are never swapped.
            Dim buf2fix As Integer = (&HB8774 + 0)
            Do Until buf2fix > (&HD8772 + 0)
                Array.Reverse(sourcebuf, buf2fix, &H2)
                buf2fix = buf2fix + &H2
            Loop

            buf2fix = (&HD8B88 + 0)
            Do Until buf2fix > (&HDCB86 + 0)
                Array.Reverse(sourcebuf, buf2fix, &H2)
                buf2fix = buf2fix + &H2
            Loop

            buf2fix = (&HDCF8C + 0)
            Do Until buf2fix > (&HFCF8A + 0)
                Array.Reverse(sourcebuf, buf2fix, &H2)
                buf2fix = buf2fix + &H2
            Loop

            buf2fix = (&HFD3A0 + 0)
            Do Until buf2fix > (&H10139E + 0)
                Array.Reverse(sourcebuf, buf2fix, &H2)
                buf2fix = buf2fix + &H2
            Loop

            buf2fix = (&H1017A4 + 0)
            Do Until buf2fix > (&H1217A2 + 0)
                Array.Reverse(sourcebuf, buf2fix, &H2)
                buf2fix = buf2fix + &H2
            Loop

            buf2fix = (&H121BB8 + 0)
            Do Until buf2fix > (&H125BB6 + 0)
                Array.Reverse(sourcebuf, buf2fix, &H2)
                buf2fix = buf2fix + &H2
            Loop

            buf2fix = (&H125FBC + 0)
            Do Until buf2fix > (&H145FBA + 0)
                Array.Reverse(sourcebuf, buf2fix, &H2)
                buf2fix = buf2fix + &H2
            Loop

            buf2fix = (&H1463D0 + 0)
            Do Until buf2fix > (&H14A3CE + 0)
                Array.Reverse(sourcebuf, buf2fix, &H2)
                buf2fix = buf2fix + &H2
            Loop

            ' If Label5 still shows this decoded text, the method stops before asking and writes
            ' nothing.
            If GetLabel5().Text = DecodeLiteral("RosterQ30") Then
                MsgBox(DecodeLiteral("Utilities_CustomRosterBackgrounds_MSG5"))
                Exit Sub
            ElseIf MsgBox(DecodeLiteral("RosterQ40") & GetLabel5().Text & DecodeLiteral("RosterQ50") & GetLabel4().Text, CInt(CStr(32) & CStr(4)), DecodeLiteral("RosterTitle")) = MsgBoxResult.Yes Then
                WriteSecondFileData(secondFilePath, sourcebuf, maxlenbak)
            Else
                MsgBox(DecodeLiteral("Utilities_CustomRosterBackgrounds_MSG7"))
                Exit Sub
            End If
            MsgBox(DecodeLiteral("Utilities_CustomRosterBackgrounds_MSG8"))
        Catch ex As Exception
            If myASMOD IsNot Nothing Then myASMOD.CloseStream()
            MsgBox(ex.Message.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Writes buf as two chunks with a &amp;H4000-byte gap: &amp;HA9000 bytes at &amp;HD000, then a
    ''' second call given &amp;HA9000 and &amp;HA2798, whose sum equals the buffer length
    ''' &amp;H14B798. After switching byte order the length goes to three fixed offsets, and the
    ''' stream closes even if a write throws.
    ''' </summary>
    Private Sub WriteSecondFileData(ByVal baseFile As String, ByVal buf As Byte(), ByVal len As UInteger)
        Dim Mylittle As New PatchFile(baseFile, PatchFile.EndianType.Little, 0)
        Try
            Mylittle.StreamPosition = &HD000
            Mylittle.Writer.WriteBytes(buf, &HA9000)

            Mylittle.StreamPosition += &H4000
            Mylittle.Writer.WriteBytes(buf, &HA9000, &HA2798)

            Mylittle.SwapEndian()

            ' &HD00C is 12 bytes into the first chunk, the same offset the length was read from in
            ' the source record; &H15C794 + 4 equals &HD000 + &HA9000 + &H4000 + &HA2798.
            Mylittle.StreamPosition = &HD00C
            Mylittle.Writer.WriteUInt32(len)
            Mylittle.StreamPosition = &H15C320
            Mylittle.Writer.WriteUInt32(len)
            Mylittle.StreamPosition = &H15C794
            Mylittle.Writer.WriteUInt32(len)
        Finally
            Mylittle.CloseStream()
        End Try
    End Sub
#End Region
End Class
