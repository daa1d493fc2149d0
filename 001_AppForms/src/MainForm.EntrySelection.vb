Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' ListOneValue35 through ListOneValue44 are the values OnFirstListSelectionChanged hands out
    ''' for first-list rows 35 to 44. Each becomes _entryOffset, which WriteBinaryFile passes
    ''' through CDec and adds to _baseOffset, so each must hold text that CDec can parse as a
    ''' number.
    ''' </summary>
    Dim ListOneValue35 As String
    Dim ListOneValue36 As String
    Dim ListOneValue37 As String
    Dim ListOneValue38 As String
    Dim ListOneValue39 As String
    Dim ListOneValue40 As String
    Dim ListOneValue41 As String
    Dim ListOneValue42 As String
    Dim ListOneValue43 As String
    Dim ListOneValue44 As String
    ''' <summary>
    ''' Holds the last value picked by any of the four list handlers. They all share it, so
    ''' switching lists overwrites it, and a handler that finds none of its tested rows selected
    ''' leaves the previous pick in place.
    ''' </summary>
    Dim _selectedValue As String
    ''' <summary>
    ''' Runs when ComboBox1 changes category. Items 0 to 4 each pair one fill routine with one list:
    ''' the chosen list is filled from _filePath, the other four are hidden, and its first row is
    ''' selected. If no branch matches, the lists stay as they were and only the check box caption
    ''' below is refreshed.
    ''' </summary>
    Private Sub OnCategoryChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' SelectedItem and Items.Item(n) are both Object, so each = here is a late-bound
        ' comparison of item values, not of indexes. The tests run in order, so if two combo items
        ' were equal, the earlier branch would always take the selection.
        If GetCategoryList().SelectedItem = GetCategoryList().Items.Item(0) Then
            ' Filling comes before showing and selecting, because the row-0 selection at the end
            ' of the branch needs a populated list. An empty list would make Items.Item(0) throw.
            PopulateList(_filePath)
            ' Hiding the other four leaves a single list visible, the one whose selection handler
            ' will set the shared offset next.
            GetSecondList().Visible = False
            GetThirdList().Visible = False
            GetFavoritesList().Visible = False
            GetRecentList().Visible = False
            GetActionButton().Enabled = True
            GetFirstList().Visible = True
            ' Setting Selected on row 0 changes the list's selection and raises its
            ' SelectedIndexChanged event. The matching selection handler then maps row 0 to its
            ' value and reloads the controls straight away.
            GetFirstList().Items.Item(0).Selected = True
        ElseIf GetCategoryList().SelectedItem = GetCategoryList().Items.Item(1) Then
            PopulateItems(_filePath)
            GetFirstList().Visible = False
            GetThirdList().Visible = False
            GetFavoritesList().Visible = False
            GetRecentList().Visible = False
            GetActionButton().Enabled = True
            GetSecondList().Visible = True
            GetSecondList().Items.Item(0).Selected = True
        ElseIf GetCategoryList().SelectedItem = GetCategoryList().Items.Item(2) Then
            PopulateListView(_filePath)
            GetFirstList().Visible = False
            GetSecondList().Visible = False
            GetFavoritesList().Visible = False
            GetRecentList().Visible = False
            GetActionButton().Enabled = True
            GetThirdList().Visible = True
            GetThirdList().Items.Item(0).Selected = True
        ElseIf GetCategoryList().SelectedItem = GetCategoryList().Items.Item(3) Then
            PopulateItemList(_filePath)
            GetFirstList().Visible = False
            GetSecondList().Visible = False
            GetThirdList().Visible = False
            GetRecentList().Visible = False
            GetActionButton().Enabled = True
            GetFavoritesList().Visible = True
            GetFavoritesList().Items.Item(0).Selected = True
        ElseIf GetCategoryList().SelectedItem = GetCategoryList().Items.Item(4) Then
            ' The fifth category fills its list through LoadRows instead of a Populate routine.
            ' Like the others, it reads _filePath and must leave at least one row for the
            ' selection at the end of this branch.
            LoadRows(_filePath)
            GetFirstList().Visible = False
            GetSecondList().Visible = False
            GetThirdList().Visible = False
            GetFavoritesList().Visible = False
            ' Only the fifth category turns the action button off. Every other branch turns it
            ' back on, so leaving this category restores it.
            GetActionButton().Enabled = False
            GetRecentList().Visible = True
            GetRecentList().Items.Item(0).Selected = True
        End If
        ' Runs after every branch, including when none matched: the check box caption becomes a
        ' decoded prefix followed by the combo's current text.
        GetEnableCheck().Text = DecodeLiteral("") & GetCategoryList().Text
    End Sub
    ''' <summary>
    ''' Maps the selected row of the first list to one of ListOneValue00 to ListOneValue44 and makes
    ''' it the entry being edited. The ElseIf chain tests rows from index 0 upward, so the lowest
    ''' selected row wins: with rows 2 and 7 both selected, ListOneValue02 is used.
    ''' </summary>
    Private Sub OnFirstListSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        If GetFirstList().Items.Item(0).Selected = True Then
            _selectedValue = ListOneValue00
        ElseIf GetFirstList().Items.Item(1).Selected Then
            _selectedValue = ListOneValue01
        ElseIf GetFirstList().Items.Item(2).Selected Then
            _selectedValue = ListOneValue02
        ElseIf GetFirstList().Items.Item(3).Selected Then
            _selectedValue = ListOneValue03
        ElseIf GetFirstList().Items.Item(4).Selected Then
            _selectedValue = ListOneValue04
        ElseIf GetFirstList().Items.Item(5).Selected Then
            _selectedValue = ListOneValue05
        ElseIf GetFirstList().Items.Item(6).Selected Then
            _selectedValue = ListOneValue06
        ElseIf GetFirstList().Items.Item(7).Selected Then
            _selectedValue = ListOneValue07
        ElseIf GetFirstList().Items.Item(8).Selected Then
            _selectedValue = ListOneValue08
        ElseIf GetFirstList().Items.Item(9).Selected Then
            _selectedValue = ListOneValue09
        ElseIf GetFirstList().Items.Item(10).Selected Then
            _selectedValue = ListOneValue10
        ElseIf GetFirstList().Items.Item(11).Selected Then
            _selectedValue = ListOneValue11
        ElseIf GetFirstList().Items.Item(12).Selected Then
            _selectedValue = ListOneValue12
        ElseIf GetFirstList().Items.Item(13).Selected Then
            _selectedValue = ListOneValue13
        ElseIf GetFirstList().Items.Item(14).Selected Then
            _selectedValue = ListOneValue14
        ElseIf GetFirstList().Items.Item(15).Selected Then
            _selectedValue = ListOneValue15
        ElseIf GetFirstList().Items.Item(16).Selected Then
            _selectedValue = ListOneValue16
        ElseIf GetFirstList().Items.Item(17).Selected Then
            _selectedValue = ListOneValue17
        ElseIf GetFirstList().Items.Item(18).Selected Then
            _selectedValue = ListOneValue18
        ElseIf GetFirstList().Items.Item(19).Selected Then
            _selectedValue = ListOneValue19
        ElseIf GetFirstList().Items.Item(20).Selected Then
            _selectedValue = ListOneValue20
        ElseIf GetFirstList().Items.Item(21).Selected Then
            _selectedValue = ListOneValue21
        ElseIf GetFirstList().Items.Item(22).Selected Then
            _selectedValue = ListOneValue22
        ElseIf GetFirstList().Items.Item(23).Selected Then
            _selectedValue = ListOneValue23
        ElseIf GetFirstList().Items.Item(24).Selected Then
            _selectedValue = ListOneValue24
        ElseIf GetFirstList().Items.Item(25).Selected Then
            _selectedValue = ListOneValue25
        ElseIf GetFirstList().Items.Item(26).Selected Then
            _selectedValue = ListOneValue26
        ElseIf GetFirstList().Items.Item(27).Selected Then
            _selectedValue = ListOneValue27
        ElseIf GetFirstList().Items.Item(28).Selected Then
            _selectedValue = ListOneValue28
        ElseIf GetFirstList().Items.Item(29).Selected Then
            _selectedValue = ListOneValue29
        ElseIf GetFirstList().Items.Item(30).Selected Then
            _selectedValue = ListOneValue30
        ElseIf GetFirstList().Items.Item(31).Selected Then
            _selectedValue = ListOneValue31
        ElseIf GetFirstList().Items.Item(32).Selected Then
            _selectedValue = ListOneValue32
        ElseIf GetFirstList().Items.Item(33).Selected Then
            _selectedValue = ListOneValue33
        ElseIf GetFirstList().Items.Item(34).Selected Then
            _selectedValue = ListOneValue34
        ElseIf GetFirstList().Items.Item(35).Selected Then
            _selectedValue = ListOneValue35
        ElseIf GetFirstList().Items.Item(36).Selected Then
            _selectedValue = ListOneValue36
        ElseIf GetFirstList().Items.Item(37).Selected Then
            _selectedValue = ListOneValue37
        ElseIf GetFirstList().Items.Item(38).Selected Then
            _selectedValue = ListOneValue38
        ElseIf GetFirstList().Items.Item(39).Selected Then
            _selectedValue = ListOneValue39
        ElseIf GetFirstList().Items.Item(40).Selected Then
            _selectedValue = ListOneValue40
        ElseIf GetFirstList().Items.Item(41).Selected Then
            _selectedValue = ListOneValue41
        ElseIf GetFirstList().Items.Item(42).Selected Then
            _selectedValue = ListOneValue42
        ElseIf GetFirstList().Items.Item(43).Selected Then
            _selectedValue = ListOneValue43
        ElseIf GetFirstList().Items.Item(44).Selected Then
            ' When none of rows 0 to 44 is selected, no branch runs and _selectedValue keeps
            ' whatever the last handler stored. The reload below then shows that earlier entry
            ' again.
            _selectedValue = ListOneValue44
        End If
        ' Set before PopulateControls is called, so the shared offset already names the new entry
        ' when the reload runs. WriteBinaryFile adds it to _baseOffset: a base of 4096 with an
        ' offset of 320 puts this record at byte 4416.
        _entryOffset = _selectedValue
        PopulateControls(_filePath)
    End Sub
    ''' <summary>
    ''' Same mapping for the second list. Its chain covers rows 0 to 30 and reads ListTwoValue00 to
    ''' ListTwoValue30; the lowest selected row wins, and a row outside that range leaves the
    ''' previous pick.
    ''' </summary>
    Private Sub OnSecondListSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemsListView.SelectedIndexChanged
        If GetSecondList().Items.Item(0).Selected = True Then
            _selectedValue = ListTwoValue00
        ElseIf GetSecondList().Items.Item(1).Selected Then
            _selectedValue = ListTwoValue01
        ElseIf GetSecondList().Items.Item(2).Selected Then
            _selectedValue = ListTwoValue02
        ElseIf GetSecondList().Items.Item(3).Selected Then
            _selectedValue = ListTwoValue03
        ElseIf GetSecondList().Items.Item(4).Selected Then
            _selectedValue = ListTwoValue04
        ElseIf GetSecondList().Items.Item(5).Selected Then
            _selectedValue = ListTwoValue05
        ElseIf GetSecondList().Items.Item(6).Selected Then
            _selectedValue = ListTwoValue06
        ElseIf GetSecondList().Items.Item(7).Selected Then
            _selectedValue = ListTwoValue07
        ElseIf GetSecondList().Items.Item(8).Selected Then
            _selectedValue = ListTwoValue08
        ElseIf GetSecondList().Items.Item(9).Selected Then
            _selectedValue = ListTwoValue09
        ElseIf GetSecondList().Items.Item(10).Selected Then
            _selectedValue = ListTwoValue10
        ElseIf GetSecondList().Items.Item(11).Selected Then
            _selectedValue = ListTwoValue11
        ElseIf GetSecondList().Items.Item(12).Selected Then
            _selectedValue = ListTwoValue12
        ElseIf GetSecondList().Items.Item(13).Selected Then
            _selectedValue = ListTwoValue13
        ElseIf GetSecondList().Items.Item(14).Selected Then
            _selectedValue = ListTwoValue14
        ElseIf GetSecondList().Items.Item(15).Selected Then
            _selectedValue = ListTwoValue15
        ElseIf GetSecondList().Items.Item(16).Selected Then
            _selectedValue = ListTwoValue16
        ElseIf GetSecondList().Items.Item(17).Selected Then
            _selectedValue = ListTwoValue17
        ElseIf GetSecondList().Items.Item(18).Selected Then
            _selectedValue = ListTwoValue18
        ElseIf GetSecondList().Items.Item(19).Selected Then
            _selectedValue = ListTwoValue19
        ElseIf GetSecondList().Items.Item(20).Selected Then
            _selectedValue = ListTwoValue20
        ElseIf GetSecondList().Items.Item(21).Selected Then
            _selectedValue = ListTwoValue21
        ElseIf GetSecondList().Items.Item(22).Selected Then
            _selectedValue = ListTwoValue22
        ElseIf GetSecondList().Items.Item(23).Selected Then
            _selectedValue = ListTwoValue23
        ElseIf GetSecondList().Items.Item(24).Selected Then
            _selectedValue = ListTwoValue24
        ElseIf GetSecondList().Items.Item(25).Selected Then
            _selectedValue = ListTwoValue25
        ElseIf GetSecondList().Items.Item(26).Selected Then
            _selectedValue = ListTwoValue26
        ElseIf GetSecondList().Items.Item(27).Selected Then
            _selectedValue = ListTwoValue27
        ElseIf GetSecondList().Items.Item(28).Selected Then
            _selectedValue = ListTwoValue28
        ElseIf GetSecondList().Items.Item(29).Selected Then
            _selectedValue = ListTwoValue29
        ElseIf GetSecondList().Items.Item(30).Selected Then
            _selectedValue = ListTwoValue30
        End If
        ' The offset is shared with the other lists and replaces whatever any list chose before,
        ' so the entry being edited comes from the list that changed most recently.
        _entryOffset = _selectedValue
        PopulateControls(_filePath)
    End Sub
    ''' <summary>
    ''' Third-list mapping for rows 0 to 10. Most rows read ListThreeValueNN, but rows 3, 4, 7 and
    ''' 10 read FourthRowOffset, FifthRowOffset, EighthRowOffset and EleventhRowOffset instead.
    ''' Changing the offset for one of those rows therefore means editing the differently named
    ''' field.
    ''' </summary>
    Private Sub OnThirdListSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If GetThirdList().Items.Item(0).Selected = True Then
            _selectedValue = ListThreeValue00
        ElseIf GetThirdList().Items.Item(1).Selected Then
            _selectedValue = ListThreeValue01
        ElseIf GetThirdList().Items.Item(2).Selected Then
            _selectedValue = ListThreeValue02
        ElseIf GetThirdList().Items.Item(3).Selected Then
            _selectedValue = FourthRowOffset
        ElseIf GetThirdList().Items.Item(4).Selected Then
            _selectedValue = FifthRowOffset
        ElseIf GetThirdList().Items.Item(5).Selected Then
            _selectedValue = ListThreeValue05
        ElseIf GetThirdList().Items.Item(6).Selected Then
            _selectedValue = ListThreeValue06
        ElseIf GetThirdList().Items.Item(7).Selected Then
            _selectedValue = EighthRowOffset
        ElseIf GetThirdList().Items.Item(8).Selected Then
            _selectedValue = ListThreeValue08
        ElseIf GetThirdList().Items.Item(9).Selected Then
            _selectedValue = ListThreeValue09
        ElseIf GetThirdList().Items.Item(10).Selected Then
            _selectedValue = EleventhRowOffset
        End If
        ' From here the path matches the other lists: the picked value becomes the shared offset
        ' and the form reloads from _filePath.
        _entryOffset = _selectedValue
        PopulateControls(_filePath)
    End Sub
    ''' <summary>
    ''' Fourth-list mapping, rows 0 to 31 to ListFourValue00 to ListFourValue31. Some conditions
    ''' spell out = True and others do not; both read the same Boolean, so the tests are identical.
    ''' A row at 32 or higher keeps the previous value.
    ''' </summary>
    Private Sub OnFourthListSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView10.SelectedIndexChanged
        If GetFavoritesList().Items.Item(0).Selected = True Then
            _selectedValue = ListFourValue00
        ElseIf GetFavoritesList().Items.Item(1).Selected = True Then
            _selectedValue = ListFourValue01
        ElseIf GetFavoritesList().Items.Item(2).Selected Then
            _selectedValue = ListFourValue02
        ElseIf GetFavoritesList().Items.Item(3).Selected Then
            _selectedValue = ListFourValue03
        ElseIf GetFavoritesList().Items.Item(4).Selected Then
            _selectedValue = ListFourValue04
        ElseIf GetFavoritesList().Items.Item(5).Selected Then
            _selectedValue = ListFourValue05
        ElseIf GetFavoritesList().Items.Item(6).Selected Then
            _selectedValue = ListFourValue06
        ElseIf GetFavoritesList().Items.Item(7).Selected Then
            _selectedValue = ListFourValue07
        ElseIf GetFavoritesList().Items.Item(8).Selected Then
            _selectedValue = ListFourValue08
        ElseIf GetFavoritesList().Items.Item(9).Selected Then
            _selectedValue = ListFourValue09
        ElseIf GetFavoritesList().Items.Item(10).Selected Then
            _selectedValue = ListFourValue10
        ElseIf GetFavoritesList().Items.Item(11).Selected Then
            _selectedValue = ListFourValue11
        ElseIf GetFavoritesList().Items.Item(12).Selected Then
            _selectedValue = ListFourValue12
        ElseIf GetFavoritesList().Items.Item(13).Selected = True Then
            _selectedValue = ListFourValue13
        ElseIf GetFavoritesList().Items.Item(14).Selected Then
            _selectedValue = ListFourValue14
        ElseIf GetFavoritesList().Items.Item(15).Selected Then
            _selectedValue = ListFourValue15
        ElseIf GetFavoritesList().Items.Item(16).Selected Then
            _selectedValue = ListFourValue16
        ElseIf GetFavoritesList().Items.Item(17).Selected Then
            _selectedValue = ListFourValue17
        ElseIf GetFavoritesList().Items.Item(18).Selected Then
            _selectedValue = ListFourValue18
        ElseIf GetFavoritesList().Items.Item(19).Selected Then
            _selectedValue = ListFourValue19
        ElseIf GetFavoritesList().Items.Item(20).Selected Then
            _selectedValue = ListFourValue20
        ElseIf GetFavoritesList().Items.Item(21).Selected = True Then
            _selectedValue = ListFourValue21
        ElseIf GetFavoritesList().Items.Item(22).Selected Then
            _selectedValue = ListFourValue22
        ElseIf GetFavoritesList().Items.Item(23).Selected Then
            _selectedValue = ListFourValue23
        ElseIf GetFavoritesList().Items.Item(24).Selected Then
            _selectedValue = ListFourValue24
        ElseIf GetFavoritesList().Items.Item(25).Selected Then
            _selectedValue = ListFourValue25
        ElseIf GetFavoritesList().Items.Item(26).Selected Then
            _selectedValue = ListFourValue26
        ElseIf GetFavoritesList().Items.Item(27).Selected = True Then
            _selectedValue = ListFourValue27
        ElseIf GetFavoritesList().Items.Item(28).Selected Then
            _selectedValue = ListFourValue28
        ElseIf GetFavoritesList().Items.Item(29).Selected Then
            _selectedValue = ListFourValue29
        ElseIf GetFavoritesList().Items.Item(30).Selected Then
            _selectedValue = ListFourValue30
        ElseIf GetFavoritesList().Items.Item(31).Selected Then
            _selectedValue = ListFourValue31
        End If
        ' Nothing here checks _filePath itself; the handler relies on the category handler having
        ' already filled this list from the same path.
        _entryOffset = _selectedValue
        PopulateControls(_filePath)
    End Sub

End Class
