Imports System.IO
Imports Checksums

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Fields"
#End Region

#Region "PsCtrlVisual"
    ''' <summary>
    ''' Extracts the save in secondFilePath into one slot of firstFilePath. It reads the stored
    ''' total, subtracts the checksums of two spans, gathers the data area into a 1,357,720-byte
    ''' buffer, and swaps the byte order of selected ranges. It then hands the buffer and the
    ''' reduced total to WriteSlotData.
    ''' </summary>
    Private Sub PatchSave()
        Try
            Dim PsCtrlVisual As New PatchFile(secondFilePath, PatchFile.EndianType.BigEndian, 0L)

            PsCtrlVisual.Reader.Position = &HC034

            PsCtrlVisual.Reader.ReadUInt32()

            Dim Test() As Byte = New Byte(0 To 1357719) {}

            Dim Taille As UInteger = 0
            Dim temp As Integer = 0
            Dim temp2 As Integer = 0

            'Update Header

            PsCtrlVisual.Reader.Position = 53260

            ' Taille is the stored total at 53260, which is 53248 plus 12. WriteSlotData writes
            ' its new total at slot offset 12, the matching place.
            Taille = PsCtrlVisual.Reader.ReadUInt32

            PsCtrlVisual.Reader.Position = 1426212

            Dim H As ChecksumCalculator = New ChecksumCalculator

            ' The checksums of the 1136-byte span at 1426212 and the 660-byte span at 1423570 are
            ' removed from the total, and WriteSlotData adds back the checksums of the same spans
            ' after rewriting them. If the checksums exceed the stored total, Convert.ToUInt32
            ' receives a negative value and throws, and the Catch shows the error.
            temp = H.ComputeChecksum(PsCtrlVisual.Reader.ReadBytes(1136))


            Taille = Convert.ToUInt32(Taille - temp)

            PsCtrlVisual.Reader.Position = 1423570
            temp2 = H.ComputeChecksum(PsCtrlVisual.Reader.ReadBytes(660))
            Taille = Convert.ToUInt32(Taille - temp2)

            PsCtrlVisual.Reader.Position = 1424220

            ' These two words, at 1424220 and 1424222, decide in WriteSlotData whether fixed
            ' values are written to the matching slot positions.
            number001 = PsCtrlVisual.Reader.ReadInt16
            number002 = PsCtrlVisual.Reader.ReadInt16

            'End Update Header

            PsCtrlVisual.Reader.Position = 53248

            ' The data area is read in two parts around a 16,384-byte gap: 692,224 bytes from
            ' 53248, then 665,496 bytes from 761,856. Together they fill Test exactly. Dropping
            ' the gap shifts the later data by 69,632, so file offset 1423570 becomes buffer
            ' offset 1353938.
            Dim TempData = PsCtrlVisual.Reader.ReadBytes(692224, PatchFile.EndianType.Little)
            PsCtrlVisual.Reader.Position += 16384
            Dim TempData1 = PsCtrlVisual.Reader.ReadBytes(665496, PatchFile.EndianType.Little)

            TempData.CopyTo(Test, 0)
            TempData1.CopyTo(Test, 692224)

            PsCtrlVisual.CloseStream()

            ' Array.Reverse over two bytes swaps the bytes of one 16-bit word. The eight ranges
            ' alternate between 131,072 bytes (65,536 words, such as 755572 to 886643) and 16,384
            ' bytes (8,192 words). Each loop bound is the last word's first byte, so the final
            ' pair is included.
            For CurrentPosition = 755572 To 886642 Step +2
                Array.Reverse(Test, CurrentPosition, 2)
            Next

            For CurrentPosition = 887688 To 904070 Step +2
                Array.Reverse(Test, CurrentPosition, 2)
            Next

            For CurrentPosition = 905100 To 1036170 Step +2
                Array.Reverse(Test, CurrentPosition, 2)
            Next

            For CurrentPosition = 1037216 To 1053598 Step +2
                Array.Reverse(Test, CurrentPosition, 2)
            Next

            For CurrentPosition = 1054628 To 1185698 Step +2
                Array.Reverse(Test, CurrentPosition, 2)
            Next

            For CurrentPosition = 1186744 To 1203126 Step +2
                Array.Reverse(Test, CurrentPosition, 2)
            Next

            For CurrentPosition = 1204156 To 1335226 Step +2
                Array.Reverse(Test, CurrentPosition, 2)
            Next

            For CurrentPosition = 1336272 To 1352654 Step +2
                Array.Reverse(Test, CurrentPosition, 2)
            Next

            ' The save happens only when GetLabel4 does not yet hold the literal and the user
            ' confirms the overwrite. After a save the label is set to that literal, so a repeated
            ' call reports that nothing was saved until the label changes.
            If GetLabel4().Text <> DecodeLiteral("Mĭɀ") Then
                If MsgBox("Attention !!! Vous avez déjà fait une sauvegarde de données pour l'importer dans la slot " & GetLabel5().Text & ", elle va être écrasé, Voulez vous écraser la sauvegarde ?!" & GetLabel4().Text, vbQuestion & vbYesNo, "Sauvegarde") = vbYes Then

                    WriteSlotData(firstFilePath, Test, Taille)

                    GetLabel4().Text = DecodeLiteral("Mĭɀ")
                Else
                    MsgBox("Aucune sauvegarde effectué...")
                    Exit Sub
                End If
            Else
                MsgBox("Aucune sauvegarde effectué...")
                Exit Sub
            End If


            MsgBox("Sauvegarde effectué avec succès !")

            ' LoadSlotFileEntries rereads firstFilePath so the list shows the written slot.
            LoadSlotFileEntries(firstFilePath)

        Catch ex As Exception

            MsgBox(ex.Message.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Writes the buffer into slot selectedIndex of File, whose slots lie &amp;H3B4C818
    ''' (62,179,352) bytes apart, then sets fixed words and the new total. PsVisuW writes to the
    ''' file, while PsVisu reads it back for the checksums.
    ''' </summary>
    Private Sub WriteSlotData(ByVal File As String, ByVal slotData() As Byte, ByVal Taille As UInteger)
        Dim PsVisu As New PatchFile(File, PatchFile.EndianType.BigEndian, 0L)
        Dim PsVisuW As New PatchFile(File, PatchFile.EndianType.Little, 0L)

        ' ReadBuffer holds 1985 zero bytes, of which 1984 are written as a gap inside the slot
        ' data.
        Dim ReadBuffer(0 To 1984) As Byte

        ' For example, selectedIndex 1 starts at 62,179,352, so the words at slot offset 1353938
        ' land at absolute offset 63,533,290.
        PsVisuW.StreamPosition = CStr(0 + (CDec(selectedIndex) * &H3B4C818))


        ' The arguments split the 1,357,720-byte buffer at 1,354,856, leaving 2,864 bytes for
        ' after the gap. Buffer positions past the split therefore land 1984 bytes later, so
        ' buffer offset 1,356,580 lands at slot offset 1,358,564, where the 1136-byte checksum
        ' below reads.
        PsVisuW.Writer.WriteBlock(slotData, 1354856)

        PsVisuW.Writer.WriteBlock(ReadBuffer, 1984)

        PsVisuW.Writer.WriteBlock(slotData, 1354856, 2864)

        PsVisuW.FlushStream()

        PsVisuW.SwapEndian()

        ' These four fixed words start the 660-byte span that is summed below, so they count in
        ' the new total.
        PsVisuW.StreamPosition = CStr(1353938 + (CDec(selectedIndex) * &H3B4C818))

        PsVisuW.Writer.WriteInt16(4001)

        PsVisuW.Writer.WriteInt16(4011)

        PsVisuW.Writer.WriteInt16(4041)

        PsVisuW.Writer.WriteInt16(4061)


        ' The words read from 1424220 and 1424222 sit at slot offsets 1354588 and 1354590 once the
        ' 69,632 shift is removed. A first word of 254 (&HFE) writes 551. A second word of 1000 or
        ' more, or of exactly 282 (&H11A), writes 255.
        If number001 = &HFE Then

            PsVisuW.StreamPosition = CStr(1354588 + (CDec(selectedIndex) * &H3B4C818))

            PsVisuW.Writer.WriteInt16(551)

        End If

        If number002 >= 1000 Then

            PsVisuW.StreamPosition = CStr(1354590 + (CDec(selectedIndex) * &H3B4C818))

            PsVisuW.Writer.WriteInt16(255)

        ElseIf number002 = &H11A Then

            PsVisuW.StreamPosition = CStr(1354590 + (CDec(selectedIndex) * &H3B4C818))

            PsVisuW.Writer.WriteInt16(255)

        End If

        ' The writes are flushed before the checksum reads below, which cover the words just
        ' written.
        PsVisuW.FlushStream()

        PsVisu.StreamPosition = CStr(1358564 + (CDec(selectedIndex) * &H3B4C818))

        Dim temp As UInteger = 0

        Dim temp2 As ChecksumCalculator = New ChecksumCalculator

        temp = temp2.ComputeChecksum(PsVisu.Reader.ReadBytes(1136))

        ' The new total is the stored total minus the old span checksums plus the new ones. It is
        ' written at slot offsets 12, 1358560 and 1359700, and the last write ends at 1,359,704,
        ' which is 1,357,720 plus 1,984.
        temp = Convert.ToUInt32(temp + Taille)

        PsVisu.StreamPosition = CStr(1353938 + (CDec(selectedIndex) * &H3B4C818))

        Dim GetTailleOut As UInteger = 0

        GetTailleOut = temp2.ComputeChecksum(PsVisu.Reader.ReadBytes(660))

        temp = Convert.ToUInt32(temp + GetTailleOut)

        'Write Taille Total
        PsVisuW.StreamPosition = CStr(12 + (CDec(selectedIndex) * &H3B4C818))
        PsVisuW.Writer.WriteUInt32(temp)

        PsVisuW.StreamPosition = CStr(1358560 + (CDec(selectedIndex) * &H3B4C818))
        PsVisuW.Writer.WriteUInt32(temp)

        PsVisuW.StreamPosition = CStr(1359700 + (CDec(selectedIndex) * &H3B4C818))
        PsVisuW.Writer.WriteUInt32(temp)

        PsVisuW.CloseStream()
        PsVisu.CloseStream()

    End Sub

    ''' <summary>
    ''' Button23 calls RestoreSlot in primary mode and ImportSlot in secondary mode.
    ''' </summary>
    Private Sub HandleSlotAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click


        If IsPrimaryMode Then
            RestoreSlot()
        ElseIf IsSecondaryMode Then
            ImportSlot()
        End If
    End Sub

    ''' <summary>
    ''' Zeroes a one-byte value in the slot's own data file and lowers the stored total by that
    ''' value. It then writes the total and a zero byte into the selected slot of _filePath and
    ''' refreshes its checksums.
    ''' </summary>
    Private Sub RestoreSlot()


        Dim slotText As String = _slotIndex

        ' ImportPage uses the same prefix literal, so both build the same file name for the same
        ' index.
        If _slotIndex <= 9 Then
            slotText = DecodeLiteral("1") & _slotIndex
        End If

        Dim PathPmInput As String = _filePath.Replace(Path.DirectorySeparatorChar & "Export", "") & slotText

        If File.Exists(PathPmInput) Then

            Dim PM360GX1360 As New PatchFile(PathPmInput, PatchFile.EndianType.BigEndian, 0L)
            Dim PM360GX1360w As New PatchFile(PathPmInput, PatchFile.EndianType.BigEndian, 0L)

            Dim BatteH As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)
            Dim BatteHw As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)

            ' The prompt requires a selected row in GetListView32.
            If MsgBox("Voulez vous importer votre " & _slotIndex & DecodeLiteral("!") & GetListView32().SelectedItems.Item(0).SubItems(1).Text, vbQuestion & vbYesNo, "Importer Alpha/Gamma") = vbYes Then


                Dim TailleTotal As UInteger = 0
                Dim Tmptaille As UInteger = 0


                ' Offsets follow PatchSave's single-slot layout. Before the gap they sit 53,248
                ' above the slot offsets ImportSlot uses (53260 against 12). Past the gap the
                ' distance is 67,648 (1427249 against 1359601).
                PM360GX1360.Reader.Position = 53260

                TailleTotal = PM360GX1360.Reader.ReadUInt32()

                PM360GX1360.Reader.Position = 1427249

                Tmptaille = PM360GX1360.Reader.ReadSByte

                ' For example, a total of 5000 with a byte of 3 becomes 4997, and all three total
                ' copies then hold 4997.
                TailleTotal = TailleTotal - Tmptaille

                PM360GX1360.CloseStream()

                PM360GX1360w.StreamPosition = 1427249
                PM360GX1360w.Writer.WriteByte(0)           'Clean DataMods

                PM360GX1360w.StreamPosition = 53260
                PM360GX1360w.Writer.WriteUInt32(TailleTotal)

                PM360GX1360w.StreamPosition = 1426208
                PM360GX1360w.Writer.WriteUInt32(TailleTotal)

                PM360GX1360w.StreamPosition = 1427348
                PM360GX1360w.Writer.WriteUInt32(TailleTotal)

                PM360GX1360w.CloseStream()

                ' The slot entry gets the total at +1808 and a zero byte at +1877, 69 bytes
                ' further on. ImportSlot keeps the same 69-byte spacing at +3792 and +3861.
                BatteHw.StreamPosition = CStr(CDbl(_baseOffset) + CDec(_offsetStep) + 1808)
                BatteHw.Writer.WriteUInt32(TailleTotal)

                BatteHw.StreamPosition = CStr(CDbl(_baseOffset) + CDec(_offsetStep) + 1877)
                BatteHw.Writer.WriteByte(0)

                BatteHw.CloseStream()

                ComputeNewChecksums(_filePath)

            End If
            BatteH.CloseStream()
        Else
            MsgBox("Aucune Data dans cette postion (" & slotText & ")", vbExclamation)
        End If
    End Sub

    ''' <summary>
    ''' Performs the same clean-up as RestoreSlot, but in one shared data file. There, slot
    ''' _slotIndex starts at _slotIndex times 62,179,352, the layout WriteSlotData writes.
    ''' </summary>
    Private Sub ImportSlot()

        Dim PathPmInput As String = _filePath.Replace(Path.DirectorySeparatorChar & "Export", "")

        If File.Exists(PathPmInput) Then

            Dim PM360GX1360 As New PatchFile(PathPmInput, PatchFile.EndianType.BigEndian, 0L)
            Dim PM360GX1360w As New PatchFile(PathPmInput, PatchFile.EndianType.BigEndian, 0L)

            Dim BatteH As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)
            Dim BatteHw As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)

            If MsgBox("Voulez vous importer votre " & _slotIndex & DecodeLiteral("!") & GetListView32().SelectedItems.Item(0).SubItems(1).Text, vbQuestion & vbYesNo, "Importer Alpha/Gamma") = vbYes Then

                Dim TailleTotal As UInteger = 0
                Dim Tmptaille As UInteger = 0

                PM360GX1360.Reader.Position = CStr(12 + (CDec(_slotIndex) * &H3B4C818))

                TailleTotal = PM360GX1360.Reader.ReadUInt32()

                PM360GX1360.Reader.Position = CStr(1359601 + (CDec(_slotIndex) * &H3B4C818))

                Tmptaille = PM360GX1360.Reader.ReadSByte

                TailleTotal = TailleTotal - Tmptaille

                PM360GX1360.CloseStream()

                'Clean DataMods
                PM360GX1360w.StreamPosition = CStr(1359601 + (CDec(_slotIndex) * &H3B4C818))
                PM360GX1360w.Writer.WriteByte(0)

                PM360GX1360w.StreamPosition = CStr(12 + (CDec(_slotIndex) * &H3B4C818))
                PM360GX1360w.Writer.WriteUInt32(TailleTotal)

                PM360GX1360w.StreamPosition = CStr(1358560 + (CDec(_slotIndex) * &H3B4C818))
                PM360GX1360w.Writer.WriteUInt32(TailleTotal)

                PM360GX1360w.StreamPosition = CStr(1359700 + (CDec(_slotIndex) * &H3B4C818))
                PM360GX1360w.Writer.WriteUInt32(TailleTotal)

                PM360GX1360w.CloseStream()

                BatteHw.StreamPosition = CStr(CDbl(_baseOffset) + CDec(_offsetStep) + 3792)
                BatteHw.Writer.WriteUInt32(TailleTotal)

                BatteHw.StreamPosition = CStr(CDbl(_baseOffset) + CDec(_offsetStep) + 3861)
                BatteHw.Writer.WriteByte(0)

                BatteHw.CloseStream()

                ComputeNewChecksums(_filePath)

            End If
            BatteH.CloseStream()
        Else
            MsgBox("Aucune Data dans cette postion", vbExclamation)
        End If

    End Sub


    ''' <summary>
    ''' Returns the chosen path, or Nothing when the dialog is cancelled.
    ''' </summary>
    Private Function PickFile() As String
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Filter = "BDAT Files (.BDAT)|*.bdat"
        openFileDialog1.Title = "Please Select Bdat File"
        openFileDialog1.FileName = "BDAT"

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            Return openFileDialog1.FileName
        End If

        Return Nothing
    End Function

    Private Sub ImportPage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click

        selectedFile = PickFile()

        ' The prompt requires a selected row in GetListView3. In VB, Nothing and an empty string
        ' compare equal, so either skips the import, though the completion message and
        ' FillDumpList still run.
        If MsgBox("Importer: Slot " & GetListView3().SelectedItems(0).Index, vbQuestion & vbYesNo, "importer !") = MsgBoxResult.Yes Then
            If selectedFile <> Nothing Then

                Dim PM360GX = New PatchFile(selectedFile, PatchFile.EndianType.BigEndian, 0L)

                Dim TmpByte(0 To 127) As Byte
                Dim m As Integer
                Dim m1 As Integer
                Dim m2 As Integer
                Dim m3 As Integer
                Dim m4 As Integer
                ' This is the ExportSlot header layout at 53252 (&HD004): 56 bytes, 8 skipped, 72
                ' bytes ending at 53388, 2 skipped, then five 16-bit words at 53390 to 53399.
                PM360GX.StreamPosition = &HD004

                Dim temp = PM360GX.Reader.ReadBytes(56, PatchFile.EndianType.Little)

                PM360GX.StreamPosition += &H8

                Dim temp2 = PM360GX.Reader.ReadBytes(72, PatchFile.EndianType.Little)

                PM360GX.StreamPosition += &H2

                m = PM360GX.Reader.ReadUInt16

                m1 = PM360GX.Reader.ReadUInt16

                m2 = PM360GX.Reader.ReadUInt16

                m3 = PM360GX.Reader.ReadUInt16

                m4 = PM360GX.Reader.ReadUInt16

                temp.CopyTo(TmpByte, 0)
                temp2.CopyTo(TmpByte, &H38)

                PM360GX.CloseStream()

                ' WriteHeader's third parameter is value5, so m2 is written last, after m3 and m4.
                WriteHeader(TmpByte, m, m1, m2, m3, m4)

                ComputeNewChecksums(_filePath)
                Dim SuffixeOutput As String = ""

                If saveRecordIndex <= 9 Then
                    SuffixeOutput = DecodeLiteral("1") & saveRecordIndex
                Else
                    SuffixeOutput = saveRecordIndex
                End If

                Dim dir2Out As String = _filePath.Replace(Path.DirectorySeparatorChar & "Export", "") & SuffixeOutput
                Dim PmOutvar As String = selectedFile

                If File.Exists(PmOutvar) Then


                    ' The existing file is deleted first because File.Copy without the overwrite
                    ' flag fails on an existing destination.
                    If Not File.Exists(dir2Out) Then
                        File.Copy(PmOutvar, dir2Out)
                        WriteOffsets(dir2Out)
                    Else
                        File.Delete(dir2Out)
                        File.Copy(PmOutvar, dir2Out)
                        WriteOffsets(dir2Out)
                    End If

                End If

            End If

            MsgBox("Import Terminer", 64)
            FillDumpList(_filePath)
        End If
    End Sub

    ''' <summary>
    ''' Stores the index of the first selected row of GetListView3 in saveRecordIndex. With no
    ''' selection among rows 0 to 49 it exits and keeps the previous index, and the list needs at
    ''' least 50 rows.
    ''' </summary>
    Private Sub UpdateSelectedPage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listView3.SelectedIndexChanged
        Dim I As Integer = 0

        While Not GetListView3().Items.Item(I).Selected
            I += 1
            If I > 49 Then Exit Sub
        End While
        saveRecordIndex = I
    End Sub

    ''' <summary>
    ''' Performs the same scan over GetListView2, storing exportRecordIndex and showing that row's
    ''' name column in GetTextBox2.
    ''' </summary>
    Private Sub UpdateSelectedSlot(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listView6.SelectedIndexChanged
        Dim I As Integer = 0

        While Not GetListView2().Items.Item(I).Selected
            I += 1
            If I > 49 Then Exit Sub
        End While
        exportRecordIndex = I

        GetTextBox2().Text = GetListView2().Items.Item(I).SubItems(1).Text
    End Sub

    ''' <summary>
    ''' Record saveRecordIndex starts at _baseOffset + 295072 + index × 204 (&amp;HCC), so record 3
    ''' starts 295,684 bytes past _baseOffset. The 128 name bytes are followed by 64 skipped bytes,
    ''' which puts the five words at record bytes 192 to 201.
    ''' </summary>
    Public Sub WriteHeader(ByVal nameBytes() As Byte, ByVal value1 As Integer, ByVal value2 As Integer, ByVal value5 As Integer, ByVal value3 As Integer, ByVal value4 As Integer)

        Dim Bqw5 = New PatchFile(_filePath, PatchFile.EndianType.Little, 0L)

        Bqw5.StreamPosition = CStr(CDbl(_baseOffset) + 295072 + (CDec(saveRecordIndex) * &HCC))
        Bqw5.Writer.WriteBytes(nameBytes)

        Bqw5.StreamPosition += &H40

        ' The words are written after the byte-order switch, whereas the name bytes are written
        ' before it.
        Bqw5.SwapEndian()
        Bqw5.FlushStream()

        Bqw5.Writer.WriteUInt16(value1)
        Bqw5.Writer.WriteUInt16(value2)
        Bqw5.Writer.WriteUInt16(value3)
        Bqw5.Writer.WriteUInt16(value4)
        Bqw5.Writer.WriteUInt16(value5)

        Bqw5.CloseStream()

    End Sub

    ''' <summary>
    ''' Lists the records of a picked file and keeps its path in selectedFile for ExportSlot.
    ''' </summary>
    Private Sub BrowseAndLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
        selectedFile = PickLoadFile()
        If selectedFile <> Nothing Then
            FillSlotList(selectedFile, GetListView2())
        End If
    End Sub


    ''' <summary>
    ''' Records lie 626,760 bytes (&amp;H99048) apart, starting at 0. For each of the 50 records, a
    ''' zero Int32 at record offset 4 marks it empty and adds a placeholder row.
    ''' </summary>
    Private Sub FillSlotList(ByVal File As String, ByVal lstPmSlot As System.Windows.Forms.ListView)


        Dim Pm = New PatchFile(File, PatchFile.EndianType.BigEndian, 0L)

        ' The list is cleared first so that Items(I) is the row just added.
        lstPmSlot.Items.Clear()


        Dim Start As UInteger = &H4
        Dim AddBy As Integer = &H40

        For I = 0 To 49

            ' For example, record 2 is checked at 4 + 2 × 626,760 = 1,253,524.
            Pm.StreamPosition = CStr(Start + (CDec(I) * &H99048))

            If Pm.Reader.ReadInt32 = &H0 Then

                lstPmSlot.Items.Add(DecodeLiteral(","))
                lstPmSlot.Items(I).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))

            Else

                ' After the 4-byte read the position is at record offset 8, and skipping 64 bytes
                ' reaches offset 72, where up to 30 ASCII characters of the name are read.
                Pm.StreamPosition += AddBy

                lstPmSlot.Items.Add(CStr(I))
                lstPmSlot.Items(I).SubItems.Add(Pm.Reader.ReadAsciiString(30))

            End If

        Next
        Pm.CloseStream()

    End Sub

    Private Function PickLoadFile() As String
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Filter = "BDAT Files (.BDAT)|*.bdat|TXT File|*.TXT"
        openFileDialog1.Title = "Please Select Bdat file"
        openFileDialog1.FileName = "BDAT.bdat"

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            Return openFileDialog1.FileName
        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' Passes record exportRecordIndex of selectedFile to WritePatch as its 128 header bytes, five
    ''' words and the whole record. The prompt needs selected rows in both GetListView2 and
    ''' GetListView3.
    ''' </summary>
    Private Sub ExportSlot(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button7.Click
        If MsgBox("Importer: Slot " & GetListView2().SelectedItems(0).Index & " -> " & GetListView3().SelectedItems(0).Index, vbQuestion & vbYesNo, "File choisi!") = MsgBoxResult.Yes Then

            If selectedFile <> Nothing Then

                Dim Pm = New PatchFile(selectedFile, PatchFile.EndianType.BigEndian, 0L)

                Dim Databytes(0 To 127) As Byte
                ' The record offsets are the same as in ImportPage: bytes 4 to 59, 68 to 139, then
                ' the words at 142 to 151.
                Pm.StreamPosition = CStr(&H4 + (CDec(exportRecordIndex) * &H99048))

                Dim temp = Pm.Reader.ReadBytes(56, PatchFile.EndianType.Little)

                Pm.StreamPosition += &H8

                Dim temp2 = Pm.Reader.ReadBytes(72, PatchFile.EndianType.Little)

                Pm.StreamPosition += &H2

                Dim word1 = CInt(Pm.Reader.ReadUInt16)
                Dim word2 = CInt(Pm.Reader.ReadUInt16)
                Dim word3 = CInt(Pm.Reader.ReadUInt16)
                Dim word4 = CInt(Pm.Reader.ReadUInt16)
                Dim word5 = CInt(Pm.Reader.ReadUInt16)

                temp.CopyTo(Databytes, 0)
                temp2.CopyTo(Databytes, 56)

                Dim Datab(0 To 626759) As Byte

                'Read
                Pm.StreamPosition = CStr(&H0 + (CDec(exportRecordIndex) * &H99048))

                ' The full 626,760-byte record is read from its start.
                Datab = Pm.Reader.ReadBytes(626760, PatchFile.EndianType.Little)

                Pm.CloseStream()

                WritePatch(Databytes, Datab, word1, word2, word3, word4, word5)
            End If
        End If
    End Sub

#End Region

End Class
