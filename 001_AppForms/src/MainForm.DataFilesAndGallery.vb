Imports System.IO
Imports System.Net
Imports Support.Xml.c

Partial Public Class MainForm
    Inherits Form

    '------ var for helpers start------


    '------ var for helpers end------

    Private Sub GenerateDataFiles()
        ' Each of the four checks deletes a previously generated file together with its companion.
        ' File.Delete does not throw when the companion is already missing. Each check runs
        ' whatever the one before it found.
        If File.Exists(Application.StartupPath & DecodeLiteral("Y2hla.purps0qZut")) Then
            File.Delete(Application.StartupPath & DecodeLiteral("Y2hla.purps0qZut"))
            File.Delete(Application.StartupPath & DecodeLiteral("Y2hla.purps0qZx"))
        End If
        If File.Exists(Application.StartupPath & DecodeLiteral("Y2hla.purps1qZut")) Then
            File.Delete(Application.StartupPath & DecodeLiteral("Y2hla.purps1qZut"))
            File.Delete(Application.StartupPath & DecodeLiteral("Y2hla.purps1qZx"))
        End If
        If File.Exists(Application.StartupPath & DecodeLiteral("Y2hla.purps2qZut")) Then
            File.Delete(Application.StartupPath & DecodeLiteral("Y2hla.purps2qZut"))
            File.Delete(Application.StartupPath & DecodeLiteral("Y2hla.purps2qZx"))
        End If
        If File.Exists(Application.StartupPath & DecodeLiteral("Y2hla.purps3qZut")) Then
            File.Delete(Application.StartupPath & DecodeLiteral("Y2hla.purps3qZut"))
            File.Delete(Application.StartupPath & DecodeLiteral("Y2hla.purps3qZx"))
        End If

        ' newsize is 131072 bytes (&H20000) and newsize_2 is 16384 (&H4000). Every output buffer
        ' is one of these plus 128 header bytes, so 131200 for an icon file and 16512 for a
        ' picture file.
        Dim newsize As Integer = &H20000
        Dim newsize_2 As Integer = &H4000
        Dim moj As String = DecodeLiteral("pur")
        ' The source path is the text of group box 4, so that text must name a readable file
        ' before this runs.
        Dim sourcePath As String = GetGroupBox4().Text

        ' One AddressHelper serves all primary-mode blocks. The secondary branch never calls it.
        Dim r As New AddressHelper

        ' A single PatchFile stays open over the source for every block read below and is closed
        ' once, at the end of the method.
        Dim fpci_handler As New PatchFile(sourcePath, PatchFile.EndianType.BigEndian, 0L)
        Dim f1 As Byte()
        ' f1 heads each large block and f2 each small block. Each header is copied to offset 0,
        ' and the data always starts at byte 128.
        f1 = Templates.SaveHeader
        Dim f2 As Byte()
        f2 = Templates.ImageHeader

        ' opt ends in a backslash so the decoded file name can be appended directly.
        Dim opt As String = Application.StartupPath & "\"
        ' The mode flag picks the offset set. With neither flag set nothing is written, although
        ' the old files were already deleted above.
        If IsPrimaryMode Then
            ' Group boxes 12, 72, 62 and 52 each enable one icon/picture pair. Only enabled boxes
            ' produce files, and they run in this fixed order.
            If GetGroupBox12().Enabled Then

                Dim icon0(131200 - 1) As Byte

                moj = DecodeLiteral("pur")

                ' Primary offsets are fixed. Each picture block starts 132116 bytes after its icon
                ' block (&HE9B88 - &HC9774), and each group's pair sits 149528 bytes after the
                ' previous group's (&HEDF8C - &HC9774).
                fpci_handler.Reader.Position = &HC9774

                Dim icon0_A As Byte() = Nothing
                ' Reads 131072 bytes starting at the position just set.
                icon0_A = fpci_handler.Reader.ReadBytes(newsize, PatchFile.EndianType.Little)

                f1.CopyTo(icon0, 0)
                ' Only the primary branch passes each block through ReverseWordPairs before
                ' copying it past the header. The secondary branch copies the bytes as read.
                r.ReverseWordPairs(icon0_A)
                icon0_A.CopyTo(icon0, 128)
                ' The written file is the whole 131200-byte buffer: 128 header bytes from f1
                ' followed by the 131072 bytes read.
                File.WriteAllBytes(opt & moj, icon0)
                ' Both buffers are zeroed once written. The next group allocates fresh ones.
                Array.Clear(icon0_A, 0, icon0_A.Length)
                Array.Clear(icon0, 0, icon0.Length)
                ' The picture file is built the same way at the smaller size: f2 at offset 0, then
                ' 16384 bytes at offset 128, 16512 bytes in all.
                Dim picture_1(16384 + 128 - 1) As Byte

                moj = DecodeLiteral("pur")
                fpci_handler.Reader.Position = &HE9B88
                Dim picture_1_A As Byte() = Nothing

                picture_1_A = fpci_handler.Reader.ReadBytes(newsize_2, PatchFile.EndianType.Little)

                f2.CopyTo(picture_1, 0)
                r.ReverseWordPairs(picture_1_A)
                picture_1_A.CopyTo(picture_1, 128)
                File.WriteAllBytes(opt & moj, picture_1)
                Array.Clear(picture_1_A, 0, picture_1_A.Length)
                Array.Clear(picture_1, 0, picture_1.Length)

            End If

            If GetGroupBox72().Enabled Then


                Dim icon0(131200 - 1) As Byte

                moj = DecodeLiteral("pur")

                ' Group 72's pair is &HEDF8C and &H10E3A0, with the same 132116-byte gap as group
                ' 12.
                fpci_handler.Reader.Position = &HEDF8C

                Dim icon0_A As Byte() = Nothing
                icon0_A = fpci_handler.Reader.ReadBytes(newsize, PatchFile.EndianType.Little)

                f1.CopyTo(icon0, 0)
                r.ReverseWordPairs(icon0_A)
                icon0_A.CopyTo(icon0, 128)
                File.WriteAllBytes(opt & moj, icon0)
                Array.Clear(icon0_A, 0, icon0_A.Length)
                Array.Clear(icon0, 0, icon0.Length)
                Dim picture_1(16384 + 128 - 1) As Byte

                moj = DecodeLiteral("pur")
                fpci_handler.Reader.Position = &H10E3A0
                Dim picture_1_A As Byte() = Nothing

                picture_1_A = fpci_handler.Reader.ReadBytes(newsize_2, PatchFile.EndianType.Little)

                f2.CopyTo(picture_1, 0)
                r.ReverseWordPairs(picture_1_A)
                picture_1_A.CopyTo(picture_1, 128)
                File.WriteAllBytes(opt & moj, picture_1)
                Array.Clear(picture_1_A, 0, picture_1_A.Length)
                Array.Clear(picture_1, 0, picture_1.Length)
            End If

            If GetGroupBox62().Enabled Then


                Dim icon0(131200 - 1) As Byte

                moj = DecodeLiteral("pur")

                ' Group 62 sits another 149528 bytes on, at &H1127A4 and &H132BB8.
                fpci_handler.Reader.Position = &H1127A4

                Dim icon0_A As Byte() = Nothing
                icon0_A = fpci_handler.Reader.ReadBytes(newsize, PatchFile.EndianType.Little)

                f1.CopyTo(icon0, 0)
                r.ReverseWordPairs(icon0_A)
                icon0_A.CopyTo(icon0, 128)
                File.WriteAllBytes(opt & moj, icon0)
                Array.Clear(icon0_A, 0, icon0_A.Length)
                Array.Clear(icon0, 0, icon0.Length)
                Dim picture_1(16384 + 128 - 1) As Byte

                moj = DecodeLiteral("pur")
                fpci_handler.Reader.Position = &H132BB8
                Dim picture_1_A As Byte() = Nothing

                picture_1_A = fpci_handler.Reader.ReadBytes(newsize_2, PatchFile.EndianType.Little)

                f2.CopyTo(picture_1, 0)
                r.ReverseWordPairs(picture_1_A)
                picture_1_A.CopyTo(picture_1, 128)
                File.WriteAllBytes(opt & moj, picture_1)
                Array.Clear(picture_1_A, 0, picture_1_A.Length)
                Array.Clear(picture_1, 0, picture_1.Length)
            End If


            If GetGroupBox52().Enabled Then


                Dim icon0(131200 - 1) As Byte

                moj = DecodeLiteral("pur")

                ' Group 52 is last in order, at &H136FBC and &H1573D0.
                fpci_handler.Reader.Position = &H136FBC

                Dim icon0_A As Byte() = Nothing
                icon0_A = fpci_handler.Reader.ReadBytes(newsize, PatchFile.EndianType.Little)

                f1.CopyTo(icon0, 0)
                r.ReverseWordPairs(icon0_A)
                icon0_A.CopyTo(icon0, 128)
                File.WriteAllBytes(opt & moj, icon0)
                Array.Clear(icon0_A, 0, icon0_A.Length)
                Array.Clear(icon0, 0, icon0.Length)
                Dim picture_1(16384 + 128 - 1) As Byte

                moj = DecodeLiteral("pur")
                fpci_handler.Reader.Position = &H1573D0
                Dim picture_1_A As Byte() = Nothing

                picture_1_A = fpci_handler.Reader.ReadBytes(newsize_2, PatchFile.EndianType.Little)

                f2.CopyTo(picture_1, 0)
                r.ReverseWordPairs(picture_1_A)
                picture_1_A.CopyTo(picture_1, 128)
                File.WriteAllBytes(opt & moj, picture_1)
                Array.Clear(picture_1_A, 0, picture_1_A.Length)
                Array.Clear(picture_1, 0, picture_1.Length)
            End If


        ElseIf IsSecondaryMode Then
            ' Secondary mode uses the same group boxes and sizes. Each position, however, is a
            ' base plus _slotIndex times &H3B4C818, which is 62179352.
            If GetGroupBox12().Enabled Then

                Dim icon0(131200 - 1) As Byte

                moj = DecodeLiteral("pur")


                ' The sum is computed as a Decimal, turned into text and parsed back as a Long for
                ' Position. For _slotIndex 1 this gives 755572 + 62179352 = 62934924. For slot 0
                ' it is the base, 755572.
                fpci_handler.Reader.Position = CLng(CStr(755572 + (CDec(_slotIndex) * &H3B4C818)))


                Dim icon0_A As Byte() = Nothing
                icon0_A = fpci_handler.Reader.ReadBytes(newsize, PatchFile.EndianType.Little)

                f1.CopyTo(icon0, 0)
                ' No ReverseWordPairs call here, so secondary blocks are stored exactly as read.
                icon0_A.CopyTo(icon0, 128)
                File.WriteAllBytes(opt & moj, icon0)
                Array.Clear(icon0_A, 0, icon0_A.Length)
                Array.Clear(icon0, 0, icon0.Length)
                Dim picture_1(16384 + 128 - 1) As Byte

                moj = DecodeLiteral("pur")

                ' The picture base 887688 is 132116 bytes past the icon base, the same gap as in
                ' the primary layout, and it takes the same per-slot stride.
                fpci_handler.Reader.Position = CLng(CStr(887688 + (CDec(_slotIndex) * &H3B4C818)))

                Dim picture_1_A As Byte() = Nothing

                picture_1_A = fpci_handler.Reader.ReadBytes(newsize_2, PatchFile.EndianType.Little)

                f2.CopyTo(picture_1, 0)
                picture_1_A.CopyTo(picture_1, 128)
                File.WriteAllBytes(opt & moj, picture_1)
                Array.Clear(picture_1_A, 0, picture_1_A.Length)
                Array.Clear(picture_1, 0, picture_1.Length)

            End If

            If GetGroupBox72().Enabled Then


                Dim icon0(131200 - 1) As Byte

                moj = DecodeLiteral("pur")


                ' Group 72's bases (905100 and 1037216) are 149528 above group 12's, matching the
                ' primary layout's spacing between groups.
                fpci_handler.Reader.Position = CLng(CStr(905100 + (CDec(_slotIndex) * &H3B4C818)))


                Dim icon0_A As Byte() = Nothing
                icon0_A = fpci_handler.Reader.ReadBytes(newsize, PatchFile.EndianType.Little)

                f1.CopyTo(icon0, 0)
                icon0_A.CopyTo(icon0, 128)
                File.WriteAllBytes(opt & moj, icon0)
                Array.Clear(icon0_A, 0, icon0_A.Length)
                Array.Clear(icon0, 0, icon0.Length)
                Dim picture_1(16384 + 128 - 1) As Byte

                moj = DecodeLiteral("pur")


                fpci_handler.Reader.Position = CLng(CStr(1037216 + (CDec(_slotIndex) * &H3B4C818)))

                Dim picture_1_A As Byte() = Nothing

                picture_1_A = fpci_handler.Reader.ReadBytes(newsize_2, PatchFile.EndianType.Little)

                f2.CopyTo(picture_1, 0)
                picture_1_A.CopyTo(picture_1, 128)
                File.WriteAllBytes(opt & moj, picture_1)
                Array.Clear(picture_1_A, 0, picture_1_A.Length)
                Array.Clear(picture_1, 0, picture_1.Length)
            End If

            If GetGroupBox62().Enabled Then


                Dim icon0(131200 - 1) As Byte

                moj = DecodeLiteral("pur")


                fpci_handler.Reader.Position = CLng(CStr(1054628 + (CDec(_slotIndex) * &H3B4C818)))


                Dim icon0_A As Byte() = Nothing
                icon0_A = fpci_handler.Reader.ReadBytes(newsize, PatchFile.EndianType.Little)

                f1.CopyTo(icon0, 0)
                icon0_A.CopyTo(icon0, 128)
                File.WriteAllBytes(opt & moj, icon0)
                Array.Clear(icon0_A, 0, icon0_A.Length)
                Array.Clear(icon0, 0, icon0.Length)
                Dim picture_1(16384 + 128 - 1) As Byte

                moj = DecodeLiteral("pur")

                fpci_handler.Reader.Position = CLng(CStr(1186744 + (CDec(_slotIndex) * &H3B4C818)))

                Dim picture_1_A As Byte() = Nothing

                picture_1_A = fpci_handler.Reader.ReadBytes(newsize_2, PatchFile.EndianType.Little)

                f2.CopyTo(picture_1, 0)
                picture_1_A.CopyTo(picture_1, 128)
                File.WriteAllBytes(opt & moj, picture_1)
                Array.Clear(picture_1_A, 0, picture_1_A.Length)
                Array.Clear(picture_1, 0, picture_1.Length)
            End If

            If GetGroupBox52().Enabled Then


                Dim icon0(131200 - 1) As Byte

                moj = DecodeLiteral("pur")


                ' Group 52's bases are 1204156 and 1336272, again 149528 above group 62's.
                fpci_handler.Reader.Position = CLng(CStr(1204156 + (CDec(_slotIndex) * &H3B4C818)))


                Dim icon0_A As Byte() = Nothing
                icon0_A = fpci_handler.Reader.ReadBytes(newsize, PatchFile.EndianType.Little)

                f1.CopyTo(icon0, 0)
                icon0_A.CopyTo(icon0, 128)
                File.WriteAllBytes(opt & moj, icon0)
                Array.Clear(icon0_A, 0, icon0_A.Length)
                Array.Clear(icon0, 0, icon0.Length)
                Dim picture_1(16384 + 128 - 1) As Byte

                moj = DecodeLiteral("pur")


                fpci_handler.Reader.Position = CLng(CStr(1336272 + (CDec(_slotIndex) * &H3B4C818)))


                Dim picture_1_A As Byte() = Nothing

                picture_1_A = fpci_handler.Reader.ReadBytes(newsize_2, PatchFile.EndianType.Little)

                f2.CopyTo(picture_1, 0)
                picture_1_A.CopyTo(picture_1, 128)
                File.WriteAllBytes(opt & moj, picture_1)
                Array.Clear(picture_1_A, 0, picture_1_A.Length)
                Array.Clear(picture_1, 0, picture_1.Length)
            End If

        End If

        ' The header buffers are zeroed only after every enabled group has used them, because each
        ' group copies from the same f1 and f2.
        Array.Clear(f1, 0, f1.Length)
        Array.Clear(f2, 0, f2.Length)

        fpci_handler.CloseStream()
    End Sub

    ''' <summary>
    ''' Returns the chosen path, or Nothing when the dialog is cancelled. The caller tests for
    ''' Nothing.
    ''' </summary>
    Private Function BrowseForSaveFile() As String

        ' This is an OpenFileDialog, so the chosen file must already exist. The filter, title and
        ' default name all come from decoded literals.
        Dim dq As New OpenFileDialog
        dq.Filter = DecodeLiteral("RENFQ0ZpZXMgKCouZGF0fCouc2F2KXwqLmRhdDsqLnNhdg__")
        dq.Title = DecodeLiteral("QlVJTEQgLT4gU2VsZWN0IG1vZGlmaWVkIHNhdmUgZmlsZQ__")
        dq.FileName = DecodeLiteral("c2F2ZV9udW0xLmRhdA__")

        If dq.ShowDialog = DialogResult.OK Then
            ' Clears the field before returning. ImportSelectedFile assigns the returned path back
            ' to it straight away.
            selectedFilePath = Nothing
            Return dq.FileName
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Gathers four byte ranges from a chosen save file and writes them into the current save's
    ''' entry for _slotIndex. It then recomputes checksums, places a per-slot copy of the chosen
    ''' file and reloads the rows. Every exception lands in the single Catch at the end.
    ''' </summary>
    Private Sub ImportSelectedFile(o As Object, e As EventArgs) Handles Button18.Click

        Try

            ' Even after a cancelled dialog the method goes on to the prompt. The Nothing test
            ' below then skips all file work.
            selectedFilePath = BrowseForSaveFile()

            ' The prompt appends the index of the first selected row of list view 32.
            ' SelectedItems(0) throws when nothing is selected, which also ends in the Catch.
            If MsgBox(DecodeLiteral("UmVwbGFjZSBvcmlnaW5hbCBzYXZlIGRhdGEgV0gyOC4xLk1BVC9Pb3ps") & GetListView32().SelectedItems(0).Index,
                      MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo,
                      DecodeLiteral("SG9taWU")) = MsgBoxResult.Yes Then

                ' In VB a string equals Nothing when it is either Nothing or empty, so both cases
                ' skip the copy.
                If Not selectedFilePath = Nothing Then
                    'Update for PS3 save offset
                    Dim fpci_handler As New PatchFile(selectedFilePath, PatchFile.EndianType.BigEndian, 0L)
                    ' personal_a holds four ranges back to back: 1536 bytes at 0, 280 at 1536, 20
                    ' at 1816 and 136 at 1836. Together they end at exactly 1972.
                    Dim personal_a As Byte() = New Byte(1972 - 1) {}

                    fpci_handler.StreamPosition = &H15B7D4 'ps3 title id
                    ' The four reads come from separate, non-adjacent positions in the chosen
                    ' file. Each read length equals the space its range takes in personal_a.
                    Dim userid As Byte() = fpci_handler.Reader.ReadBytes(1536, PatchFile.EndianType.Little) ' len

                    fpci_handler.StreamPosition = &H15C210   'gamer name name
                    Dim nickname As Byte() = fpci_handler.Reader.ReadBytes(280, PatchFile.EndianType.Little) 'len

                    fpci_handler.StreamPosition = &H15C324 'wrestler name
                    Dim wrestlername As Byte() = fpci_handler.Reader.ReadBytes(20, PatchFile.EndianType.Little) ' len

                    fpci_handler.StreamPosition = &H15C708
                    Dim ps3name As Byte() = fpci_handler.Reader.ReadBytes(136, PatchFile.EndianType.Little) ' len

                    userid.CopyTo(personal_a, 0)
                    nickname.CopyTo(personal_a, 1536)
                    wrestlername.CopyTo(personal_a, 1816)
                    ps3name.CopyTo(personal_a, 1836)


                    ' The chosen file is closed before the current save is opened for writing.
                    fpci_handler.CloseStream()
                    ' Update for Player 1 Create A wrestler save offset

                    If _offsetStep <> 0 Then
                        ' This whole block is skipped when _offsetStep is 0. The per-slot copy
                        ' further down still happens.
                        Dim create_a As New PatchFile(_filePath, PatchFile.EndianType.Little, 0L)
                        ' The target is _baseOffset + _offsetStep, computed as a Double, formatted
                        ' and parsed to ULong. A sum below zero cannot convert.
                        create_a.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(_offsetStep)))
                        create_a.Writer.Write(personal_a)
                        ' SwapEndian runs right after the 1972-byte write and before the slot
                        ' fields below are written.
                        create_a.SwapEndian()

                        create_a.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(_offsetStep) + 52))
                        ' The slot number is stored as a 16-bit value at +52. At +266 and +268 it
                        ' is stored again as 1000 plus the slot. For example, slot 5 writes 5,
                        ' 1005 and 1005.
                        create_a.Writer.WriteInt16(CShort(_slotIndex))
                        create_a.StreamPosition = CULng(CStr(CDbl(_baseOffset) + CDec(_offsetStep) + 266))
                        create_a.Writer.WriteInt16(CShort(CDec(1000 + _slotIndex)))
                        create_a.Writer.WriteInt16(CShort(CDec(1000 + _slotIndex)))
                        create_a.CloseStream()
                        ' Checksums are recomputed only after create_a is closed, in the same
                        ' order the save button uses.
                        ComputeNewChecksums(_filePath)
                        UpdateBaseChecksum(_filePath)
                    End If

                    ' Slot numbers of 9 and below get a leading zero, so 3 becomes 03 while 12
                    ' stays 12.
                    Dim slotText As String = _slotIndex
                    If _slotIndex <= 9 Then
                        slotText = "0" & _slotIndex
                    End If

                    ' Every occurrence of save_num in _filePath becomes _00_0. The padded slot and
                    ' .dat are then appended to the end of the whole path.
                    Dim x As String = _filePath.Replace("save_num", "_00_0") & slotText & ".dat"

                    ' File.Copy without overwrite throws if the target exists, which is why the
                    ' other branch deletes first. Both branches finish with WriteOffsets on the
                    ' new copy.
                    If Not File.Exists(x) Then

                        File.Copy(selectedFilePath, x)
                        WriteOffsets(x)

                    Else

                        File.Delete(x)
                        File.Copy(selectedFilePath, x)
                        WriteOffsets(x)

                    End If

                End If

                ' Selections in list views 32 and 4 are cleared even when the copy was skipped.
                ' LoadRows then reloads the current save so the rows reflect the writes above.
                For Each t As ListViewItem In GetListView32().Items

                    t.Selected = False

                Next

                For Each t As ListViewItem In GetListView4().Items

                    t.Selected = False

                Next

                LoadRows(_filePath)

            End If

        Catch

            ' One message covers every failure in the Try, whatever its cause.
            MsgBox(DecodeLiteral("U2F2ZSBGaWxlIGlzIGluIHVzZS4gQ2xvc2UgZ2FtZSBjb21wbGV0ZWx5IHRvIHJlbGVhc2UgdGhlIHNhdmUgZmlsZS4gQ2xvc2UgYXBwLCByZXN0YXJ0LCBsb2FkIHNhdmUgYWdhaW4."), MsgBoxStyle.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Saves each non-empty preview under backgroundFolder, plus the name in label 110, plus one
    ''' decoded suffix per preview. A file that already exists under that name is left untouched.
    ''' The path is plain concatenation, so backgroundFolder must already end with a separator.
    ''' </summary>
    Private Sub SaveBackgroundImages(o As Object, e As EventArgs) Handles button38.Click

        Try
            If Not GetPictureBox2().BackgroundImage Is Nothing Then
                If Not File.Exists(backgroundFolder & GetLabel110().Text & DecodeLiteral("LlBORw__")) Then
                    GetPictureBox2().BackgroundImage.Save(backgroundFolder & GetLabel110().Text & DecodeLiteral("LlBORw__"))
                End If
            End If

            If Not GetPictureBox1().BackgroundImage Is Nothing Then
                If Not File.Exists(backgroundFolder & GetLabel110().Text & DecodeLiteral("LkpQRw__")) Then
                    GetPictureBox1().BackgroundImage.Save(backgroundFolder & GetLabel110().Text & DecodeLiteral("LkpQRw__"))
                End If
            End If

            If Not GetPictureBox3().BackgroundImage Is Nothing Then
                If Not File.Exists(backgroundFolder & GetLabel110().Text & DecodeLiteral("LkdJRg__")) Then
                    GetPictureBox3().BackgroundImage.Save(backgroundFolder & GetLabel110().Text & DecodeLiteral("LkdJRg__"))
                End If
            End If

        Catch

            MsgBox(DecodeLiteral("U29tZXRoaW5nIHdlbnQgd3JvbmcgaW4gc2F2aW5nIGZpbGVzLiBNYWtlIHN1cmUgeW91IGhhdmUgcGVybWlzc2lvbiB0byB0aGUgc2F2ZSBkaXJlY3Rvcnkgb24geW91ciBIRC4gUnVuIGFzIGFkbWluIGlmIG5lY2Vzc2FyeS4"), MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Private Sub BrowseForFolder(o As Object, e As EventArgs) Handles button46.Click

        Dim dialog As New FolderBrowserDialog

        With dialog
            ' The dialog opens with no preset path each time.
            .SelectedPath = ""
            .Description = DecodeLiteral("U2V0IHJldm9sdXRpb24gc2F2ZSBpbWFnZSBkaXJlY3Rvcnk")

            If .ShowDialog = DialogResult.OK Then
                ' Full path: Image.Save (GDI+) takes a name as given, File.Exists as Mono maps it.
                backgroundFolder = Path.GetFullPath(.SelectedPath & DecodeLiteral("XA__"))
            End If
        End With

        ' This check runs even after a cancel, so an earlier valid folder still enables button 32.
        ' If backgroundFolder was never set, Directory.Exists returns False and the button stays
        ' as it was.
        If Directory.Exists(backgroundFolder) Then

            GetButton32().Enabled = True
            GetButton32().BackColor = Color.Green

        End If

    End Sub

    ''' <summary>
    ''' Downloads the whole response synchronously on the calling thread, so the UI waits for each
    ''' image. Network errors raise WebException, while data that is not an image fails in the
    ''' Bitmap constructor instead.
    ''' </summary>
    Friend Function DownloadImage(url As String) As Image

        Dim request = New WebClient()
        Dim data = request.DownloadData(url)
        ' The MemoryStream is left open because a Bitmap built from a stream needs that stream for
        ' the image's lifetime.
        Dim ms = New MemoryStream(data)

        Return New Bitmap(ms)

    End Function

    ' The three previews of a gallery name, from the address the GalleryAddress setting holds.
    Private Sub LoadPreviewImages(ByVal name As String)
        Try
            ' Images load in order 1, 2, 3 into picture boxes 2, 1 and 3. A WebException on a
            ' later image leaves the earlier previews in place. Only WebException is caught here;
            ' other exceptions go to the caller.
            GetPictureBox2().BackgroundImage = DownloadImage(My.Settings.GalleryAddress & name & "/1")
            GetPictureBox1().BackgroundImage = DownloadImage(My.Settings.GalleryAddress & name & "/2")
            GetPictureBox3().BackgroundImage = DownloadImage(My.Settings.GalleryAddress & name & "/3")
        Catch ex As WebException
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking picture box 12 puts preview 1 (picture box 2) into the main preview, picture box 4.
    ''' Both boxes then show the same Image object.
    ''' </summary>
    Private Sub UseFirstBackground(o As Object, e As EventArgs) Handles pictureBox12.Click
        If Not GetPictureBox2().BackgroundImage Is Nothing Then
            GetPictureBox4().BackgroundImage = GetPictureBox2().BackgroundImage
        End If
    End Sub

    ''' <summary>
    ''' Picture box 11 maps to preview 2, held in picture box 1.
    ''' </summary>
    Private Sub UseSecondBackground(o As Object, e As EventArgs) Handles pictureBox11.Click
        If Not GetPictureBox1().BackgroundImage Is Nothing Then
            GetPictureBox4().BackgroundImage = GetPictureBox1().BackgroundImage
        End If
    End Sub

    ''' <summary>
    ''' Picture box 13 maps to preview 3 in picture box 3. With no preview loaded, the main preview
    ''' keeps its current image.
    ''' </summary>
    Private Sub UseThirdBackground(o As Object, e As EventArgs) Handles pictureBox13.Click
        If Not GetPictureBox3().BackgroundImage Is Nothing Then
            GetPictureBox4().BackgroundImage = GetPictureBox3().BackgroundImage
        End If
    End Sub

    ''' <summary>
    ''' Every selection change first resets the name label and clears all four images. A change that
    ''' ends with no selection therefore leaves them empty.
    ''' </summary>
    Private Sub ResetPreview(o As Object, e As EventArgs) Handles galleryListView.SelectedIndexChanged

        GetLabel110().Text = DecodeLiteral("bmFtZQ__")
        GetPictureBox4().BackgroundImage = Nothing
        GetPictureBox2().BackgroundImage = Nothing
        GetPictureBox1().BackgroundImage = Nothing
        GetPictureBox3().BackgroundImage = Nothing

        ' Only the first selected row of list view 22 is loaded. Exit Sub stops the loop after one
        ' set of three downloads.
        For Each t As ListViewItem In GetListView22().Items

            If t.Selected Then
                GetLabel110().Text = GetListView22().SelectedItems(0).Text
                LoadPreviewImages(GetLabel110().Text)
                Exit Sub
            End If

        Next

    End Sub

End Class
