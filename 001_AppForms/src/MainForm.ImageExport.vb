Imports Checksums
Imports Support.Xml.c

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for an output folder, then for each checked box writes one file named after that box's
    ''' text. Each file holds a template header in its first 128 bytes, followed by one fixed-length
    ''' segment read from the source file. Every segment is read from the same open PatchFile, and
    ''' each read moves the reader's position.
    ''' </summary>
    Private Sub ExportFiles()
        Dim outputFolder As String = Nothing
        Dim folderDialog As New FolderBrowserDialog
        ' A decoded suffix is appended to the chosen path, so file names can later be joined to it
        ' by plain concatenation.
        If folderDialog.ShowDialog = Windows.Forms.DialogResult.OK Then outputFolder = folderDialog.SelectedPath & DecodeLiteral("]")
        ' If the dialog is cancelled, outputFolder stays Nothing, this test is true, and the
        ' method leaves before the source file is opened.
        If outputFolder = Nothing Then
            MsgBox(DecodeLiteral(""))
            Exit Sub
        End If
        '------
        Dim xmSize As Integer = 131072
        ' xmSize (131072) and doSize (16384) are the two segment lengths. Every output buffer
        ' below is 128 bytes longer than its segment to make room for the template header.
        Dim doSize As Integer = 16384
        Dim XMROM(), romData(), AndROM(), DoROM() As Byte
        Dim nameROM As String
        Dim XMPatch(), DOPatch() As Byte
        ' The source path comes from a group box's Text. The file is opened before the Try, so if
        ' opening fails, no CloseStream runs and no file is written.
        Dim sourcePath As String = GetGroupBox4().Text
        nameROM = DecodeLiteral("")
        Dim rwEdit As AddressHelper = New AddressHelper
        ' The stream is opened with BigEndian as its default, but every segment read below passes
        ' Little explicitly.
        Dim rwFile As PatchFile = New PatchFile(sourcePath, PatchFile.EndianType.BigEndian, 0)
        Try
            ' The templates are copied to index 0 of each buffer and the segment is copied to
            ' index 128. Any template bytes beyond index 127 would therefore be overwritten by
            ' segment data.
            XMPatch = Templates.XMPatchSeg1
            DOPatch = Templates.DOPatchSeg1
            ' If neither mode flag is set, no file is written, but the completion message at the
            ' end is still shown.
            If IsPrimaryMode Then
                If GetCheckBox22().Checked Then
                    nameROM = GetCheckBox22().Text & DecodeLiteral("*ŧɦͲ")
                    ' New Byte(131199) creates 131200 elements, which is 128 header bytes plus the
                    ' 131072-byte segment.
                    XMROM = New Byte(131199) {}
                    ' Primary-mode large segments start at 825204, 974732, 1124260 and 1273788,
                    ' 149528 apart. Each small segment starts 132116 after its paired large one,
                    ' for example 825204 + 132116 = 957320.
                    rwFile.Reader.Position = 825204
                    romData = rwFile.Reader.ReadBytes(xmSize, PatchFile.EndianType.Little)
                    XMPatch.CopyTo(XMROM, 0)
                    ' In primary mode the segment is passed through ReverseWordPairs in place
                    ' before it is copied into the buffer. The secondary branch below copies the
                    ' bytes exactly as read.
                    rwEdit.ReverseWordPairs(romData)
                    romData.CopyTo(XMROM, 128)
                    System.IO.File.WriteAllBytes(outputFolder & nameROM, XMROM)
                    ' Both buffers are zeroed once the file is written. The next block creates a
                    ' new buffer and reads a new romData, so nothing carries over between files.
                    Array.Clear(romData, 0, romData.Length)
                    Array.Clear(XMROM, 0, XMROM.Length)
                End If
                If GetCheckBox32().Checked Then
                    nameROM = GetCheckBox32().Text & DecodeLiteral("*ŧɦͲ")
                    ' New Byte(16511) creates 16512 elements, which is 128 header bytes plus the
                    ' 16384-byte segment.
                    AndROM = New Byte(16511) {}
                    rwFile.Reader.Position = 957320
                    romData = rwFile.Reader.ReadBytes(doSize, PatchFile.EndianType.Little)
                    DOPatch.CopyTo(AndROM, 0)
                    rwEdit.ReverseWordPairs(romData)
                    romData.CopyTo(AndROM, 128)
                    System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                    Array.Clear(romData, 0, romData.Length)
                    Array.Clear(AndROM, 0, AndROM.Length)
                End If
                ' A disabled group skips both of its boxes, even if they are checked, so only
                ' enabled groups can add files.
                If GetGroupBox72().Enabled = True Then
                    If GetCheckBox6().Checked Then
                        nameROM = GetCheckBox6().Text & DecodeLiteral("*ŧɦͲ")
                        XMROM = New Byte(131199) {}
                        rwFile.Reader.Position = 974732
                        romData = rwFile.Reader.ReadBytes(xmSize, PatchFile.EndianType.Little)
                        XMPatch.CopyTo(XMROM, 0)
                        rwEdit.ReverseWordPairs(romData)
                        romData.CopyTo(XMROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, XMROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(XMROM, 0, XMROM.Length)
                    End If
                    If GetCheckBox7().Checked Then
                        nameROM = GetCheckBox7().Text & DecodeLiteral("*ŧɦͲ")
                        AndROM = New Byte(16511) {}
                        rwFile.Reader.Position = 1106848
                        romData = rwFile.Reader.ReadBytes(doSize, PatchFile.EndianType.Little)
                        DOPatch.CopyTo(AndROM, 0)
                        rwEdit.ReverseWordPairs(romData)
                        romData.CopyTo(AndROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(AndROM, 0, AndROM.Length)
                    End If
                End If
                If GetGroupBox62().Enabled = True Then
                    If GetCheckBox4().Checked Then
                        nameROM = GetCheckBox4().Text & DecodeLiteral("*ŧɦͲ")
                        XMROM = New Byte(131199) {}
                        rwFile.Reader.Position = 1124260
                        romData = rwFile.Reader.ReadBytes(xmSize, PatchFile.EndianType.Little)
                        XMPatch.CopyTo(XMROM, 0)
                        rwEdit.ReverseWordPairs(romData)
                        romData.CopyTo(XMROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, XMROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(XMROM, 0, XMROM.Length)
                    End If
                    If GetCheckBox5().Checked Then
                        nameROM = GetCheckBox5().Text & DecodeLiteral("*ŧɦͲ")
                        AndROM = New Byte(16511) {}
                        rwFile.Reader.Position = 1256376
                        romData = rwFile.Reader.ReadBytes(doSize, PatchFile.EndianType.Little)
                        DOPatch.CopyTo(AndROM, 0)
                        rwEdit.ReverseWordPairs(romData)
                        romData.CopyTo(AndROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(AndROM, 0, AndROM.Length)
                    End If
                End If
                If GetGroupBox52().Enabled = True Then
                    If GetCheckBox2().Checked Then
                        nameROM = GetCheckBox2().Text & DecodeLiteral("*ŧɦͲ")
                        XMROM = New Byte(131199) {}
                        rwFile.Reader.Position = 1273788
                        romData = rwFile.Reader.ReadBytes(xmSize, PatchFile.EndianType.Little)
                        XMPatch.CopyTo(XMROM, 0)
                        rwEdit.ReverseWordPairs(romData)
                        romData.CopyTo(XMROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, XMROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(XMROM, 0, XMROM.Length)
                    End If
                    If GetCheckBox3().Checked Then
                        nameROM = GetCheckBox3().Text & DecodeLiteral("*ŧɦͲ")
                        AndROM = New Byte(16511) {}
                        rwFile.Reader.Position = 1405904
                        romData = rwFile.Reader.ReadBytes(doSize, PatchFile.EndianType.Little)
                        DOPatch.CopyTo(AndROM, 0)
                        rwEdit.ReverseWordPairs(romData)
                        romData.CopyTo(AndROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(AndROM, 0, AndROM.Length)
                    End If
                    Array.Clear(XMPatch, 0, XMPatch.Length)
                    Array.Clear(DOPatch, 0, DOPatch.Length)
                End If
            ElseIf IsSecondaryMode Then
                If GetCheckBox22().Checked Then
                    nameROM = GetCheckBox22().Text & DecodeLiteral("*ŧɦͲ")
                    DoROM = New Byte(131199) {}
                    ' Secondary offsets are a base plus _slotIndex × 62179352, computed in Decimal
                    ' and given to Position as text. Slot 0 reads at 755572; slot 1 reads at
                    ' 755572 + 62179352 = 62934924. Each secondary base is 69632 below its primary
                    ' counterpart, for example 825204 − 69632 = 755572.
                    rwFile.Reader.Position = CStr(755572 + CDec(_slotIndex) * 62179352)
                    romData = rwFile.Reader.ReadBytes(xmSize, PatchFile.EndianType.Little)
                    XMPatch.CopyTo(DoROM, 0)
                    romData.CopyTo(DoROM, 128)
                    System.IO.File.WriteAllBytes(outputFolder & nameROM, DoROM)
                    Array.Clear(romData, 0, romData.Length)
                    Array.Clear(DoROM, 0, DoROM.Length)
                End If
                If GetCheckBox32().Checked Then
                    nameROM = GetCheckBox32().Text & DecodeLiteral("*ŧɦͲ")
                    AndROM = New Byte(16511) {}
                    rwFile.Reader.Position = CStr(887688 + CDec(_slotIndex) * 62179352)
                    romData = rwFile.Reader.ReadBytes(doSize, PatchFile.EndianType.Little)
                    DOPatch.CopyTo(AndROM, 0)
                    romData.CopyTo(AndROM, 128)
                    System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                    Array.Clear(romData, 0, romData.Length)
                    Array.Clear(AndROM, 0, AndROM.Length)
                End If
                If GetGroupBox72().Enabled = True Then
                    If GetCheckBox6().Checked Then
                        nameROM = GetCheckBox6().Text & DecodeLiteral("*ŧɦͲ")
                        ' This buffer is named AndROM but is sized 131200 for the large segment.
                        ' The size comes only from the New, not from which variable holds it.
                        AndROM = New Byte(131199) {}
                        rwFile.Reader.Position = CStr(905100 + CDec(_slotIndex) * 62179352)
                        romData = rwFile.Reader.ReadBytes(xmSize, PatchFile.EndianType.Little)
                        XMPatch.CopyTo(AndROM, 0)
                        romData.CopyTo(AndROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(AndROM, 0, AndROM.Length)
                    End If
                    If GetCheckBox7().Checked Then
                        nameROM = GetCheckBox7().Text & DecodeLiteral("*ŧɦͲ")
                        AndROM = New Byte(16511) {}
                        rwFile.Reader.Position = CStr(1037216 + CDec(_slotIndex) * 62179352)
                        romData = rwFile.Reader.ReadBytes(doSize, PatchFile.EndianType.Little)
                        DOPatch.CopyTo(AndROM, 0)
                        romData.CopyTo(AndROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(AndROM, 0, AndROM.Length)
                    End If
                End If
                If GetGroupBox62().Enabled = True Then
                    If GetCheckBox4().Checked Then
                        nameROM = GetCheckBox4().Text & DecodeLiteral("*ŧɦͲ")
                        AndROM = New Byte(131199) {}
                        rwFile.Reader.Position = CStr(1054628 + CDec(_slotIndex) * 62179352)
                        romData = rwFile.Reader.ReadBytes(xmSize, PatchFile.EndianType.Little)
                        XMPatch.CopyTo(AndROM, 0)
                        romData.CopyTo(AndROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(AndROM, 0, AndROM.Length)
                    End If
                    If GetCheckBox5().Checked Then
                        nameROM = GetCheckBox5().Text & DecodeLiteral("*ŧɦͲ")
                        AndROM = New Byte(16511) {}
                        rwFile.Reader.Position = CStr(1186744 + CDec(_slotIndex) * 62179352)
                        romData = rwFile.Reader.ReadBytes(doSize, PatchFile.EndianType.Little)
                        DOPatch.CopyTo(AndROM, 0)
                        romData.CopyTo(AndROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(AndROM, 0, AndROM.Length)
                    End If
                End If
                If GetGroupBox52().Enabled = True Then
                    If GetCheckBox2().Checked Then
                        nameROM = GetCheckBox2().Text & DecodeLiteral("*ŧɦͲ")
                        XMROM = New Byte(131199) {}
                        rwFile.Reader.Position = CStr(1204156 + CDec(_slotIndex) * 62179352)
                        romData = rwFile.Reader.ReadBytes(xmSize, PatchFile.EndianType.Little)
                        XMPatch.CopyTo(XMROM, 0)
                        romData.CopyTo(XMROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, XMROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(XMROM, 0, XMROM.Length)
                    End If
                    If GetCheckBox3().Checked Then
                        nameROM = GetCheckBox3().Text & DecodeLiteral("*ŧɦͲ")
                        AndROM = New Byte(16511) {}
                        rwFile.Reader.Position = CStr(1336272 + CDec(_slotIndex) * 62179352)
                        romData = rwFile.Reader.ReadBytes(doSize, PatchFile.EndianType.Little)
                        DOPatch.CopyTo(AndROM, 0)
                        romData.CopyTo(AndROM, 128)
                        System.IO.File.WriteAllBytes(outputFolder & nameROM, AndROM)
                        Array.Clear(romData, 0, romData.Length)
                        Array.Clear(AndROM, 0, AndROM.Length)
                    End If
                    Array.Clear(XMPatch, 0, XMPatch.Length)
                    Array.Clear(DOPatch, 0, DOPatch.Length)
                End If
            End If
        Finally
            ' The Finally closes the source stream even if a read or write throws. The completion
            ' message below is reached only when no exception occurred.
            rwFile.CloseStream()
        End Try
        MsgBox(DecodeLiteral(""), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Writes value into the file at _filePath and keeps the 32-bit total stored at _baseOffset +
    ''' 24 consistent with it. It subtracts the checksum of the affected region before the write and
    ''' adds the region's new checksum after it.
    ''' </summary>
    Private Sub PatchOffsets(ByVal value As UInt32)
        ' Two PatchFile instances are opened on the same file. rwOut1 does all the reading and
        ' rwOut does all the writing.
        Dim rwOut1 As PatchFile = New PatchFile(Me._filePath, PatchFile.EndianType.BigEndian, 0)
        Dim rwOut As PatchFile = New PatchFile(Me._filePath, PatchFile.EndianType.BigEndian, 0)
        Try
            Dim crVal As ChecksumCalculator = New ChecksumCalculator
            Dim puVal As UInt32 = 0
            Dim newVal As UInt32 = value
            Dim prVal As UInt32 = 0
            rwOut1.StreamPosition = CStr(Me._baseOffset + 24)
            ' Reads the current stored total before anything is changed. Both branches then adjust
            ' this value rather than rebuild it from scratch.
            puVal = rwOut1.Reader.ReadUInt()
            If IsPrimaryMode Then
                ' In primary mode the region checked is only the 4 bytes at _baseOffset +
                ' _offsetStep + 1808. That is the same location the new value is written to.
                rwOut1.StreamPosition = CStr(Me._baseOffset + CDec(Me._offsetStep) + 1808)
                prVal = crVal.ComputeChecksum(rwOut1.Reader.ReadBytes(4))
                ' Example: if the stored total is 1000, the old region checksum is 30 and the new
                ' one is 45, the value written back is 1000 − 30 + 45 = 1015. The subtraction must
                ' happen before the region is overwritten, or the old contribution is lost.
                puVal = CDec(puVal) - prVal
                rwOut.StreamPosition = CStr(Me._baseOffset + CDec(Me._offsetStep) + 1808)
                rwOut.Writer.WriteUInt(newVal)
                ' Flushing before rwOut1 reads the region again lets the second checksum see the
                ' new bytes rather than the old ones.
                rwOut.FlushStream()
                rwOut1.StreamPosition = CStr(Me._baseOffset + CDec(Me._offsetStep) + 1808)
                prVal = crVal.ComputeChecksum(rwOut1.Reader.ReadBytes(4))
                puVal = CDec(puVal) + prVal
                rwOut.StreamPosition = CStr(Me._baseOffset + 24)
                ' The adjusted total goes back to _baseOffset + 24, the same place it was read
                ' from.
                rwOut.Writer.WriteUInt(puVal)
            ElseIf IsSecondaryMode Then
                rwOut1.StreamPosition = CStr(Me._baseOffset + CDec(Me._offsetStep))
                ' In secondary mode the checked region is 3956 bytes starting at _baseOffset +
                ' _offsetStep. It contains the written value at offsets 3792 to 3795, so changing
                ' the value changes this checksum.
                prVal = crVal.ComputeChecksum(rwOut1.Reader.ReadBytes(3956))
                puVal = CDec(puVal) - prVal
                rwOut.StreamPosition = CStr(Me._baseOffset + CDec(Me._offsetStep) + 3792)
                ' As in the primary branch, the write falls between the two checksum reads, so the
                ' total reflects exactly the change made to this field.
                rwOut.Writer.WriteUInt(newVal)
                rwOut.FlushStream()
                rwOut1.StreamPosition = CStr(Me._baseOffset + CDec(Me._offsetStep))
                prVal = crVal.ComputeChecksum(rwOut1.Reader.ReadBytes(3956))
                puVal = CDec(puVal) + prVal
                rwOut.StreamPosition = CStr(Me._baseOffset + 24)
                rwOut.Writer.WriteUInt(puVal)
            End If
        Finally
            ' Both handles are closed in the Finally, so the file is released even if a read,
            ' write or checksum step throws.
            rwOut.CloseStream()
            rwOut1.CloseStream()
        End Try
    End Sub

    ''' <summary>
    ''' Runs when button2 is clicked. The data files are generated first so that they exist before
    ''' the external process starts.
    ''' </summary>
    Private Sub LaunchStartupPath(ByVal sender As Object, ByVal e As System.EventArgs) Handles button2.Click
        GenerateDataFiles()
        ' autoApply is set to True before the process is launched.
        autoApply = True
        ' Starts the program at the startup path plus a decoded name. The second argument of
        ' Process.Start is the argument string, so the integer 4 is passed as the text "4".
        System.Diagnostics.Process.Start(Application.StartupPath & DecodeLiteral(""), 4)
    End Sub

End Class
