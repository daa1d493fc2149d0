Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path chosen for the second file in OnOpenSecondaryClick. It is cleared when that file fails
    ''' the signature check.
    ''' </summary>
    Private Property SecondaryPath As String
    ''' <summary>
    ''' The two open handlers always set these flags to opposite values. OnOpenSecondaryClick reads
    ''' them to choose a dialog and loader, and does nothing while both are False.
    ''' </summary>
    Private Property IsSecondaryMode As Boolean
    Private Property IsPrimaryMode As Boolean

    ''' <summary>
    ''' Opens a primary file: it must pass CheckSignature, then its entry address becomes
    ''' _baseOffset and a fixed chain of loaders fills the tabs and lists from the path. An
    ''' exception anywhere in the chain is shown as a message, and controls changed before that
    ''' point stay changed.
    ''' </summary>
    Private Sub OnLoadPrimaryClick(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        _filePath = BrowseForFile()
        ' In VB, a string compared with Nothing is treated as empty, so both a cancelled dialog
        ' and an empty name skip everything below.
        If Not _filePath = Nothing Then
            Dim patch As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
            If patch.Reader.CheckSignature(_filePath, ("ObbeLio")) Then
                IsPrimaryMode = True
                IsSecondaryMode = False
                patch.StreamPosition = 0
                _baseOffset = patch.Reader.ReadEntryAddress(_filePath)
                ' The handle is closed before the loaders, which receive only the path.
                patch.CloseStream()
                Try
                    ' The backup offer comes before ReadOffsets and the loaders touch the file.
                    CreateBackup()
                    ReadOffsets(_filePath)
                    UpdateBaseChecksum(_filePath)
                    LoadRecords(_filePath)
                    GetMainTabs().Enabled = True
                    GetWelcomePanel().Visible = False
                    Button23.Enabled = False
                    PopulateList(_filePath)
                    PopulateItems(_filePath)
                    PopulateListView(_filePath)
                    PopulateItemList(_filePath)
                    LoadRows(_filePath)
                    FillDumpList(_filePath)
                    ' Selecting item 0 throws if the list is empty; the Catch below turns that
                    ' into a message box.
                    GetEntryList().Items(0).Selected = True
                    CopyEntriesToLists()
                    GetStatusLabel().Text = ("ObbeLio")
                    GetRecordList().Items(0).Selected = True
                    GetGroupBox2().Text = _filePath.ToString
                    ' Primary mode disables these controls, which OnOpenDataClick enables instead.
                    GetToolStripMenuItem2().Enabled = False
                    GetButton7().Enabled = False
                    GetButton6().Enabled = False
                    GetGroupBox9().Enabled = False
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try
            Else
                _filePath = Nothing
                MsgBox(("ObbeLio"), MsgBoxStyle.Exclamation, ("ObbeLio"))
                patch.CloseStream()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the chosen name, or Nothing on cancel. On OK it also clears _filePath, which the
    ''' caller immediately overwrites with the result.
    ''' </summary>
    Private Function BrowseForFile() As String
        Dim dialog As New OpenFileDialog()
        dialog.Filter = ("ObbeLio")
        dialog.Title = ("ObbeLio")
        dialog.FileName = ("ObbeLio")
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            _filePath = Nothing
            Return dialog.FileName
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Same as BrowseForFile, but on OK it clears SecondaryPath.
    ''' </summary>
    Private Function BrowseForSecondaryFile() As String
        Dim dialog As New OpenFileDialog()
        dialog.Filter = ("ObbeLio")
        dialog.Title = ("ObbeLio")
        dialog.FileName = ("ObbeLio")
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SecondaryPath = Nothing
            Return dialog.FileName
        Else
            Return Nothing
        End If
    End Function
    Private Function BrowseForDataFile() As String
        Dim dialog As New OpenFileDialog()
        dialog.Filter = ("ObbeLio")
        dialog.Title = ("ObbeLio")
        dialog.FileName = ("ObbeLio")
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            _filePath = Nothing
            Return dialog.FileName
        Else
            Return Nothing
        End If
    End Function
    Private Function BrowseForSecondaryDataFile() As String
        Dim dialog As New OpenFileDialog()
        dialog.Filter = ("ObbeLio")
        dialog.Title = ("ObbeLio")
        dialog.FileName = ("ObbeLio")
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SecondaryPath = Nothing
            Return dialog.FileName
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Opens the other file kind. A file that passes CheckSignature is rejected here; any other
    ''' file must return 961044 from ReadMagic. This path fixes _baseOffset at 0 and never calls
    ''' ReadOffsets, so _offsetA and _offsetB keep whatever they held before.
    ''' </summary>
    Private Sub OnOpenDataClick(sender As Object, e As EventArgs) Handles OpenSavedataPs3ToolStripMenuItem.Click
        _filePath = BrowseForDataFile()
        If Not _filePath = Nothing Then
            Dim patch As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
            If Not patch.Reader.CheckSignature(_filePath, ("ObbeLio")) Then
                patch.StreamPosition = 0
                If Not patch.Reader.ReadMagic() = 961044UL Then
                    _filePath = Nothing
                    MsgBox(("ObbeLio"), MsgBoxStyle.Exclamation, ("ObbeLio"))
                    patch.CloseStream()
                Else
                    IsSecondaryMode = True
                    IsPrimaryMode = False
                    _baseOffset = 0
                    ' Called while the handle is still open, before the backup offer and the
                    ' loaders.
                    InitializeValues()
                    patch.CloseStream()
                    Try
                        CreateBackupPrompted()
                        UpdateBaseChecksum(_filePath)
                        LoadRecords(_filePath)
                        GetButton7().Visible = True
                        GetButton6().Enabled = True
                        GetGroupBox9().Enabled = True
                        ' Unlike the primary path, Button7 is made visible and Button6 and
                        ' GroupBox9 are enabled; GetPrimaryMenuItem is disabled below.
                        GetButton62().Visible = False
                        GetContextMenuStrip12().Enabled = False
                        GetMainTabs().Enabled = True
                        GetWelcomePanel().Visible = False
                        GetApplyButton2().Enabled = False
                        PopulateList(_filePath)
                        PopulateItems(_filePath)
                        PopulateListView(_filePath)
                        PopulateItemList(_filePath)
                        LoadRows(_filePath)
                        FillDumpList(_filePath)
                        GetEntryList().Items(0).Selected = True
                        CopyEntriesToLists()
                        GetStatusLabel().Text = ("ObbeLio")
                        GetRecordList().Items(0).Selected = True
                        GetGroupBox2().Text = _filePath.ToString
                        GetPrimaryMenuItem().Enabled = False
                    Catch ex As Exception
                        MsgBox(ex.Message.ToString)
                    End Try
                End If
            Else
                _filePath = Nothing
                MsgBox(("ObbeLio"), MsgBoxStyle.Exclamation, ("ObbeLio"))
                patch.CloseStream()
            End If
        End If
    End Sub
    Private Function BrowseForBackupFile() As String
        Dim dialog As New OpenFileDialog()
        dialog.Filter = ("ObbeLio")
        dialog.Title = ("ObbeLio")
        dialog.FileName = ("ObbeLio")
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            _filePath = Nothing
            Return dialog.FileName
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Offers to copy _filePath into a new timestamped folder under the startup directory, creating
    ''' the parent folder first if needed. The style CInt("32" &amp; "4") is 324, which is YesNo (4)
    ''' + Information (64) + DefaultButton2 (256), so No is preselected and only Yes copies. Any
    ''' exception, such as File.Copy refusing an existing target, is shown in full and swallowed.
    ''' The function always returns Nothing.
    ''' </summary>
    Public Function CreateBackupPrompted() As String
        Try
            If Not IO.Directory.Exists(Application.StartupPath & ("ObbeLio")) Then
                My.Computer.FileSystem.CreateDirectory(Application.StartupPath & ("ObbeLio"))
            End If
            If MsgBox(("ObbeLio"), CInt("32" & "4"), ("ObbeLio")) = MsgBoxResult.Yes Then
                Dim backupPath As String = Application.StartupPath & ("ObbeLio") & DateTime.Now.ToString.Replace(("ObbeLio"), ("ObbeLio")) & ("ObbeLio")
                My.Computer.FileSystem.CreateDirectory(backupPath)
                IO.File.Copy(_filePath, backupPath & ("ObbeLio"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Same body as CreateBackupPrompted. The primary-file handler calls this one and the data-file
    ''' handler calls the other.
    ''' </summary>
    Public Function CreateBackup() As String
        Try
            If Not IO.Directory.Exists(Application.StartupPath & ("ObbeLio")) Then
                My.Computer.FileSystem.CreateDirectory(Application.StartupPath & ("ObbeLio"))
            End If
            If MsgBox(("ObbeLio"), CInt("32" & "4"), ("ObbeLio")) = MsgBoxResult.Yes Then
                Dim backupPath As String = Application.StartupPath & ("ObbeLio") & DateTime.Now.ToString.Replace(("ObbeLio"), ("ObbeLio")) & ("ObbeLio")
                My.Computer.FileSystem.CreateDirectory(backupPath)
                IO.File.Copy(_filePath, backupPath & ("ObbeLio"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads two strings from the file into _offsetA and _offsetB, which WriteOffsets later writes
    ''' back.
    ''' </summary>
    Private Sub ReadOffsets(path As String)
        Dim patch As New PatchFile(path, PatchFile.EndianType.BigEndian, 0)
        _offsetA = patch.Reader.ReadVersionString(path)
        _offsetB = patch.Reader.ReadFooterString(path)
        patch.CloseStream()
    End Sub
    ''' <summary>
    ''' Writes _offsetA at position 881 and _offsetB at 1021 as hex strings. Both values come from
    ''' the fields, so they reflect the last ReadOffsets call.
    ''' </summary>
    Private Sub WriteOffsets(path As String)
        Dim patch As New PatchFile(path, PatchFile.EndianType.BigEndian, 0)
        patch.StreamPosition = 881UI
        patch.Writer.WriteHexString(_offsetA)
        patch.StreamPosition = 1021UI
        patch.Writer.WriteHexString(_offsetB)
        patch.CloseStream()
    End Sub
    ''' <summary>
    ''' Loads a second file according to the current mode. In primary mode the file must pass
    ''' CheckSignature, its entry address goes to _secondaryKey, and LoadItems reads it. In
    ''' data-file mode the path goes straight to LoadEntries. On success, Button8 is enabled and the
    ''' path is shown in GroupBox3.
    ''' </summary>
    Private Sub OnOpenSecondaryClick(sender As Object, e As EventArgs) Handles button12.Click
        If IsPrimaryMode Then
            SecondaryPath = BrowseForSecondaryFile()
            If Not SecondaryPath = Nothing Then
                Dim patch As New PatchFile(SecondaryPath, PatchFile.EndianType.BigEndian, 0)
                If patch.Reader.CheckSignature(SecondaryPath, ("ObbeLio")) Then
                    patch.StreamPosition = 0
                    ' The handle is closed right after this read, so LoadItems works from the path
                    ' alone.
                    _secondaryKey = patch.Reader.ReadEntryAddress(SecondaryPath)
                    patch.CloseStream()
                    Try
                        LoadItems(SecondaryPath)
                        GetButton8().Enabled = True
                        GetGroupBox3().Text = SecondaryPath.ToString
                    Catch ex As Exception
                        MsgBox(ex.Message.ToString)
                    End Try
                Else
                    SecondaryPath = Nothing
                    MsgBox(("ObbeLio"), MsgBoxStyle.Exclamation, ("ObbeLio"))
                    patch.CloseStream()
                End If
            End If
        ElseIf IsSecondaryMode Then
            ' No signature or magic check is made in this mode. A cancelled dialog shows a warning
            ' here, whereas primary mode ignores it silently.
            SecondaryPath = BrowseForSecondaryDataFile()
            If SecondaryPath = Nothing Then
                SecondaryPath = Nothing
                MsgBox(("ObbeLio"), MsgBoxStyle.Exclamation, ("ObbeLio"))
            Else
                Try
                    LoadEntries(SecondaryPath)
                    GetButton8().Enabled = True
                    GetGroupBox3().Text = SecondaryPath.ToString
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try
            End If
        End If
    End Sub
End Class
