' Reads a table of 50 fixed-size records from a binary file into a list view, and fills ten combo
' boxes with the third-column text of five other list views. FillDumpList locates the table from
' the mode flags and _baseOffset, which are set elsewhere on the form. It opens its own PatchFile
' and closes it when done. CopyEntriesToLists only copies what the five lists hold when it runs,
' so it must be called again after any of them is refilled.
Imports System.IO, System.Text, System.Xml, System.Math, System.Threading
Partial Public Class MainForm
    Inherits Form
    '###############
    'Wrestler Data #
    '###############
#Region "Wrestler Data"

    ''' <summary>
    ''' Rebuilds the third list view with one row per record slot. A used slot's row shows its index
    ''' and the string read from the record. An empty slot's row shows a comma and a fixed decoded
    ''' literal.
    ''' </summary>
    Private Sub FillDumpList(ByVal filePath As String)
        Dim dataFile As New PatchFile(filePath, PatchFile.EndianType.BigEndian, 0L)
        ' The stream is closed in Finally, so an exception during the reads still releases the
        ' file.
        Try
            GetListView3().Items.Clear()
            Dim baseAddress As UInteger = 0
            Dim skip As Integer = 0
            ' With neither mode flag set, baseAddress and skip both stay 0, so records are read
            ' starting at _baseOffset itself and the string is read with no skip.
            If IsPrimaryMode Then
                baseAddress = &H480A1
                skip = &H37
            ElseIf IsSecondaryMode Then
                baseAddress = &HA4120
                skip = &H38
            End If
            Dim index As Integer = 0
            Do
                ' Records are 204 bytes apart. For example, index 3 in primary mode seeks to
                ' _baseOffset + &H480A1 + 612.
                dataFile.StreamPosition = CULng(CStr(_baseOffset + baseAddress + (index * 204UL)))
                ' A zero first value marks the slot as empty. Items(index) is valid because the
                ' list was cleared and each pass adds exactly one item, so the row number always
                ' equals index.
                If dataFile.Reader.ReadValue() = 0 Then
                    GetListView3().Items.Add(",")
                    GetListView3().Items(index).SubItems.Add(DecodeLiteral("@ŉɓ͖ј"))
                Else
                    ' The skip counts from the position after ReadValue, not from the record
                    ' start, so the string begins skip bytes past whatever ReadValue consumed.
                    dataFile.StreamPosition += skip
                    GetListView3().Items.Add(CStr(index))
                    GetListView3().Items(index).SubItems.Add(dataFile.Reader.ReadString(30))
                End If
                ' The loop runs for indexes 0 through 49, giving exactly 50 rows whatever the file
                ' holds.
                index += 1
            Loop While index <= 49
        Finally
            dataFile.CloseStream()
        End Try
    End Sub
    ''' <summary>
    ''' Gives all ten combo boxes the same items in the same order: the primary, secondary,
    ''' tertiary, recent and favorites lists, then "Any". With 3, 2, 0, 1 and 4 rows, each combo
    ''' gets names at indexes 0–9 and "Any" at 10. A selected index maps back to a row by
    ''' subtracting the counts of the lists before it.
    ''' </summary>
    Private Sub CopyEntriesToLists()
        GetTertiaryCombo().Items.Clear()
        GetSecondaryCombo().Items.Clear()
        GetComboBox03().Items.Clear()
        GetComboBox02().Items.Clear()
        GetComboBox01().Items.Clear()
        GetViewCombo().Items.Clear()
        GetGroupCombo().Items.Clear()
        GetSortCombo().Items.Clear()
        GetFilterCombo().Items.Clear()
        GetModeCombo().Items.Clear()

        ' SubItems.Item(2) needs each row to have at least three columns. A shorter row throws
        ' ArgumentOutOfRangeException and leaves the combos partly filled.
        For index = 0 To GetPrimaryList().Items.Count - 1
            GetTertiaryCombo().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
            GetSecondaryCombo().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox03().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox02().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox01().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
            GetViewCombo().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
            GetGroupCombo().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
            GetSortCombo().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
            GetFilterCombo().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
            GetModeCombo().Items.Add(GetPrimaryList().Items.Item(index).SubItems.Item(2).Text)
        Next

        ' Secondary rows follow all primary rows, so their combo indexes are offset by the primary
        ' list's count.
        For index = 0 To GetSecondaryList().Items.Count - 1
            GetTertiaryCombo().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
            GetSecondaryCombo().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox03().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox02().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox01().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
            GetViewCombo().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
            GetGroupCombo().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
            GetSortCombo().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
            GetFilterCombo().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
            GetModeCombo().Items.Add(GetSecondaryList().Items.Item(index).SubItems.Item(2).Text)
        Next

        ' Tertiary rows are offset by the primary and secondary counts combined.
        For index = 0 To GetTertiaryList().Items.Count - 1
            GetTertiaryCombo().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
            GetSecondaryCombo().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox03().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox02().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox01().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
            GetViewCombo().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
            GetGroupCombo().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
            GetSortCombo().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
            GetFilterCombo().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
            GetModeCombo().Items.Add(GetTertiaryList().Items.Item(index).SubItems.Item(2).Text)
        Next

        ' Recent rows come after the first three lists.
        For index = 0 To GetRecentList().Items.Count - 1
            GetTertiaryCombo().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
            GetSecondaryCombo().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox03().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox02().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox01().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
            GetViewCombo().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
            GetGroupCombo().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
            GetSortCombo().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
            GetFilterCombo().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
            GetModeCombo().Items.Add(GetRecentList().Items.Item(index).SubItems.Item(2).Text)
        Next
        ' Favorites rows come last among the names, just before "Any".
        For index = 0 To GetFavoritesList().Items.Count - 1
            GetTertiaryCombo().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
            GetSecondaryCombo().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox03().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox02().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
            GetComboBox01().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
            GetViewCombo().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
            GetGroupCombo().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
            GetSortCombo().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
            GetFilterCombo().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
            GetModeCombo().Items.Add(GetFavoritesList().Items.Item(index).SubItems.Item(2).Text)
        Next
        ' "Any" is appended after every name, so its index in each combo equals the total row
        ' count of the five lists.
        GetTertiaryCombo().Items.Add("Any")
        GetSecondaryCombo().Items.Add("Any")
        GetComboBox03().Items.Add("Any")
        GetComboBox02().Items.Add("Any")
        GetComboBox01().Items.Add("Any")
        GetViewCombo().Items.Add("Any")
        GetGroupCombo().Items.Add("Any")
        GetSortCombo().Items.Add("Any")
        GetFilterCombo().Items.Add("Any")
        GetModeCombo().Items.Add("Any")
    End Sub
#End Region

End Class
