Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Global "

#End Region

#Region " Functions "

    ''' <summary>
    ''' Maps the selected row of GetListView32 to a slot, then, when GetRadioButton32 is checked,
    ''' looks for that slot's texture file and fills or clears the group box and check-box captions.
    ''' The If chain tests rows 0 to 49 in order, and the first selected row wins. Row k sets
    ''' _slotIndex to k and _offsetStep to the matching ValueNN constant, so row 0 gives Value01 and
    ''' row 49 gives Value50. With no row selected, neither field is reset, so both keep the
    ''' previous selection.
    ''' </summary>
    Private Sub OnItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listView5.SelectedIndexChanged
        If GetListView32().Items(0).Selected Then
            _offsetStep = Value01
            _slotIndex = 0
        ElseIf GetListView32().Items(1).Selected Then
            _offsetStep = Value02
            _slotIndex = 1
        ElseIf GetListView32().Items(2).Selected Then
            _offsetStep = Value03
            _slotIndex = 2
        ElseIf GetListView32().Items(3).Selected Then
            _offsetStep = Value04
            _slotIndex = 3
        ElseIf GetListView32().Items(4).Selected Then
            _offsetStep = Value05
            _slotIndex = 4
        ElseIf GetListView32().Items(5).Selected Then
            _offsetStep = Value06
            _slotIndex = 5
        ElseIf GetListView32().Items(6).Selected Then
            _offsetStep = Value07
            _slotIndex = 6
        ElseIf GetListView32().Items(7).Selected Then
            _offsetStep = Value08
            _slotIndex = 7
        ElseIf GetListView32().Items(8).Selected Then
            _offsetStep = Value09
            _slotIndex = 8
        ElseIf GetListView32().Items(9).Selected Then
            _offsetStep = Value10
            _slotIndex = 9
        ElseIf GetListView32().Items(10).Selected Then
            _offsetStep = Value11
            _slotIndex = 10
        ElseIf GetListView32().Items(11).Selected Then
            _offsetStep = Value12
            _slotIndex = 11
        ElseIf GetListView32().Items(12).Selected Then
            _offsetStep = Value13
            _slotIndex = 12
        ElseIf GetListView32().Items(13).Selected Then
            _offsetStep = Value14
            _slotIndex = 13
        ElseIf GetListView32().Items(14).Selected Then
            _offsetStep = Value15
            _slotIndex = 14
        ElseIf GetListView32().Items(15).Selected Then
            _offsetStep = Value16
            _slotIndex = 15
        ElseIf GetListView32().Items(16).Selected Then
            _offsetStep = Value17
            _slotIndex = 16
        ElseIf GetListView32().Items(17).Selected Then
            _offsetStep = Value18
            _slotIndex = 17
        ElseIf GetListView32().Items(18).Selected Then
            _offsetStep = Value19
            _slotIndex = 18
        ElseIf GetListView32().Items(19).Selected Then
            _offsetStep = Value20
            _slotIndex = 19
        ElseIf GetListView32().Items(20).Selected Then
            _offsetStep = Value21
            _slotIndex = 20
        ElseIf GetListView32().Items(21).Selected Then
            _offsetStep = Value22
            _slotIndex = 21
        ElseIf GetListView32().Items(22).Selected Then
            _offsetStep = Value23
            _slotIndex = 22
        ElseIf GetListView32().Items(23).Selected Then
            _offsetStep = Value24
            _slotIndex = 23
        ElseIf GetListView32().Items(24).Selected Then
            _offsetStep = Value25
            _slotIndex = 24
        ElseIf GetListView32().Items(25).Selected Then
            _offsetStep = Value26
            _slotIndex = 25
        ElseIf GetListView32().Items(26).Selected Then
            _offsetStep = Value27
            _slotIndex = 26
        ElseIf GetListView32().Items(27).Selected Then
            _offsetStep = Value28
            _slotIndex = 27
        ElseIf GetListView32().Items(28).Selected Then
            _offsetStep = Value29
            _slotIndex = 28
        ElseIf GetListView32().Items(29).Selected Then
            _offsetStep = Value30
            _slotIndex = 29
        ElseIf GetListView32().Items(30).Selected Then
            _offsetStep = Value31
            _slotIndex = 30
        ElseIf GetListView32().Items(31).Selected Then
            _offsetStep = Value32
            _slotIndex = 31
        ElseIf GetListView32().Items(32).Selected Then
            _offsetStep = Value33
            _slotIndex = 32
        ElseIf GetListView32().Items(33).Selected Then
            _offsetStep = Value34
            _slotIndex = 33
        ElseIf GetListView32().Items(34).Selected Then
            _offsetStep = Value35
            _slotIndex = 34
        ElseIf GetListView32().Items(35).Selected Then
            _offsetStep = Value36
            _slotIndex = 35
        ElseIf GetListView32().Items(36).Selected Then
            _offsetStep = Value37
            _slotIndex = 36
        ElseIf GetListView32().Items(37).Selected Then
            _offsetStep = Value38
            _slotIndex = 37
        ElseIf GetListView32().Items(38).Selected Then
            _offsetStep = Value39
            _slotIndex = 38
        ElseIf GetListView32().Items(39).Selected Then
            _offsetStep = Value40
            _slotIndex = 39
        ElseIf GetListView32().Items(40).Selected Then
            _offsetStep = Value41
            _slotIndex = 40
        ElseIf GetListView32().Items(41).Selected Then
            _offsetStep = Value42
            _slotIndex = 41
        ElseIf GetListView32().Items(42).Selected Then
            _offsetStep = Value43
            _slotIndex = 42
        ElseIf GetListView32().Items(43).Selected Then
            _offsetStep = Value44
            _slotIndex = 43
        ElseIf GetListView32().Items(44).Selected Then
            _offsetStep = Value45
            _slotIndex = 44
        ElseIf GetListView32().Items(45).Selected Then
            _offsetStep = Value46
            _slotIndex = 45
        ElseIf GetListView32().Items(46).Selected Then
            _offsetStep = Value47
            _slotIndex = 46
        ElseIf GetListView32().Items(47).Selected Then
            _offsetStep = Value48
            _slotIndex = 47
        ElseIf GetListView32().Items(48).Selected Then
            _offsetStep = Value49
            _slotIndex = 48
        ElseIf GetListView32().Items(49).Selected Then
            _offsetStep = Value50
            _slotIndex = 49
        End If

        Dim i As Integer

        ' Unlike the If chain, this loop visits every row. With several rows selected, the last
        ' selected one decides whether GetButton62 is enabled; it is disabled only when that row's
        ' second column equals the decoded literal. The loop reads rows 0 to 49 directly, so the
        ' list needs at least 50 rows.
        For i = 0 To 49
            If GetListView32().Items(i).Selected Then
                If (GetListView32().Items(i).SubItems(1).Text = DecodeLiteral("©P–¼")) = True Then
                    GetButton62().Enabled = False
                Else
                    GetButton62().Enabled = True
                End If
            End If
        Next

        ' Everything below runs only while GetRadioButton32 is checked; otherwise only the slot
        ' fields and GetButton62 change. In primary mode the file name carries the slot number. In
        ' secondary mode only the extension literal is appended, so the path does not depend on
        ' the slot.
        If GetRadioButton32().Checked = True Then
            If IsPrimaryMode = True Then

                ' The folder comes from the GetGroupBox2 caption, with one separator literal
                ' replaced by another. The file name is then appended with nothing inserted in
                ' between.
                Dim filedir4 = GetGroupBox2().Text.Replace(DecodeLiteral("\"), DecodeLiteral("/"))
                Dim filedir5 As String = DecodeLiteral("")
                Dim filedirfinalload As String = DecodeLiteral("")

                ' Single-digit slots 0 to 9 get a prefix literal in front of the number, while
                ' slots 10 to 49 are used as they are. Slot 7 gets the prefix and slot 12 does
                ' not, and both are followed by the extension literal.
                If _slotIndex <= 9 Then
                    filedir5 = DecodeLiteral("0") & _slotIndex & DecodeLiteral(".ftex")
                Else
                    filedir5 = _slotIndex & DecodeLiteral(".ftex")
                End If

                filedirfinalload = filedir4 & filedir5

                ' When the slot's file exists, the texture group box is enabled and shows the full
                ' path, and RefreshButtonStates receives the same path.
                If IO.File.Exists(filedirfinalload) = True Then
                    GetGroupBox4().Enabled = True
                    GetGroupBox4().Text = filedirfinalload
                    RefreshButtonStates(filedirfinalload)
                    ' CheckBox22 and CheckBox32 both get the file name with the extension literal
                    ' removed, and every other check box is derived from one of them. The pairs
                    ' (6,7), (8,9), (4,5), (62,72), (2,3) and (42,52) replace the same literal
                    ' with the caption of GroupBox72, 42, 62, 32, 52 and 22 respectively, so the
                    ' two boxes of each pair always show identical text.
                    GetCheckBox22().Text = filedir5.Replace(DecodeLiteral(".ftex"), DecodeLiteral(""))
                    GetCheckBox32().Text = filedir5.Replace(DecodeLiteral(".ftex"), DecodeLiteral(""))
                    GetCheckBox10().Text = GetCheckBox22().Text
                    GetCheckBox11().Text = GetCheckBox32().Text
                    GetCheckBox6().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox72().Text)
                    GetCheckBox7().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox72().Text)
                    GetCheckBox8().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox42().Text)
                    GetCheckBox9().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox42().Text)
                    GetCheckBox4().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox62().Text)
                    GetCheckBox5().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox62().Text)
                    GetCheckBox62().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox32().Text)
                    GetCheckBox72().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox32().Text)
                    GetCheckBox2().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox52().Text)
                    GetCheckBox3().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox52().Text)
                    GetCheckBox42().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox22().Text)
                    GetCheckBox52().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox22().Text)
                    ' GenerateDataFiles runs only after every caption has been set, and only when
                    ' autoApply is on. With autoApply off, choosing a slot only updates the
                    ' captions.
                    If autoApply = True Then
                        GenerateDataFiles()
                    End If
                Else
                    ' When there is no file for this slot, the group box is cleared and disabled.
                    ' Every check box caption is copied from the cleared CheckBox22 or CheckBox32
                    ' text, so no literal replacement happens on this path.
                    GetGroupBox4().Text = DecodeLiteral("")
                    GetGroupBox4().Enabled = False

                    GetCheckBox22().Text = DecodeLiteral("")
                    GetCheckBox32().Text = DecodeLiteral("")

                    GetCheckBox10().Text = GetCheckBox22().Text
                    GetCheckBox11().Text = GetCheckBox32().Text

                    GetCheckBox6().Text = GetCheckBox22().Text
                    GetCheckBox7().Text = GetCheckBox32().Text

                    GetCheckBox4().Text = GetCheckBox22().Text
                    GetCheckBox5().Text = GetCheckBox32().Text

                    GetCheckBox2().Text = GetCheckBox22().Text
                    GetCheckBox3().Text = GetCheckBox32().Text

                    GetCheckBox8().Text = GetCheckBox22().Text
                    GetCheckBox9().Text = GetCheckBox32().Text
                    GetCheckBox62().Text = GetCheckBox22().Text
                    GetCheckBox72().Text = GetCheckBox32().Text
                    GetCheckBox42().Text = GetCheckBox22().Text
                    GetCheckBox52().Text = GetCheckBox32().Text

                    ' The two preview files in the application folder are removed together, but
                    ' only the first one's existence is checked. File.Delete does not throw when
                    ' the second file is absent.
                    If IO.File.Exists(Application.StartupPath & DecodeLiteral("\DDSImage.dds")) = True Then
                        IO.File.Delete(Application.StartupPath & DecodeLiteral("\DDSImage.dds"))
                        IO.File.Delete(Application.StartupPath & DecodeLiteral("\DDSImage.dds.hmddsimage"))
                    End If
                End If
            ElseIf IsSecondaryMode = True Then

                ' In secondary mode the path is the caption plus the extension literal alone,
                ' independent of _slotIndex.
                Dim filedir4 = GetGroupBox2().Text.Replace(DecodeLiteral("\"), DecodeLiteral("/"))
                Dim filedir6 As String = DecodeLiteral(".ftex")
                Dim filedirfinalload As String = DecodeLiteral("")
                filedirfinalload = filedir4 & filedir6

                If IO.File.Exists(filedirfinalload) = True Then
                    ' Items(_slotIndex) relies on the index set by the chain above. If the file
                    ' exists but this row's text equals the decoded literal, nothing in the branch
                    ' runs and the captions from the previous selection stay in place.
                    If Not (GetListView32().Items(_slotIndex).Text = DecodeLiteral("")) Then
                        GetGroupBox4().Enabled = True
                        GetGroupBox4().Text = filedirfinalload

                        RefreshButtonStates(filedirfinalload)

                        ' Here the base text is the unpadded slot number followed by a literal, so
                        ' slot 7 yields 7 rather than the prefixed form used in primary mode.
                        GetCheckBox22().Text = _slotIndex & DecodeLiteral("")
                        GetCheckBox32().Text = _slotIndex & DecodeLiteral("")

                        GetCheckBox10().Text = GetCheckBox22().Text
                        GetCheckBox11().Text = GetCheckBox32().Text

                        GetCheckBox6().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox72().Text)
                        GetCheckBox7().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox72().Text)

                        GetCheckBox8().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox42().Text)
                        GetCheckBox9().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox42().Text)

                        GetCheckBox4().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox62().Text)
                        GetCheckBox5().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox62().Text)

                        GetCheckBox62().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox32().Text)
                        GetCheckBox72().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox32().Text)

                        GetCheckBox2().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox52().Text)
                        GetCheckBox3().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox52().Text)

                        GetCheckBox42().Text = GetCheckBox22().Text.Replace(DecodeLiteral("ps3"), GetGroupBox22().Text)
                        GetCheckBox52().Text = GetCheckBox32().Text.Replace(DecodeLiteral("ps3"), GetGroupBox22().Text)

                        If autoApply = True Then
                            GenerateDataFiles()
                        End If
                    End If
                Else
                    ' This is the same clearing as in the primary branch, reached only when the
                    ' shared file is missing.
                    GetGroupBox4().Text = DecodeLiteral("")
                    GetGroupBox4().Enabled = False

                    GetCheckBox22().Text = DecodeLiteral("")
                    GetCheckBox32().Text = DecodeLiteral("")

                    GetCheckBox10().Text = GetCheckBox22().Text
                    GetCheckBox11().Text = GetCheckBox32().Text

                    GetCheckBox6().Text = GetCheckBox22().Text
                    GetCheckBox7().Text = GetCheckBox32().Text

                    GetCheckBox4().Text = GetCheckBox22().Text
                    GetCheckBox5().Text = GetCheckBox32().Text

                    GetCheckBox2().Text = GetCheckBox22().Text
                    GetCheckBox3().Text = GetCheckBox32().Text

                    GetCheckBox8().Text = GetCheckBox22().Text
                    GetCheckBox9().Text = GetCheckBox32().Text
                    GetCheckBox62().Text = GetCheckBox22().Text
                    GetCheckBox72().Text = GetCheckBox32().Text
                    GetCheckBox42().Text = GetCheckBox22().Text
                    GetCheckBox52().Text = GetCheckBox32().Text

                    If IO.File.Exists(Application.StartupPath & DecodeLiteral("\DDSImage.dds")) = True Then
                        IO.File.Delete(Application.StartupPath & DecodeLiteral("\DDSImage.dds"))
                        IO.File.Delete(Application.StartupPath & DecodeLiteral("\DDSImage.dds.hmddsimage"))
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Records which row of GetListView4 is selected: row k gives _sourceSlotOffset the constant
    ''' Value(k+1) and _fileSuffix the value k. _sourceSlotOffset is reset to 0 first, so with no
    ''' selection it stays 0, which WriteSaveFile reads as no source slot. _fileSuffix, by contrast,
    ''' keeps its last value.
    ''' </summary>
    Private Sub CaptureSelectedValues(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listView4.SelectedIndexChanged
        _sourceSlotOffset = 0
        If GetListView4().Items(0).Selected Then
            _sourceSlotOffset = Value01
            _fileSuffix = 0
        ElseIf GetListView4().Items(1).Selected Then
            _sourceSlotOffset = Value02
            _fileSuffix = 1
        ElseIf GetListView4().Items(2).Selected Then
            _sourceSlotOffset = Value03
            _fileSuffix = 2
        ElseIf GetListView4().Items(3).Selected Then
            _sourceSlotOffset = Value04
            _fileSuffix = 3
        ElseIf GetListView4().Items(4).Selected Then
            _sourceSlotOffset = Value05
            _fileSuffix = 4
        ElseIf GetListView4().Items(5).Selected Then
            _sourceSlotOffset = Value06
            _fileSuffix = 5
        ElseIf GetListView4().Items(6).Selected Then
            _sourceSlotOffset = Value07
            _fileSuffix = 6
        ElseIf GetListView4().Items(7).Selected Then
            _sourceSlotOffset = Value08
            _fileSuffix = 7
        ElseIf GetListView4().Items(8).Selected Then
            _sourceSlotOffset = Value09
            _fileSuffix = 8
        ElseIf GetListView4().Items(9).Selected Then
            _sourceSlotOffset = Value10
            _fileSuffix = 9
        ElseIf GetListView4().Items(10).Selected Then
            _sourceSlotOffset = Value11
            _fileSuffix = 10
        ElseIf GetListView4().Items(11).Selected Then
            _sourceSlotOffset = Value12
            _fileSuffix = 11
        ElseIf GetListView4().Items(12).Selected Then
            _sourceSlotOffset = Value13
            _fileSuffix = 12
        ElseIf GetListView4().Items(13).Selected Then
            _sourceSlotOffset = Value14
            _fileSuffix = 13
        ElseIf GetListView4().Items(14).Selected Then
            _sourceSlotOffset = Value15
            _fileSuffix = 14
        ElseIf GetListView4().Items(15).Selected Then
            _sourceSlotOffset = Value16
            _fileSuffix = 15
        ElseIf GetListView4().Items(16).Selected Then
            _sourceSlotOffset = Value17
            _fileSuffix = 16
        ElseIf GetListView4().Items(17).Selected Then
            _sourceSlotOffset = Value18
            _fileSuffix = 17
        ElseIf GetListView4().Items(18).Selected Then
            _sourceSlotOffset = Value19
            _fileSuffix = 18
        ElseIf GetListView4().Items(19).Selected Then
            _sourceSlotOffset = Value20
            _fileSuffix = 19
        ElseIf GetListView4().Items(20).Selected Then
            _sourceSlotOffset = Value21
            _fileSuffix = 20
        ElseIf GetListView4().Items(21).Selected Then
            _sourceSlotOffset = Value22
            _fileSuffix = 21
        ElseIf GetListView4().Items(22).Selected Then
            _sourceSlotOffset = Value23
            _fileSuffix = 22
        ElseIf GetListView4().Items(23).Selected Then
            _sourceSlotOffset = Value24
            _fileSuffix = 23
        ElseIf GetListView4().Items(24).Selected Then
            _sourceSlotOffset = Value25
            _fileSuffix = 24
        ElseIf GetListView4().Items(25).Selected Then
            _sourceSlotOffset = Value26
            _fileSuffix = 25
        ElseIf GetListView4().Items(26).Selected Then
            _sourceSlotOffset = Value27
            _fileSuffix = 26
        ElseIf GetListView4().Items(27).Selected Then
            _sourceSlotOffset = Value28
            _fileSuffix = 27
        ElseIf GetListView4().Items(28).Selected Then
            _sourceSlotOffset = Value29
            _fileSuffix = 28
        ElseIf GetListView4().Items(29).Selected Then
            _sourceSlotOffset = Value30
            _fileSuffix = 29
        ElseIf GetListView4().Items(30).Selected Then
            _sourceSlotOffset = Value31
            _fileSuffix = 30
        ElseIf GetListView4().Items(31).Selected Then
            _sourceSlotOffset = Value32
            _fileSuffix = 31
        ElseIf GetListView4().Items(32).Selected Then
            _sourceSlotOffset = Value33
            _fileSuffix = 32
        ElseIf GetListView4().Items(33).Selected Then
            _sourceSlotOffset = Value34
            _fileSuffix = 33
        ElseIf GetListView4().Items(34).Selected Then
            _sourceSlotOffset = Value35
            _fileSuffix = 34
        ElseIf GetListView4().Items(35).Selected Then
            _sourceSlotOffset = Value36
            _fileSuffix = 35
        ElseIf GetListView4().Items(36).Selected Then
            _sourceSlotOffset = Value37
            _fileSuffix = 36
        ElseIf GetListView4().Items(37).Selected Then
            _sourceSlotOffset = Value38
            _fileSuffix = 37
        ElseIf GetListView4().Items(38).Selected Then
            _sourceSlotOffset = Value39
            _fileSuffix = 38
        ElseIf GetListView4().Items(39).Selected Then
            _sourceSlotOffset = Value40
            _fileSuffix = 39
        ElseIf GetListView4().Items(40).Selected Then
            _sourceSlotOffset = Value41
            _fileSuffix = 40
        ElseIf GetListView4().Items(41).Selected Then
            _sourceSlotOffset = Value42
            _fileSuffix = 41
        ElseIf GetListView4().Items(42).Selected Then
            _sourceSlotOffset = Value43
            _fileSuffix = 42
        ElseIf GetListView4().Items(43).Selected Then
            _sourceSlotOffset = Value44
            _fileSuffix = 43
        ElseIf GetListView4().Items(44).Selected Then
            _sourceSlotOffset = Value45
            _fileSuffix = 44
        ElseIf GetListView4().Items(45).Selected Then
            _sourceSlotOffset = Value46
            _fileSuffix = 45
        ElseIf GetListView4().Items(46).Selected Then
            _sourceSlotOffset = Value47
            _fileSuffix = 46
        ElseIf GetListView4().Items(47).Selected Then
            _sourceSlotOffset = Value48
            _fileSuffix = 47
        ElseIf GetListView4().Items(48).Selected Then
            _sourceSlotOffset = Value49
            _fileSuffix = 48
        ElseIf GetListView4().Items(49).Selected Then
            _sourceSlotOffset = Value50
            _fileSuffix = 49
        End If
    End Sub
    ''' <summary>
    ''' Button8 dispatches by mode: primary mode copies a texture record between slots through
    ''' WriteSaveFile, and secondary mode calls ApplyPatches. With neither mode set, the click does
    ''' nothing.
    ''' </summary>
    Private Sub OnApplyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If IsPrimaryMode = True Then
            WriteSaveFile()
        ElseIf IsSecondaryMode = True Then
            ApplyPatches()
        End If
    End Sub
    ''' <summary>
    ''' Copies the 1920-byte texture record of the source slot into the target slot. The source is
    ''' _sourceSlotOffset in the file at SecondaryPath and the target is _offsetStep in _filePath,
    ''' both counted from _baseOffset. It then copies the matching per-slot data file, clears both
    ''' list selections and reloads the rows. It depends on the two selection handlers having set
    ''' the slot fields beforehand.
    ''' </summary>
    Private Sub WriteSaveFile()
        ' slotText is declared outside the Try because the second Try needs it for the target file
        ' name.
        Dim slotText As String = _slotIndex
        Dim BR As PatchFile = Nothing
        Dim BR2 As PatchFile = Nothing
        Try
            BR = New PatchFile(SecondaryPath, PatchFile.EndianType.BigEndian, 0L)
            BR2 = New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)
            ' The same prefix rule as in OnItemSelectionChanged applies to both indices: 0 to 9
            ' get the prefix literal, and 10 to 49 stay unchanged.
            If _fileSuffix <= 9 Then
                _fileSuffix = DecodeLiteral("0") & _fileSuffix
            End If
            If _slotIndex <= 9 Then
                slotText = DecodeLiteral("0") & _slotIndex
            End If

            ' A zero source offset skips the record copy, but the data-file copy in the second Try
            ' still runs.
            If Not _sourceSlotOffset = 0 Then
                BR.StreamPosition = CULng(CStr(_baseOffset + CDec(_sourceSlotOffset)))
                ' The slot fields written below lie inside these 1920 bytes and overwrite the
                ' copied values.
                Dim TextureFileBytes As Byte() = BR.Reader.ReadBytes(1920)

                ' A zero target offset leaves through Exit Sub. The Finally block still closes
                ' both files, but the data-file copy, the deselection and LoadRows are skipped.
                If Not _offsetStep = 0 Then
                    BR2.StreamPosition = CULng(CStr(_baseOffset + CDec(_offsetStep)))

                    BR2.Writer.WriteBytes(TextureFileBytes)

                    ' The copied record still holds the source slot's numbers, so they are
                    ' rewritten for the target. The slot index goes to +52 and 1000 plus the slot
                    ' index goes twice, to +266 and +268. For target slot 12 that is 12, then 1012
                    ' and 1012.
                    BR2.StreamPosition = CULng(CStr(_baseOffset + CDec(_offsetStep) + 52))
                    BR2.Writer.WriteInt16(CShort(_slotIndex))
                    BR2.StreamPosition = CULng(CStr(_baseOffset + CDec(_offsetStep) + 266))
                    BR2.Writer.WriteInt16(Convert.ToInt16(CDec(1000 + _slotIndex)))
                    BR2.Writer.WriteInt16(Convert.ToInt16(CDec(1000 + _slotIndex)))

                    ' Both streams are closed before ComputeNewChecksums and UpdateBaseChecksum
                    ' run on _filePath, so the checksum updates follow all the writes.
                    BR.CloseStream()
                    BR2.CloseStream()

                    ComputeNewChecksums(_filePath)
                    UpdateBaseChecksum(_filePath)

                    Array.Clear(TextureFileBytes, 0, TextureFileBytes.Length)
                Else
                    Exit Sub
                End If
            End If
        Catch
            ' Any failure in the record copy shows this message, and execution then continues with
            ' the data-file copy below.
            MsgBox(DecodeLiteral("Fehler beim Speichern. Um die Textur zu übernehmen, selektiere diese in der Liste zweimal."))
        Finally
            If BR IsNot Nothing Then BR.CloseStream()
            If BR2 IsNot Nothing Then BR2.CloseStream()
        End Try
        Try
            ' The target data file is _filePath with a literal removed plus the prefixed slotText.
            ' The source is SecondaryPath plus _fileSuffix. A missing source file is skipped
            ' without a message.
            Dim targetSlotFile As String = _filePath.Replace(DecodeLiteral("ps3"), DecodeLiteral("")) & slotText & DecodeLiteral("")
            Dim sourceSlotFile As String = SecondaryPath.Replace(DecodeLiteral("\"), DecodeLiteral("/")) & _fileSuffix & DecodeLiteral("")
            If IO.File.Exists(sourceSlotFile) Then
                ' An existing target is deleted first because File.Copy without the overwrite flag
                ' throws when the destination exists. WriteOffsets then runs on the fresh copy.
                If Not IO.File.Exists(targetSlotFile) Then
                    IO.File.Copy(sourceSlotFile, targetSlotFile)
                    WriteOffsets(targetSlotFile)
                Else
                    IO.File.Delete(targetSlotFile)
                    IO.File.Copy(sourceSlotFile, targetSlotFile)
                    WriteOffsets(targetSlotFile)
                End If
            End If
        Catch
            ' A failure in the data-file copy is reported here, and the lists are still deselected
            ' and reloaded afterwards.
            MsgBox(DecodeLiteral("Fehler beim Speichern. Öffne die PES13.cpk, HALTE CTRL GEDRÜCKT und exportiere die Datei Nummer. Wenn du die Datei importierst, SETZE unbedingt einen HAKEN bei Max. Komp. Level. Diese Tabs beinhalten JEWEILS 10 Dionas. Mit der roten Minimize-Taste am oberem Rand, minimierst du diese Warnung, beende damit auch das Programm und erstelle das Mapping für die gleichen Tabs in der PES14.cpk."), MsgBoxStyle.Exclamation)
        End Try
        Dim i3 As Integer
        ' Both lists are fully deselected, so the next transfer starts from a fresh source and
        ' target choice. LoadRows then rereads _filePath to show the updated slots.
        For i3 = 0 To GetListView32().Items.Count - 1
            GetListView32().Items(i3).Selected = False
        Next
        Dim i4 As Integer
        For i4 = 0 To GetListView4().Items.Count - 1
            GetListView4().Items(i4).Selected = False
        Next
        LoadRows(_filePath)
    End Sub

#End Region

End Class
