Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans 128 consecutive positions of the file at _filePath and turns every byte equal to 1
    ''' into 0, leaving other values alone. In primary mode the scan starts at _baseOffset +
    ''' 1148044, and each cleared byte also lowers _baseChecksum by 1. In secondary mode the scan
    ''' starts at _baseOffset + 2401420 and _baseChecksum is untouched. Because of the ElseIf, only
    ''' the primary branch runs when both flags are set, and nothing changes when neither is set.
    ''' </summary>
    Private Sub ApplyOffsetPatches(ByVal fileName As String)
        Try
            ' Reads and writes go through two separate PatchFile objects on the same file, so each
            ' keeps its own position, and the writer has to be moved to the byte just read before
            ' writing.
            Dim myReader As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)
            Dim myWriter As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0L)
            If IsPrimaryMode = True Then
                ' seek_add is a String, so the sum is stored as text, and seek_add += 1 converts
                ' it to a number, adds 1 and stores text again. With _baseOffset 0 the loop visits
                ' positions 1148044 through 1148171.
                Dim seek_add As String = _baseOffset + 1148044
                For x = 0 To 127
                    myReader.StreamPosition = seek_add
                    ' Only the value 1 triggers a write. A second call on an unchanged file finds
                    ' no 1 bytes in the range, so it writes nothing and leaves _baseChecksum
                    ' alone.
                    If myReader.Reader.ReadByte = 1 Then
                        myWriter.StreamPosition = seek_add
                        myWriter.Writer.WriteByte(0)
                        ' The byte just went from 1 to 0, so _baseChecksum drops by exactly that
                        ' 1. Three such bytes in the range leave it 3 lower than before the call.
                        _baseChecksum -= 1
                    End If
                    seek_add += 1
                Next x
            ElseIf IsSecondaryMode = True Then
                ' Same scan from a different start: with _baseOffset 0 it covers 2401420 through
                ' 2401547, and no checksum is adjusted.
                Dim seek_add As String = _baseOffset + 2401420
                For x = 0 To 127
                    myReader.StreamPosition = seek_add
                    If myReader.Reader.ReadByte = 1 Then
                        myWriter.StreamPosition = seek_add
                        myWriter.Writer.WriteByte(0)
                    End If
                    seek_add += 1
                Next x
            End If
            ' Reached only when the scan finishes without an exception.
            myReader.CloseStream()
            myWriter.CloseStream()
        Catch
            ' A failure while opening, seeking, reading or writing stops the scan with a message
            ' box. Bytes already changed and _baseChecksum decrements already made are kept.
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"))
        End Try
    End Sub

    ''' <summary>
    ''' Handlers 01 to 12 pair with handlers 14 numbers higher (01 with 15, up to 12 with 26):
    ''' checking the box from one accessor clears the box from the other. This keeps at most one box
    ''' of a pair checked while allowing both to be clear. The tests use the accessor results, not
    ''' sender. Because these handlers only ever clear boxes, any chain of CheckedChanged events
    ''' they set off stops once no further box can be cleared.
    ''' </summary>
    Private Sub ClearPartnerOption01(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If GetCheckH().Checked = True Then
            GetStrictCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption02(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If GetCheckG().Checked = True Then
            GetNotifyCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption03(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        If GetCheckF().Checked = True Then
            GetTraceCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption04(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        If GetCheckE().Checked = True Then
            GetDebugCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption05(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        If GetCheckD().Checked = True Then
            GetLoggingCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption06(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        If GetCheckC().Checked = True Then
            GetCompactCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption07(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        If GetCheckB().Checked = True Then
            GetCheckI().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption08(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        If GetCheckA().Checked = True Then
            GetShowHiddenCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption09(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        If GetArchiveCheck().Checked = True Then
            GetAutoSaveCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption10(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        If GetBackupCheck().Checked = True Then
            GetRequiredCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption11(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        If GetSecureCheck().Checked = True Then
            GetReadOnlyCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption12(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        If GetCaseCheck().Checked = True Then
            GetVisibleCheck().Checked = False
        End If
    End Sub
    ''' <summary>
    ''' J and K form the exception to the n and n + 14 pairing: this handler and
    ''' ClearPartnerOption14 clear each other's box.
    ''' </summary>
    Private Sub ClearPartnerOption13(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckJ.CheckedChanged
        If GetCheckJ().Checked = True Then
            GetCheckK().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption14(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If GetCheckK().Checked = True Then
            GetCheckJ().Checked = False
        End If
    End Sub
    ''' <summary>
    ''' This is the reverse side of ClearPartnerOption01: checking the box from GetStrictCheck
    ''' clears the one from GetCheckH.
    ''' </summary>
    Private Sub ClearPartnerOption15(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        If GetStrictCheck().Checked = True Then
            GetCheckH().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption16(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        If GetNotifyCheck().Checked = True Then
            GetCheckG().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption17(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged
        If GetTraceCheck().Checked = True Then
            GetCheckF().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption18(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged
        If GetDebugCheck().Checked = True Then
            GetCheckE().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption19(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21.CheckedChanged
        If GetLoggingCheck().Checked = True Then
            GetCheckD().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption20(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22.CheckedChanged
        If GetCompactCheck().Checked = True Then
            GetCheckC().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption21(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23.CheckedChanged
        If GetCheckI().Checked = True Then
            GetCheckB().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption22(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox24.CheckedChanged
        If GetShowHiddenCheck().Checked = True Then
            GetCheckA().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption23(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox25.CheckedChanged
        If GetAutoSaveCheck().Checked = True Then
            GetArchiveCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption24(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox26.CheckedChanged
        If GetRequiredCheck().Checked = True Then
            GetBackupCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption25(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox27.CheckedChanged
        If GetReadOnlyCheck().Checked = True Then
            GetSecureCheck().Checked = False
        End If
    End Sub
    Private Sub ClearPartnerOption26(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox28.CheckedChanged
        If GetVisibleCheck().Checked = True Then
            GetCaseCheck().Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Stores the chosen folder both in selectedFolder and as the text of GetOptionsGroup2. The
    ''' extraction methods below build their source and output paths from that text, not from
    ''' selectedFolder.
    ''' </summary>
    Private Sub BrowseFolderClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderBrowseButton.Click
        selectedFolder = ShowFolderBrowser()
        ' In VB, comparing a String with Nothing treats Nothing as empty, so a cancelled dialog
        ' skips this block. selectedFolder then becomes Nothing while the group text and the file
        ' list still show the earlier folder.
        If selectedFolder <> Nothing Then
            GetOptionsGroup2().Text = selectedFolder
            ListFolderFiles()
            GetButton12().Enabled = True
            GetCheckBox1().Enabled = True
            GetButton22().Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns the picked path on OK, and Nothing for any other dialog result such as Cancel.
    ''' </summary>
    Private Function ShowFolderBrowser() As String
        Dim dialog As New FolderBrowserDialog
        If dialog.ShowDialog = DialogResult.OK Then
            selectedFolder = Nothing
            Return dialog.SelectedPath
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Lists only files directly inside selectedFolder, since GetFiles without options does not
    ''' recurse, and keeps those whose Extension equals the DecodeLiteral value. The list is cleared
    ''' first and i grows only when a row is added, so i always equals the index of the row just
    ''' added, which Items(i) depends on.
    ''' </summary>
    Private Sub ListFolderFiles()
        Dim folder As New IO.DirectoryInfo(selectedFolder)
        Dim myfiles As IO.FileInfo() = folder.GetFiles()
        Dim i As Integer = 0
        GetResultList().Items.Clear()
        For Each file As IO.FileInfo In myfiles
            If file.Extension = DecodeLiteral("-űɲ") Then
                GetResultList().Items.Add(DecodeLiteral(""))
                GetResultList().Items(i).SubItems.Add(file.ToString)
                i = i + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' For each checked row, selects it and extracts from the file named in its subitem 1:
    ''' ExtractBlockToFile in primary mode, ExtractBlockByName in secondary mode. These are two
    ''' separate If blocks, so both run one after the other when both flags are set. Afterwards
    ''' every row is unchecked and CheckBox1 is disabled; BrowseFolderClicked enables it again after
    ''' the next folder pick.
    ''' </summary>
    Private Sub ApplySelectedPatches(ByVal sender As Object, ByVal e As System.EventArgs) Handles button9.Click
        If IsPrimaryMode = True Then
            Dim ListViewIDs As Integer
            Dim fileName As String
            ' With CheckBox1 checked, every row is checked first, so the loop below processes the
            ' whole list.
            If GetCheckBox1().Checked = True Then
                For ListViewIDs = 0 To GetResultList().Items.Count - 1
                    GetResultList().Items(ListViewIDs).Checked = True
                Next
            End If
            fileName = DecodeLiteral("")
            For ListViewIDs = 0 To GetResultList().Items.Count - 1
                If GetResultList().Items(ListViewIDs).Checked = True Then
                    GetResultList().Items(ListViewIDs).Selected = True
                    fileName = GetResultList().Items(ListViewIDs).SubItems(1).Text
                    ExtractBlockToFile(fileName)
                End If
            Next
            ' The message appears even when no row was checked or an extraction failed, because
            ' the extract methods report their own errors and return normally.
            MsgBox(DecodeLiteral(""), MsgBoxStyle.Information)
            For ResetID = 0 To GetResultList().Items.Count - 1
                GetResultList().Items(ResetID).Checked = False
            Next
            GetCheckBox1().Enabled = False
        End If
        If IsSecondaryMode = True Then
            Dim ListViewIDs As Integer
            Dim fileName As String
            If GetCheckBox1().Checked = True Then
                For ListViewIDs = 0 To GetResultList().Items.Count - 1
                    GetResultList().Items(ListViewIDs).Checked = True
                Next
            End If
            fileName = DecodeLiteral("")
            For ListViewIDs = 0 To GetResultList().Items.Count - 1
                If GetResultList().Items(ListViewIDs).Checked = True Then
                    GetResultList().Items(ListViewIDs).Selected = True
                    fileName = GetResultList().Items(ListViewIDs).SubItems(1).Text
                    ExtractBlockByName(fileName)
                End If
            Next
            MsgBox(DecodeLiteral(""), MsgBoxStyle.Information)
            For ResetID = 0 To GetResultList().Items.Count - 1
                GetResultList().Items(ResetID).Checked = False
            Next
            GetCheckBox1().Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Reads a length field at 53268 and a 24-length name at 53284, which is also left in
    ''' TextBox12. It then reads the length minus 8360 bytes from 61608 and writes them to the
    ''' chosen folder, under that name plus a DecodeLiteral suffix. These offsets are the 20, 36 and
    ''' 8360 of ExtractBlockByName shifted by 53248.
    ''' </summary>
    Private Sub ExtractBlockToFile(ByVal sourceName As String)
        Try
            Dim sourcePath As String = GetOptionsGroup2().Text + DecodeLiteral("]") + sourceName
            Dim pal_location As String = GetOptionsGroup2().Text + DecodeLiteral("]")
            Dim palfilename As String = DecodeLiteral("")
            Dim myreader = New PatchFile(sourcePath, PatchFile.EndianType.BigEndian, 0L)
            myreader.Reader.Position = 53268
            Dim len As Integer = myreader.Reader.ReadInt32
            myreader.Reader.Position = 53284
            GetTextBox12().Text = myreader.Reader.ReadString(24)
            ' For example, a stored value of 10360 gives 10360 − 8360 = 2000 bytes read from
            ' 61608. The subtraction is done in Decimal and converted back to Integer.
            len = Convert.ToInt32(len - 8360D)
            myreader.Reader.Position = 61608
            Dim img_array() As Byte = myreader.Reader.ReadBytes(len, PatchFile.EndianType.Little)
            palfilename = GetTextBox12().Text + DecodeLiteral("*ŧɦͲ")
            'save file
            If IsInsideFolder(GetOptionsGroup2().Text, pal_location + palfilename) Then
                File.WriteAllBytes((pal_location + palfilename), img_array)
            Else
                MsgBox(DecodeLiteral("@Ŷɱͭѳ"), MsgBoxStyle.Critical)
            End If
            'cleanup
            myreader.CloseStream()
            Array.Clear(img_array, 0, img_array.Length)
        Catch
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"), MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Same extraction as ExtractBlockToFile, but at offsets 20, 36 and 8360. For example, a stored
    ''' value of 9000 gives 640 bytes read from 8360. The output name is sourceName after a Replace
    ''' of one DecodeLiteral value by another, plus the suffix, so the 24-length name only ends up
    ''' in TextBox12.
    ''' </summary>
    Private Sub ExtractBlockByName(ByVal sourceName As String)
        Try
            Dim sourcePath As String = GetOptionsGroup2().Text + DecodeLiteral("]") + sourceName
            Dim pal_location As String = GetOptionsGroup2().Text + DecodeLiteral("]")
            Dim palfilename As String = DecodeLiteral("")
            Dim myreader = New PatchFile(sourcePath, PatchFile.EndianType.BigEndian, 0L)
            myreader.Reader.Position = 20
            Dim len As Integer = myreader.Reader.ReadInt32
            myreader.Reader.Position = 36
            GetTextBox12().Text = myreader.Reader.ReadString(24)
            len = Convert.ToInt32(len - 8360D)
            myreader.Reader.Position = 8360
            Dim img_array() As Byte = myreader.Reader.ReadBytes(len, PatchFile.EndianType.Little)
            palfilename = sourceName.Replace(DecodeLiteral("/"), DecodeLiteral("")) + DecodeLiteral("*ŧɦͲ")
            'save file
            File.WriteAllBytes((pal_location + palfilename), img_array)
            'cleanup
            myreader.CloseStream()
            Array.Clear(img_array, 0, img_array.Length)
        Catch
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"), MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when the file at the StartupPath-based path exists. Every row, checked or not, is
    ''' selected and extracted into the startup folder by ExtractSelectedBlock. Only after all rows
    ''' are done is the executable in the startup folder started with the single argument "4".
    ''' </summary>
    Private Sub LaunchTargetProcess(ByVal sender As Object, ByVal e As System.EventArgs) Handles button10.Click
        If File.Exists(Application.StartupPath + DecodeLiteral("")) = True Then
            Dim ListViewIDs As Integer
            Dim fileName As String
            fileName = DecodeLiteral("")
            For ListViewIDs = 0 To GetResultList().Items.Count - 1
                GetResultList().Items(ListViewIDs).Selected = True
                fileName = GetResultList().Items(ListViewIDs).SubItems(1).Text
                ExtractSelectedBlock(fileName)
            Next
            Process.Start((Application.StartupPath + "\" + "ArrowList.exe"), CStr(4))
        End If
    End Sub
    ''' <summary>
    ''' Extracts one file's data block into the application's startup folder rather than the chosen
    ''' folder. The primary branch uses offsets 53268 and 61608 and names the output by replacing,
    ''' in sourceName, the DecodeLiteral value that ListFolderFiles matches extensions against. The
    ''' secondary branch uses 20 and 8360 and names the output as ExtractBlockByName does. Neither
    ''' branch reads the 24-length name field.
    ''' </summary>
    Private Sub ExtractSelectedBlock(ByVal sourceName As String)
        Try
            If IsPrimaryMode = True Then
                Dim sourcePath = GetOptionsGroup2().Text + DecodeLiteral("]") + sourceName
                Dim folder_location = Application.StartupPath + "\"
                Dim filename As String = DecodeLiteral("")
                'file select
                Dim myReader = New PatchFile(sourcePath, PatchFile.EndianType.BigEndian, 0L)
                myReader.Reader.Position = 53268
                Dim len As Integer = myReader.Reader.ReadInt32
                len = Convert.ToInt32(len - 8360D)
                myReader.Reader.Position = 61608
                Dim img_array() As Byte = myReader.Reader.ReadBytes(len, PatchFile.EndianType.Little)
                filename = sourceName.Replace(DecodeLiteral("-űɲ"), DecodeLiteral("*ŧɦͲ"))
                'save file
                File.WriteAllBytes((folder_location + filename), img_array)
                'cleanup
                myReader.CloseStream()
                Array.Clear(img_array, 0, img_array.Length)
            End If
            If IsSecondaryMode = True Then
                Dim sourcePath = GetOptionsGroup2().Text + DecodeLiteral("]") + sourceName
                Dim folder_location = Application.StartupPath + "\"
                Dim filename As String = DecodeLiteral("")
                'file select
                Dim myReader = New PatchFile(sourcePath, PatchFile.EndianType.BigEndian, 0L)
                myReader.Reader.Position = 20
                Dim len As Integer = myReader.Reader.ReadInt32
                len = Convert.ToInt32(len - 8360D)
                myReader.Reader.Position = 8360
                Dim img_array() As Byte = myReader.Reader.ReadBytes(len, PatchFile.EndianType.Little)
                filename = sourceName.Replace(DecodeLiteral("/"), DecodeLiteral("")) + DecodeLiteral("*ŧɦͲ")
                'save file
                File.WriteAllBytes((folder_location + filename), img_array)
                'cleanup
                myReader.CloseStream()
                Array.Clear(img_array, 0, img_array.Length)
            End If
        Catch
            MsgBox(DecodeLiteral("@Ŷɱͭѳ"), MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves both paths with Path.GetFullPath, so . and .. segments are collapsed before
    ''' comparing. The trailing separator added to root stops a sibling with the same prefix from
    ''' matching: with folder D:\out, D:\output\a.bin is rejected and D:\out\a.bin accepted. The
    ''' folder itself is rejected, and letter case is ignored.
    ''' </summary>
    Private Shared Function IsInsideFolder(ByVal folder As String, ByVal target As String) As Boolean
        Dim root As String = Path.GetFullPath(folder)
        If Not root.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            root &= Path.DirectorySeparatorChar
        End If
        Return Path.GetFullPath(target).StartsWith(root, StringComparison.OrdinalIgnoreCase)
    End Function
    ''' <summary>
    ''' Swaps the two bytes of each pair in place and returns the same array object, so the caller's
    ''' array changes too. An odd trailing byte stays put, so {1, 2, 3, 4, 5} becomes {2, 1, 4, 3,
    ''' 5}. Empty and one-byte arrays come back unchanged because the loop bound is below 0.
    ''' </summary>
    Private Function SwapByteOrderPairs(registers As Byte()) As Byte()
        Dim RegisterBlock = registers
        For i As Integer = 0 To RegisterBlock.Length() - 2 Step 2 'goes in twos
            Array.Reverse(RegisterBlock, i, 2) ' reading in twos, the value for reverse is the length not the total number that will be looked at
        Next
        Return RegisterBlock
    End Function
    ''' <summary>
    ''' The eight boxes are cleared only after ExportFiles returns, so during that call they still
    ''' hold the user's choices.
    ''' </summary>
    Private Sub ResetAllOptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Click
        ExportFiles()
        GetCheckBox22().Checked = False
        GetCheckBox32().Checked = False
        GetCheckBox7().Checked = False
        GetCheckBox6().Checked = False
        GetCheckBox4().Checked = False
        GetCheckBox5().Checked = False
        GetCheckBox2().Checked = False
        GetCheckBox3().Checked = False
    End Sub
    ''' <summary>
    ''' CheckedChanged fires on unchecking as well as checking, and the GetRadioButton22 test skips
    ''' the work unless that button is checked. It shows GroupBox3 in front of the hidden boxes 4, 6
    ''' and 7, and sets the four buttons opposite to ShowMainPanel.
    ''' </summary>
    Private Sub ShowOptionsPanel(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioButton6.CheckedChanged
        If GetRadioButton22().Checked = True Then
            GetGroupBox4().Visible = False
            GetGroupBox4().SendToBack()
            GetGroupBox6().Visible = False
            GetGroupBox6().SendToBack()
            GetGroupBox7().Visible = False
            GetGroupBox7().SendToBack()
            GetGroupBox4().Enabled = False
            GetGroupBox3().Visible = True
            GetGroupBox3().BringToFront()
            GetButton8().Enabled = True
            GetButton72().Enabled = True
            GetButton62().Enabled = True
            GetButton52().Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Handles Click rather than CheckedChanged. It shows GroupBox4 over 3, 6 and 7 and reverses
    ''' the button states set by ShowOptionsPanel. The first ListView32 row is selected only if one
    ''' exists, since Items(0) on an empty list throws.
    ''' </summary>
    Private Sub ShowMainPanel(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioButton7.Click
        If GetRadioButton32().Checked = True Then
            GetGroupBox3().Visible = False
            GetGroupBox3().SendToBack()
            GetGroupBox6().Visible = False
            GetGroupBox6().SendToBack()
            GetGroupBox7().Visible = False
            GetGroupBox7().SendToBack()
            GetGroupBox4().Visible = True
            GetGroupBox4().BringToFront()
            If GetListView32().Items.Count > 0 Then GetListView32().Items(0).Selected = True
            GetButton8().Enabled = False
            GetButton72().Enabled = False
            GetButton62().Enabled = False
            GetButton52().Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' SelectPatchFiles runs first, so blockFileA to blockFileH are filled or cleared before
    ''' PatchSavedata in primary mode or PatchSavedataAtOffset in secondary mode. With the ElseIf,
    ''' primary wins when both flags are set. The eight boxes are cleared afterwards whatever
    ''' happened.
    ''' </summary>
    Private Sub ResetOptionsAndRun(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageImportButton.Click
        SelectPatchFiles()
        If IsPrimaryMode = True Then
            PatchSavedata()
        ElseIf IsSecondaryMode = True Then
            PatchSavedataAtOffset()
        End If
        GetCheckBox10().Checked = False
        GetCheckBox11().Checked = False
        GetCheckBox8().Checked = False
        GetCheckBox9().Checked = False
        GetCheckBox62().Checked = False
        GetCheckBox72().Checked = False
        GetCheckBox42().Checked = False
        GetCheckBox52().Checked = False
    End Sub
    ''' <summary>
    ''' Sets all eight blockFile fields to Nothing first, so an unchecked box, a cancelled dialog or
    ''' a failed check leaves its field Nothing rather than a path from an earlier run. Boxes C/D,
    ''' E/F and G/H are offered only while GetGroupBox42, GetGroupBox32 and GetGroupBox22 are
    ''' enabled, while A and B are always considered. One dialog is reused, with its FileName preset
    ''' to the box's text.
    ''' </summary>
    Private Sub SelectPatchFiles()
        'begin
        blockFileA = Nothing
        blockFileB = Nothing
        blockFileC = Nothing
        blockFileD = Nothing
        blockFileE = Nothing
        blockFileF = Nothing
        blockFileG = Nothing
        blockFileH = Nothing
        Try
            Dim files As New OpenFileDialog
            If GetCheckBox10().Checked = True Then
                files.Filter = DecodeLiteral("")
                files.Title = DecodeLiteral("")
                files.FileName = GetCheckBox10().Text
                If (files.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    blockFileA = files.FileName
                    ' A, C, E and G are checked with VerifyEntry(512, 256, &H20000), and B, D, F
                    ' and H with (128, 128, &H4000). In both, the third value is the product of
                    ' the first two: 512 × 256 = 131072 = &H20000 and 128 × 128 = 16384 = &H4000.
                    ' A failed check clears the field and unchecks the box.
                    If VerifyEntry(512, 256, &H20000, blockFileA) = False Then
                        blockFileA = Nothing
                        MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
                        GetCheckBox10().Checked = False
                    End If
                Else
                    blockFileA = Nothing
                End If
            End If
            If GetCheckBox11().Checked = True Then
                files.Filter = DecodeLiteral("")
                files.Title = DecodeLiteral("")
                files.FileName = GetCheckBox11().Text
                If (files.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    blockFileB = files.FileName
                    If VerifyEntry(128, 128, &H4000, blockFileB) = False Then
                        blockFileB = Nothing
                        MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
                        GetCheckBox11().Checked = False
                    End If
                Else
                    blockFileB = Nothing
                End If
            End If
            If GetGroupBox42().Enabled = True Then
                If GetCheckBox8().Checked = True Then
                    files.Filter = DecodeLiteral("")
                    files.Title = DecodeLiteral("")
                    files.FileName = GetCheckBox8().Text
                    If (files.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                        blockFileC = files.FileName
                        If VerifyEntry(512, 256, &H20000, blockFileC) = False Then
                            blockFileC = Nothing
                            MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
                            GetCheckBox8().Checked = False
                        End If
                    Else
                        blockFileC = Nothing
                    End If
                End If
                If GetCheckBox9().Checked = True Then
                    files.Filter = DecodeLiteral("")
                    files.Title = DecodeLiteral("")
                    files.FileName = GetCheckBox9().Text
                    If (files.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                        blockFileD = files.FileName
                        If VerifyEntry(128, 128, &H4000, blockFileD) = False Then
                            blockFileD = Nothing
                            MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
                            GetCheckBox9().Checked = False
                        End If
                    Else
                        blockFileD = Nothing
                    End If
                End If
            End If
            If GetGroupBox32().Enabled = True Then
                If GetCheckBox62().Checked = True Then
                    files.Filter = DecodeLiteral("")
                    files.Title = DecodeLiteral("")
                    files.FileName = GetCheckBox62().Text
                    If (files.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                        blockFileE = files.FileName
                        If VerifyEntry(512, 256, &H20000, blockFileE) = False Then
                            blockFileE = Nothing
                            MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
                            GetCheckBox62().Checked = False
                        End If
                    Else
                        blockFileE = Nothing
                    End If
                End If
                If GetCheckBox72().Checked = True Then
                    files.Filter = DecodeLiteral("")
                    files.Title = DecodeLiteral("")
                    files.FileName = GetCheckBox72().Text
                    If (files.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                        blockFileF = files.FileName
                        If VerifyEntry(128, 128, &H4000, blockFileF) = False Then
                            blockFileF = Nothing
                            MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
                            GetCheckBox72().Checked = False
                        End If
                    Else
                        blockFileF = Nothing
                    End If
                End If
            End If
            If GetGroupBox22().Enabled = True Then
                If GetCheckBox42().Checked = True Then
                    files.Filter = DecodeLiteral("")
                    files.Title = DecodeLiteral("")
                    files.FileName = GetCheckBox42().Text
                    If (files.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                        blockFileG = files.FileName
                        If VerifyEntry(512, 256, &H20000, blockFileG) = False Then
                            blockFileG = Nothing
                            MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
                            GetCheckBox42().Checked = False
                        End If
                    Else
                        blockFileG = Nothing
                    End If
                End If
                If GetCheckBox52().Checked = True Then
                    files.Filter = DecodeLiteral("")
                    files.Title = DecodeLiteral("")
                    files.FileName = GetCheckBox52().Text
                    If (files.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                        blockFileH = files.FileName
                        If VerifyEntry(128, 128, &H4000, blockFileH) = False Then
                            blockFileH = Nothing
                            MsgBox(DecodeLiteral(""), MsgBoxStyle.Exclamation)
                            GetCheckBox52().Checked = False
                        End If
                    Else
                        blockFileH = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception shows its full text. Fields set by earlier boxes keep their paths,
            ' while later ones stay Nothing from the reset at the top.
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
