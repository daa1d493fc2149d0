Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' The controls that the code names but that no designer file declares.
    Friend WithEvents ItemsListView As System.Windows.Forms.ListView
    ''' <summary>
    ''' StatusLabel, like the other WithEvents fields declared just above and below, holds Nothing
    ''' until some code assigns a control to it. GetStatusLabel returns whatever the field holds at
    ''' the moment of the call, so a call made before that assignment yields Nothing. Because the
    ''' field is WithEvents, any Handles clause that names it is moved to the new control whenever
    ''' the field is reassigned.
    ''' </summary>
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' GetEnableCheck reads this same field, so direct use of EnableCheck and use through the
    ''' accessor always reach the same control.
    ''' </summary>
    Friend WithEvents EnableCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CheckJ As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' No accessor in this class returns this menu item or the three buttons declared after it.
    ''' Code that needs them has to use the fields by name.
    ''' </summary>
    Friend WithEvents PTWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowseButton As System.Windows.Forms.Button
    Friend WithEvents DataFolderBrowseButton As System.Windows.Forms.Button
    Friend WithEvents ImageImportButton As System.Windows.Forms.Button

    ' The names under which the code reaches the form's controls (several names, one control).
    Friend Function GetPaddingUpDown() As NumericUpDown
        Return Numv1
    End Function
    Friend Function GetMarginUpDown() As NumericUpDown
        Return Numv2
    End Function
    ''' <summary>
    ''' Offset Y comes before offset X in the numbering: Y is Numv3 and X is Numv4. Swapping these
    ''' two returns would silently swap which control callers treat as each axis.
    ''' </summary>
    Friend Function GetOffsetYUpDown() As NumericUpDown
        Return Numv3
    End Function
    Friend Function GetOffsetXUpDown() As NumericUpDown
        Return Numv4
    End Function
    Friend Function GetDepthUpDown() As NumericUpDown
        Return Numv5
    End Function
    Friend Function GetHeightUpDown() As NumericUpDown
        Return Numv6
    End Function
    Friend Function GetWidthUpDown() As NumericUpDown
        Return Numv7
    End Function
    ''' <summary>
    ''' From Numv8 through Numv14, each control has three accessor names (GetUpDownNN,
    ''' GetValueNUpDown, GetChannelNNBaseUpDown) plus a TextBoxNN property at the end of the class.
    ''' All four names read the same field. For example, setting GetValue8UpDown().Value to 5 makes
    ''' TextBox19.Value read 5, provided 5 lies within the control's Minimum and Maximum.
    ''' </summary>
    Friend Function GetUpDown08() As NumericUpDown
        Return Numv8
    End Function
    Friend Function GetValue8UpDown() As NumericUpDown
        Return Numv8
    End Function
    ''' <summary>
    ''' If any one of the Numv8 aliases is pointed at a different control, the group splits: callers
    ''' using the other names keep reaching Numv8 while this name reaches something else.
    ''' </summary>
    Friend Function GetChannel08BaseUpDown() As NumericUpDown
        Return Numv8
    End Function
    Friend Function GetUpDown09() As NumericUpDown
        Return Numv9
    End Function
    Friend Function GetValue9UpDown() As NumericUpDown
        Return Numv9
    End Function
    Friend Function GetChannel09BaseUpDown() As NumericUpDown
        Return Numv9
    End Function
    ''' <summary>
    ''' In this Numv group the number in the accessor name always equals the field number. Here 10
    ''' maps to Numv10, unlike the TextBox properties at the end of the class, whose numbers do not
    ''' match.
    ''' </summary>
    Friend Function GetUpDown10() As NumericUpDown
        Return Numv10
    End Function
    Friend Function GetValue10UpDown() As NumericUpDown
        Return Numv10
    End Function
    Friend Function GetChannel10BaseUpDown() As NumericUpDown
        Return Numv10
    End Function
    Friend Function GetUpDown11() As NumericUpDown
        Return Numv11
    End Function
    Friend Function GetValue11UpDown() As NumericUpDown
        Return Numv11
    End Function
    Friend Function GetChannel11BaseUpDown() As NumericUpDown
        Return Numv11
    End Function
    Friend Function GetUpDown12() As NumericUpDown
        Return Numv12
    End Function
    Friend Function GetValue12UpDown() As NumericUpDown
        Return Numv12
    End Function
    Friend Function GetChannel12BaseUpDown() As NumericUpDown
        Return Numv12
    End Function
    Friend Function GetUpDown13() As NumericUpDown
        Return Numv13
    End Function
    Friend Function GetValue13UpDown() As NumericUpDown
        Return Numv13
    End Function
    Friend Function GetChannel13BaseUpDown() As NumericUpDown
        Return Numv13
    End Function
    Friend Function GetUpDown14() As NumericUpDown
        Return Numv14
    End Function
    Friend Function GetValue14UpDown() As NumericUpDown
        Return Numv14
    End Function
    Friend Function GetChannel14BaseUpDown() As NumericUpDown
        Return Numv14
    End Function
    ''' <summary>
    ''' GetValueNTrackBar and GetValueNPreview pair TrackBarN with CfProgressBarN for each N from 1
    ''' to 14, using the same index. The pairing exists only in the numbering; nothing in this class
    ''' copies a track bar's value into its matching CfProgressBar.
    ''' </summary>
    Friend Function GetValue1TrackBar() As TrackBar
        Return TrackBar1
    End Function
    Friend Function GetValue1Preview() As CfProgressBar
        Return CfProgressBar1
    End Function
    Friend Function GetValue2TrackBar() As TrackBar
        Return TrackBar2
    End Function
    Friend Function GetValue2Preview() As CfProgressBar
        Return CfProgressBar2
    End Function
    Friend Function GetValue3TrackBar() As TrackBar
        Return TrackBar3
    End Function
    Friend Function GetValue3Preview() As CfProgressBar
        Return CfProgressBar3
    End Function
    Friend Function GetValue4TrackBar() As TrackBar
        Return TrackBar4
    End Function
    Friend Function GetValue4Preview() As CfProgressBar
        Return CfProgressBar4
    End Function
    Friend Function GetValue5TrackBar() As TrackBar
        Return TrackBar5
    End Function
    Friend Function GetValue5Preview() As CfProgressBar
        Return CfProgressBar5
    End Function
    Friend Function GetValue6TrackBar() As TrackBar
        Return TrackBar6
    End Function
    Friend Function GetValue6Preview() As CfProgressBar
        Return CfProgressBar6
    End Function
    Friend Function GetValue7TrackBar() As TrackBar
        Return TrackBar7
    End Function
    Friend Function GetValue7Preview() As CfProgressBar
        Return CfProgressBar7
    End Function
    ''' <summary>
    ''' From 8 onward the same index also appears on a Numv accessor, so GetValue8TrackBar,
    ''' GetValue8Preview and GetValue8UpDown all carry an 8. This class keeps no link between
    ''' TrackBar8 and Numv8, so any syncing between them is left to the callers.
    ''' </summary>
    Friend Function GetValue8TrackBar() As TrackBar
        Return TrackBar8
    End Function
    Friend Function GetValue8Preview() As CfProgressBar
        Return CfProgressBar8
    End Function
    Friend Function GetValue9TrackBar() As TrackBar
        Return TrackBar9
    End Function
    Friend Function GetValue9Preview() As CfProgressBar
        Return CfProgressBar9
    End Function
    Friend Function GetValue10TrackBar() As TrackBar
        Return TrackBar10
    End Function
    Friend Function GetValue10Preview() As CfProgressBar
        Return CfProgressBar10
    End Function
    Friend Function GetValue11TrackBar() As TrackBar
        Return TrackBar11
    End Function
    Friend Function GetValue11Preview() As CfProgressBar
        Return CfProgressBar11
    End Function
    Friend Function GetValue12TrackBar() As TrackBar
        Return TrackBar12
    End Function
    Friend Function GetValue12Preview() As CfProgressBar
        Return CfProgressBar12
    End Function
    Friend Function GetValue13TrackBar() As TrackBar
        Return TrackBar13
    End Function
    Friend Function GetValue13Preview() As CfProgressBar
        Return CfProgressBar13
    End Function
    Friend Function GetValue14TrackBar() As TrackBar
        Return TrackBar14
    End Function
    Friend Function GetValue14Preview() As CfProgressBar
        Return CfProgressBar14
    End Function
    ''' <summary>
    ''' GetTrackBar1 returns tBarHEAD, not the field TrackBar1, which is reached through
    ''' GetValue1TrackBar. For N from 1 to 4, GetTrackBarN and GetLevelNTrackBar return tBarHEAD,
    ''' tBarBODY, tBarARM and tBarLEG in that order. The properties firstTrackBar to fourthTrackBar
    ''' return the same four controls, so each of them has three names.
    ''' </summary>
    Friend Function GetTrackBar1() As TrackBar
        Return tBarHEAD
    End Function
    Friend Function GetLevel1TrackBar() As TrackBar
        Return tBarHEAD
    End Function
    Friend Function GetTrackBar2() As TrackBar
        Return tBarBODY
    End Function
    Friend Function GetLevel2TrackBar() As TrackBar
        Return tBarBODY
    End Function
    Friend Function GetTrackBar3() As TrackBar
        Return tBarARM
    End Function
    Friend Function GetLevel3TrackBar() As TrackBar
        Return tBarARM
    End Function
    Friend Function GetTrackBar4() As TrackBar
        Return tBarLEG
    End Function
    Friend Function GetLevel4TrackBar() As TrackBar
        Return tBarLEG
    End Function
    ''' <summary>
    ''' GetScaleUpDown and GetStatureUpDown both return NumericUpDown1, so a Value change made
    ''' through either is visible through the other.
    ''' </summary>
    Friend Function GetScaleUpDown() As NumericUpDown
        Return NumericUpDown1
    End Function
    Friend Function GetStatureUpDown() As NumericUpDown
        Return NumericUpDown1
    End Function
    Friend Function GetFeetInchesLabel() As Label
        Return Label18
    End Function
    ''' <summary>
    ''' The return type is ComboBox, so callers of GetUnitLabel receive ComboBox members such as
    ''' SelectedIndex and Items, not a Label.
    ''' </summary>
    Friend Function GetUnitLabel() As ComboBox
        Return WeighterComboBox
    End Function
    Friend Function GetNameTextBox() As TextBox
        Return TBoxName1
    End Function
    ''' <summary>
    ''' TBoxName2 is a RichTextBox. It is reached through GetSecondTextBox, GetShortNameTextBox and
    ''' the descriptionRichTextBox property, so all three names share one Text and one selection.
    ''' </summary>
    Friend Function GetSecondTextBox() As RichTextBox
        Return TBoxName2
    End Function
    Friend Function GetShortNameTextBox() As RichTextBox
        Return TBoxName2
    End Function
    ''' <summary>
    ''' GetThirdTextBox and GetCodeTextBox both return TBoxName3, which is a plain TextBox, unlike
    ''' TBoxName2.
    ''' </summary>
    Friend Function GetThirdTextBox() As TextBox
        Return TBoxName3
    End Function
    Friend Function GetCodeTextBox() As TextBox
        Return TBoxName3
    End Function
    ''' <summary>
    ''' RadioButton1 answers to GetModeZeroRadio and GetFirstUnitRadioButton, and RadioButton2
    ''' answers to GetModeOneRadio and GetSecondUnitRadioButton. If the two share a container and
    ''' keep AutoCheck on, checking one through any of its names clears the other.
    ''' </summary>
    Friend Function GetModeZeroRadio() As RadioButton
        Return RadioButton1
    End Function
    Friend Function GetFirstUnitRadioButton() As RadioButton
        Return RadioButton1
    End Function
    Friend Function GetModeOneRadio() As RadioButton
        Return RadioButton2
    End Function
    Friend Function GetSecondUnitRadioButton() As RadioButton
        Return RadioButton2
    End Function
    ''' <summary>
    ''' GetViewCombo, GetGroupCombo, GetSortCombo, GetFilterCombo and GetModeCombo map onto
    ''' ComboBoxriv1 to ComboBoxriv5 in that order.
    ''' </summary>
    Friend Function GetViewCombo() As ComboBox
        Return ComboBoxriv1
    End Function
    Friend Function GetGroupCombo() As ComboBox
        Return ComboBoxriv2
    End Function
    Friend Function GetSortCombo() As ComboBox
        Return ComboBoxriv3
    End Function
    Friend Function GetFilterCombo() As ComboBox
        Return ComboBoxriv4
    End Function
    Friend Function GetModeCombo() As ComboBox
        Return ComboBoxriv5
    End Function
    ''' <summary>
    ''' The comboBoxver fields map in reverse order. Tertiary is ver1, Secondary is ver2, and
    ''' ComboBox03, 02 and 01 are ver3, ver4 and ver5. So GetComboBox01 returns comboBoxver5, not
    ''' comboBoxver1.
    ''' </summary>
    Friend Function GetTertiaryCombo() As ComboBox
        Return comboBoxver1
    End Function
    Friend Function GetSecondaryCombo() As ComboBox
        Return comboBoxver2
    End Function
    Friend Function GetComboBox03() As ComboBox
        Return comboBoxver3
    End Function
    Friend Function GetComboBox02() As ComboBox
        Return comboBoxver4
    End Function
    Friend Function GetComboBox01() As ComboBox
        Return comboBoxver5
    End Function
    ''' <summary>
    ''' ComboBox1 has three accessor names here. Changing its Items, Text or selection through one
    ''' of them changes what the other two return.
    ''' </summary>
    Friend Function GetCategoryList() As ComboBox
        Return ComboBox1
    End Function
    Friend Function GetPresetTextBox() As ComboBox
        Return ComboBox1
    End Function
    Friend Function GetSaveModeBox() As ComboBox
        Return ComboBox1
    End Function
    Friend Function GetActionButton() As Button
        Return Button1
    End Function
    Friend Function GetEnableCheck() As CheckBox
        Return EnableCheck
    End Function
    ''' <summary>
    ''' ListView2 is reached through four accessors here and through the ListOne property below,
    ''' five names for one control. Clearing or sorting it through any one of them affects all five.
    ''' </summary>
    Friend Function GetFirstList() As ListView
        Return ListView2
    End Function
    Friend Function GetPrimaryList() As ListView
        Return ListView2
    End Function
    Friend Function GetPresetListA() As ListView
        Return ListView2
    End Function
    Friend Function GetRecordList() As ListView
        Return ListView2
    End Function
    ''' <summary>
    ''' ItemsListView is the WithEvents field declared at the top of this class. These three
    ''' accessors return Nothing until that field is assigned.
    ''' </summary>
    Friend Function GetSecondList() As ListView
        Return ItemsListView
    End Function
    Friend Function GetSecondaryList() As ListView
        Return ItemsListView
    End Function
    Friend Function GetPresetListB() As ListView
        Return ItemsListView
    End Function
    ''' <summary>
    ''' ListView1 is reached through GetThirdList, GetTertiaryList and GetPresetListC. It is not the
    ''' control returned by GetListView1.
    ''' </summary>
    Friend Function GetThirdList() As ListView
        Return ListView1
    End Function
    Friend Function GetTertiaryList() As ListView
        Return ListView1
    End Function
    Friend Function GetPresetListC() As ListView
        Return ListView1
    End Function
    Friend Function GetFavoritesList() As ListView
        Return ListView10
    End Function
    Friend Function GetRecentList() As ListView
        Return ListView11
    End Function
    ''' <summary>
    ''' GetEntryList and GetListView3 both return listView3.
    ''' </summary>
    Friend Function GetEntryList() As ListView
        Return listView3
    End Function
    Friend Function GetListView3() As ListView
        Return listView3
    End Function
    ''' <summary>
    ''' Past listView4, the GetListViewN numbers stop following the field numbers. GetListView32
    ''' returns listView5, GetListView1 returns ListView9, GetListView2 returns listView6,
    ''' GetListView22 returns galleryListView, and GetResultList returns listView8. Check this
    ''' mapping before choosing an accessor by its number.
    ''' </summary>
    Friend Function GetListView4() As ListView
        Return listView4
    End Function
    Friend Function GetListView32() As ListView
        Return listView5
    End Function
    Friend Function GetListView1() As ListView
        Return ListView9
    End Function
    Friend Function GetListView2() As ListView
        Return listView6
    End Function
    Friend Function GetListView22() As ListView
        Return galleryListView
    End Function
    Friend Function GetResultList() As ListView
        Return listView8
    End Function
    ''' <summary>
    ''' The only accessor for TabControl1.
    ''' </summary>
    Friend Function GetMainTabs() As TabControl
        Return TabControl1
    End Function
    ''' <summary>
    ''' GetWelcomePanel and GetOverlayPanel both return panelbackpic, so hiding the panel through
    ''' one name hides it for the other as well.
    ''' </summary>
    Friend Function GetWelcomePanel() As Panel
        Return panelbackpic
    End Function
    Friend Function GetOverlayPanel() As Panel
        Return panelbackpic
    End Function
    Friend Function GetStatusLabel() As Label
        Return StatusLabel
    End Function
    ''' <summary>
    ''' The two menu-item accessors and the context-menu accessor after them each return a single
    ''' field; none of these has a second name.
    ''' </summary>
    Friend Function GetPrimaryMenuItem() As ToolStripMenuItem
        Return OpenToolStripMenuItem
    End Function
    Friend Function GetToolStripMenuItem2() As ToolStripMenuItem
        Return OpenSavedataPs3ToolStripMenuItem
    End Function
    Friend Function GetContextMenuStrip12() As ContextMenuStrip
        Return contextMenuStrip1
    End Function
    ''' <summary>
    ''' The group-box accessors up to GetGroupBox12 keep the field's number. The mixed capitals in
    ''' these field names carry no meaning, since Visual Basic matches identifiers without regard to
    ''' case.
    ''' </summary>
    Friend Function GetGroupBox2() As GroupBox
        Return GroupBox2
    End Function
    Friend Function GetGroupBox3() As GroupBox
        Return GroupBox3
    End Function
    Friend Function GetGroupBox4() As GroupBox
        Return GroupBox4
    End Function
    Friend Function GetGroupBox6() As GroupBox
        Return groupBox6
    End Function
    Friend Function GetGroupBox7() As GroupBox
        Return groupBox7
    End Function
    Friend Function GetGroupBox9() As GroupBox
        Return groupBox9
    End Function
    Friend Function GetGroupBox10() As GroupBox
        Return groupBox10
    End Function
    Friend Function GetGroupBox11() As GroupBox
        Return groupBox11
    End Function
    Friend Function GetGroupBox12() As GroupBox
        Return GroupBox12
    End Function
    Friend Function GetTextBox1() As TextBox
        Return TextBox1
    End Function
    ''' <summary>
    ''' GetButton5 to GetButton8 return button5 to Button8, keeping the number.
    ''' </summary>
    Friend Function GetButton5() As Button
        Return button5
    End Function
    Friend Function GetButton6() As Button
        Return button6
    End Function
    Friend Function GetButton7() As Button
        Return button7
    End Function
    Friend Function GetButton8() As Button
        Return Button8
    End Function
    ''' <summary>
    ''' From here the check-box accessor numbers no longer match the fields. GetCheckBox22 returns
    ''' CheckBox30 and GetCheckBox32 returns CheckBox31. GetCheckBox6 and 7 return CheckBox40 and
    ''' 41, GetCheckBox4 and 5 return 42 and 43, and GetCheckBox2 and 3 return 44 and 45. For
    ''' example, GetCheckBox2 returns CheckBox44, not a control numbered 2.
    ''' </summary>
    Friend Function GetCheckBox22() As CheckBox
        Return CheckBox30
    End Function
    Friend Function GetCheckBox32() As CheckBox
        Return CheckBox31
    End Function
    Friend Function GetCheckBox6() As CheckBox
        Return CheckBox40
    End Function
    Friend Function GetCheckBox7() As CheckBox
        Return CheckBox41
    End Function
    Friend Function GetCheckBox4() As CheckBox
        Return CheckBox42
    End Function
    Friend Function GetCheckBox5() As CheckBox
        Return CheckBox43
    End Function
    Friend Function GetCheckBox2() As CheckBox
        Return CheckBox44
    End Function
    Friend Function GetCheckBox3() As CheckBox
        Return CheckBox45
    End Function
    ''' <summary>
    ''' The second run continues the pattern. GetCheckBox10 and 11 return CheckBox32 and 33,
    ''' GetCheckBox8 and 9 return checkBox34 and 35, GetCheckBox62 and 72 return checkBox36 and 37,
    ''' and GetCheckBox42 and 52 return checkBox38 and 39.
    ''' </summary>
    Friend Function GetCheckBox10() As CheckBox
        Return CheckBox32
    End Function
    Friend Function GetCheckBox11() As CheckBox
        Return CheckBox33
    End Function
    Friend Function GetCheckBox8() As CheckBox
        Return checkBox34
    End Function
    Friend Function GetCheckBox9() As CheckBox
        Return checkBox35
    End Function
    Friend Function GetCheckBox62() As CheckBox
        Return checkBox36
    End Function
    Friend Function GetCheckBox72() As CheckBox
        Return checkBox37
    End Function
    Friend Function GetCheckBox42() As CheckBox
        Return checkBox38
    End Function
    Friend Function GetCheckBox52() As CheckBox
        Return checkBox39
    End Function
    ''' <summary>
    ''' The accessor numbers descend while the field numbers ascend. GetGroupBox72, 62 and 52 return
    ''' GroupBox18, 19 and 20, and GetGroupBox42, 32 and 22 return groupBox15, 16 and 17.
    ''' </summary>
    Friend Function GetGroupBox72() As GroupBox
        Return GroupBox18
    End Function
    Friend Function GetGroupBox62() As GroupBox
        Return GroupBox19
    End Function
    Friend Function GetGroupBox52() As GroupBox
        Return GroupBox20
    End Function
    Friend Function GetGroupBox42() As GroupBox
        Return groupBox15
    End Function
    Friend Function GetGroupBox32() As GroupBox
        Return groupBox16
    End Function
    Friend Function GetGroupBox22() As GroupBox
        Return groupBox17
    End Function
    ''' <summary>
    ''' GetButton52 returns Button13, GetButton62 returns button11, and GetButton72 returns
    ''' button12. GetApplyButton2 after them returns Button18.
    ''' </summary>
    Friend Function GetButton52() As Button
        Return Button13
    End Function
    Friend Function GetButton62() As Button
        Return button11
    End Function
    Friend Function GetButton72() As Button
        Return button12
    End Function
    Friend Function GetApplyButton2() As Button
        Return Button18
    End Function
    ''' <summary>
    ''' GetRadioButton12, 22 and 32 return radioButton5, 6 and 7. Because of this, the field
    ''' radioButton5 is not what GetRadioButton5 returns further down.
    ''' </summary>
    Friend Function GetRadioButton12() As RadioButton
        Return radioButton5
    End Function
    Friend Function GetRadioButton22() As RadioButton
        Return radioButton6
    End Function
    Friend Function GetRadioButton32() As RadioButton
        Return radioButton7
    End Function
    ''' <summary>
    ''' The lettered accessors run against the field numbers: H returns CheckBox5, G returns 6, and
    ''' so on up to A, which returns CheckBox12. GetCheckI, GetCheckJ and GetCheckK fall outside
    ''' this run.
    ''' </summary>
    Friend Function GetCheckH() As CheckBox
        Return CheckBox5
    End Function
    Friend Function GetCheckG() As CheckBox
        Return CheckBox6
    End Function
    Friend Function GetCheckF() As CheckBox
        Return CheckBox7
    End Function
    Friend Function GetCheckE() As CheckBox
        Return CheckBox8
    End Function
    Friend Function GetCheckD() As CheckBox
        Return CheckBox9
    End Function
    Friend Function GetCheckC() As CheckBox
        Return CheckBox10
    End Function
    Friend Function GetCheckB() As CheckBox
        Return CheckBox11
    End Function
    Friend Function GetCheckA() As CheckBox
        Return CheckBox12
    End Function
    ''' <summary>
    ''' The named checks from GetArchiveCheck to GetVisibleCheck cover CheckBox13 to CheckBox28 in
    ''' order. The one gap is CheckBox23, which GetCheckI occupies.
    ''' </summary>
    Friend Function GetArchiveCheck() As CheckBox
        Return CheckBox13
    End Function
    Friend Function GetBackupCheck() As CheckBox
        Return CheckBox14
    End Function
    Friend Function GetSecureCheck() As CheckBox
        Return CheckBox15
    End Function
    Friend Function GetCaseCheck() As CheckBox
        Return CheckBox16
    End Function
    Friend Function GetStrictCheck() As CheckBox
        Return CheckBox17
    End Function
    Friend Function GetNotifyCheck() As CheckBox
        Return CheckBox18
    End Function
    Friend Function GetTraceCheck() As CheckBox
        Return CheckBox19
    End Function
    Friend Function GetDebugCheck() As CheckBox
        Return CheckBox20
    End Function
    Friend Function GetLoggingCheck() As CheckBox
        Return CheckBox21
    End Function
    Friend Function GetCompactCheck() As CheckBox
        Return CheckBox22
    End Function
    Friend Function GetCheckI() As CheckBox
        Return CheckBox23
    End Function
    Friend Function GetShowHiddenCheck() As CheckBox
        Return CheckBox24
    End Function
    Friend Function GetAutoSaveCheck() As CheckBox
        Return CheckBox25
    End Function
    Friend Function GetRequiredCheck() As CheckBox
        Return CheckBox26
    End Function
    Friend Function GetReadOnlyCheck() As CheckBox
        Return CheckBox27
    End Function
    Friend Function GetVisibleCheck() As CheckBox
        Return CheckBox28
    End Function
    ''' <summary>
    ''' GetResetCheck also returns CheckBox23, the same control as GetCheckI, so Checked set through
    ''' one is what the other reports.
    ''' </summary>
    Friend Function GetResetCheck() As CheckBox
        Return CheckBox23
    End Function
    ''' <summary>
    ''' GetCheckJ returns the CheckJ field declared at the top of this class, which is Nothing until
    ''' assigned. GetCheckK returns the designer field CheckBox4.
    ''' </summary>
    Friend Function GetCheckJ() As CheckBox
        Return CheckJ
    End Function
    Friend Function GetCheckK() As CheckBox
        Return CheckBox4
    End Function
    ''' <summary>
    ''' GetBlockRangeCheck and GetOffsetPatchCheck are the only names for checkBox1 and checkBox2.
    ''' GetCheckBox1 further down returns checkBox29 instead.
    ''' </summary>
    Friend Function GetBlockRangeCheck() As CheckBox
        Return checkBox1
    End Function
    Friend Function GetOffsetPatchCheck() As CheckBox
        Return checkBox2
    End Function
    ''' <summary>
    ''' From here the accessors alternate between a NumericUpDown and a TrackBar. The fields run
    ''' numericUpDown2 with TrackBar15, then numericUpDown84 to 92 with trackBar16 to 24, then
    ''' NumericUpDown82, 83 and 93 and numericUpDown3 with TrackBar25 to 28. The AmountBox numbers
    ''' count down from 12, and nothing here ties a box to the bar listed beside it.
    ''' </summary>
    Friend Function GetNumericUpDown01() As NumericUpDown
        Return numericUpDown2
    End Function
    Friend Function GetTrackBar01() As TrackBar
        Return TrackBar15
    End Function
    Friend Function GetAmountBox12() As NumericUpDown
        Return numericUpDown84
    End Function
    Friend Function GetTrackBar02() As TrackBar
        Return TrackBar16
    End Function
    Friend Function GetAmountBox11() As NumericUpDown
        Return numericUpDown85
    End Function
    Friend Function GetLevelTrackBar06() As TrackBar
        Return trackBar17
    End Function
    Friend Function GetAmountBox10() As NumericUpDown
        Return numericUpDown86
    End Function
    Friend Function GetChannel04TrackBar() As TrackBar
        Return trackBar18
    End Function
    Friend Function GetAmountBox09() As NumericUpDown
        Return numericUpDown87
    End Function
    Friend Function GetChannel05TrackBar() As TrackBar
        Return trackBar19
    End Function
    Friend Function GetAmountBox08() As NumericUpDown
        Return numericUpDown88
    End Function
    Friend Function GetLevelTrackBar03() As TrackBar
        Return trackBar20
    End Function
    ''' <summary>
    ''' GetNumericUpDown02 returns numericUpDown89. It sits between GetAmountBox08, which returns
    ''' 88, and GetAmountBox07, which returns 90, so the AmountBox run skips this control.
    ''' </summary>
    Friend Function GetNumericUpDown02() As NumericUpDown
        Return numericUpDown89
    End Function
    Friend Function GetTrackBar08() As TrackBar
        Return trackBar21
    End Function
    Friend Function GetAmountBox07() As NumericUpDown
        Return numericUpDown90
    End Function
    Friend Function GetLevelTrackBar02() As TrackBar
        Return trackBar22
    End Function
    Friend Function GetAmountBox06() As NumericUpDown
        Return numericUpDown91
    End Function
    Friend Function GetTrackBar07() As TrackBar
        Return trackBar23
    End Function
    Friend Function GetAmountBox05() As NumericUpDown
        Return numericUpDown92
    End Function
    Friend Function GetTrackBar06() As TrackBar
        Return trackBar24
    End Function
    Friend Function GetAmountBox04() As NumericUpDown
        Return NumericUpDown82
    End Function
    ''' <summary>
    ''' The names here are easy to confuse with the Numv accessors. GetChannel12UpDown returns
    ''' NumericUpDown83, while GetChannel12BaseUpDown returns Numv12, so the two name different
    ''' controls.
    ''' </summary>
    Friend Function GetChannel11TrackBar() As TrackBar
        Return TrackBar25
    End Function
    Friend Function GetChannel12UpDown() As NumericUpDown
        Return NumericUpDown83
    End Function
    Friend Function GetChannel12TrackBar() As TrackBar
        Return TrackBar26
    End Function
    Friend Function GetChannel13UpDown() As NumericUpDown
        Return NumericUpDown93
    End Function
    Friend Function GetTrackBar04() As TrackBar
        Return TrackBar27
    End Function
    Friend Function GetChannel14UpDown() As NumericUpDown
        Return numericUpDown3
    End Function
    Friend Function GetTrackBar03() As TrackBar
        Return trackBar28
    End Function
    ''' <summary>
    ''' GetTextBox12 returns textBox2, while GetTextBox2 returns TextBox3. GetTextBox1 is the only
    ''' one of these whose number matches its field.
    ''' </summary>
    Friend Function GetTextBox12() As TextBox
        Return textBox2
    End Function
    ''' <summary>
    ''' GetCheckBox1 returns checkBox29.
    ''' </summary>
    Friend Function GetCheckBox1() As CheckBox
        Return checkBox29
    End Function
    Friend Function GetButton12() As Button
        Return button9
    End Function
    Friend Function GetButton22() As Button
        Return button10
    End Function
    Friend Function GetOptionsGroup2() As GroupBox
        Return GroupBox27
    End Function
    ''' <summary>
    ''' GetRadioButton1 and GetRadioButton2 return RadioButton8 and RadioButton9. The fields
    ''' RadioButton1 and RadioButton2 are reached through the mode and unit accessors instead.
    ''' </summary>
    Friend Function GetRadioButton1() As RadioButton
        Return RadioButton8
    End Function
    Friend Function GetRadioButton2() As RadioButton
        Return RadioButton9
    End Function
    ''' <summary>
    ''' GetButton3 and GetButton4 return Button14 and Button15. GetLabel4 to GetLabel6 below return
    ''' Label62 to Label64.
    ''' </summary>
    Friend Function GetButton3() As Button
        Return Button14
    End Function
    Friend Function GetButton4() As Button
        Return Button15
    End Function
    Friend Function GetLabel4() As Label
        Return Label62
    End Function
    Friend Function GetLabel5() As Label
        Return Label63
    End Function
    Friend Function GetLabel6() As Label
        Return Label64
    End Function
    Friend Function GetTextBox2() As TextBox
        Return TextBox3
    End Function
    ''' <summary>
    ''' GetRadioButton3 and 4 keep their numbers. GetRadioButton5 returns RadioButton13,
    ''' GetRadioButton42 returns RadioButton10, and GetRadioButton52 returns RadioButton11.
    ''' </summary>
    Friend Function GetRadioButton3() As RadioButton
        Return radioButton3
    End Function
    Friend Function GetRadioButton4() As RadioButton
        Return radioButton4
    End Function
    Friend Function GetRadioButton5() As RadioButton
        Return RadioButton13
    End Function
    Friend Function GetRadioButton42() As RadioButton
        Return RadioButton10
    End Function
    Friend Function GetRadioButton52() As RadioButton
        Return RadioButton11
    End Function
    Friend Function GetPanel3() As Panel
        Return Panel3
    End Function
    Friend Function GetPanel12() As Panel
        Return panel12
    End Function
    ''' <summary>
    ''' GetPictureBox1 to GetPictureBox4 return pictureBox11 to pictureBox14, offset by ten.
    ''' </summary>
    Friend Function GetPictureBox1() As PictureBox
        Return pictureBox11
    End Function
    Friend Function GetPictureBox2() As PictureBox
        Return pictureBox12
    End Function
    Friend Function GetPictureBox3() As PictureBox
        Return pictureBox13
    End Function
    Friend Function GetPictureBox4() As PictureBox
        Return pictureBox14
    End Function
    ''' <summary>
    ''' GetLabel110 returns the Label field galleryname, whose name carries no number.
    ''' </summary>
    Friend Function GetLabel110() As Label
        Return galleryname
    End Function
    Friend Function GetButton32() As Button
        Return button38
    End Function
    ''' <summary>
    ''' cfProgressBarARM is reached only through this method. The HEAD, BODY and LEG bars are
    ''' reached through the firstMeter, secondMeter and fourthMeter properties, and there is no
    ''' thirdMeter.
    ''' </summary>
    Friend Function GetSecondaryEditor() As CfProgressBar
        Return cfProgressBarARM
    End Function

    ''' <summary>
    ''' The read-only properties from here have no setter, so callers cannot repoint them; they can
    ''' still change the returned control's own properties. offsetCB and MirrorComboBox are both
    ''' typed ListView and return brandListView.
    ''' </summary>
    Friend ReadOnly Property offsetCB As ListView
        Get
            Return brandListView
        End Get
    End Property
    Friend ReadOnly Property MirrorComboBox As ListView
        Get
            Return brandListView
        End Get
    End Property
    ''' <summary>
    ''' ComboBoxBrand has the names PrimaryComboBox and levelCB. ComboBoxUbrand below has the names
    ''' SecondaryComboBox and levelCB_2.
    ''' </summary>
    Friend ReadOnly Property PrimaryComboBox As ComboBox
        Get
            Return ComboBoxBrand
        End Get
    End Property
    Friend ReadOnly Property levelCB As ComboBox
        Get
            Return ComboBoxBrand
        End Get
    End Property
    Friend ReadOnly Property SecondaryComboBox As ComboBox
        Get
            Return ComboBoxUbrand
        End Get
    End Property
    Friend ReadOnly Property levelCB_2 As ComboBox
        Get
            Return ComboBoxUbrand
        End Get
    End Property
    Friend ReadOnly Property itemComboBox As ComboBox
        Get
            Return brandLogoComboBox1
        End Get
    End Property
    ''' <summary>
    ''' Within the levelCB family the types differ. levelCB and levelCB_2 are ComboBoxes, while
    ''' levelCB_3 is the TextBox brandnameTextBox1, also reached as nameTextBox.
    ''' </summary>
    Friend ReadOnly Property levelCB_3 As TextBox
        Get
            Return brandnameTextBox1
        End Get
    End Property
    Friend ReadOnly Property nameTextBox As TextBox
        Get
            Return brandnameTextBox1
        End Get
    End Property
    ''' <summary>
    ''' subIDCB and valueTextBox both return the TextBox logosize, so they share one Text string.
    ''' </summary>
    Friend ReadOnly Property subIDCB As TextBox
        Get
            Return logosize
        End Get
    End Property
    Friend ReadOnly Property valueTextBox As TextBox
        Get
            Return logosize
        End Get
    End Property
    ''' <summary>
    ''' cpuLeftyChkBox and clearCheckBox are two names for checkBox3; Checked set through one is
    ''' read back through the other.
    ''' </summary>
    Friend ReadOnly Property cpuLeftyChkBox As CheckBox
        Get
            Return checkBox3
        End Get
    End Property
    Friend ReadOnly Property clearCheckBox As CheckBox
        Get
            Return checkBox3
        End Get
    End Property
    Friend ReadOnly Property descriptionRichTextBox As RichTextBox
        Get
            Return TBoxName2
        End Get
    End Property
    ''' <summary>
    ''' The meter properties cover HEAD, BODY and LEG. The track-bar properties after them cover all
    ''' four bars, including tBarARM.
    ''' </summary>
    Friend ReadOnly Property firstMeter As CfProgressBar
        Get
            Return cfProgressBarHEAD
        End Get
    End Property
    Friend ReadOnly Property secondMeter As CfProgressBar
        Get
            Return cfProgressBarBODY
        End Get
    End Property
    Friend ReadOnly Property fourthMeter As CfProgressBar
        Get
            Return cfProgressBarLEG
        End Get
    End Property
    Friend ReadOnly Property firstTrackBar As TrackBar
        Get
            Return tBarHEAD
        End Get
    End Property
    Friend ReadOnly Property secondTrackBar As TrackBar
        Get
            Return tBarBODY
        End Get
    End Property
    Friend ReadOnly Property thirdTrackBar As TrackBar
        Get
            Return tBarARM
        End Get
    End Property
    Friend ReadOnly Property fourthTrackBar As TrackBar
        Get
            Return tBarLEG
        End Get
    End Property
    ''' <summary>
    ''' firstValueLabel to fourthValueLabel return label34 to label37, ordered first to fourth like
    ''' the meters and bars above. Nothing in this class writes bar values into these labels.
    ''' </summary>
    Friend ReadOnly Property firstValueLabel As Label
        Get
            Return label34
        End Get
    End Property
    Friend ReadOnly Property secondValueLabel As Label
        Get
            Return label35
        End Get
    End Property
    Friend ReadOnly Property thirdValueLabel As Label
        Get
            Return label36
        End Get
    End Property
    Friend ReadOnly Property fourthValueLabel As Label
        Get
            Return label37
        End Get
    End Property
    Friend ReadOnly Property ListOne As ListView
        Get
            Return ListView2
        End Get
    End Property
    ''' <summary>
    ''' The selection-box properties return CBoxslot1 to cBoxslot7 in order. The lower-case c in the
    ''' last two names makes no difference in Visual Basic.
    ''' </summary>
    Friend ReadOnly Property FirstSelectionBox As ComboBox
        Get
            Return CBoxslot1
        End Get
    End Property
    Friend ReadOnly Property SecondSelectionBox As ComboBox
        Get
            Return CBoxslot2
        End Get
    End Property
    Friend ReadOnly Property ThirdSelectionBox As ComboBox
        Get
            Return CBoxslot3
        End Get
    End Property
    Friend ReadOnly Property FourthSelectionBox As ComboBox
        Get
            Return CBoxslot4
        End Get
    End Property
    Friend ReadOnly Property FifthSelectionBox As ComboBox
        Get
            Return CBoxslot5
        End Get
    End Property
    Friend ReadOnly Property SixthSelectionBox As ComboBox
        Get
            Return cBoxslot6
        End Get
    End Property
    Friend ReadOnly Property SeventhSelectionBox As ComboBox
        Get
            Return cBoxslot7
        End Get
    End Property
    ''' <summary>
    ''' The TextBox properties are NumericUpDown controls, so their Value is a Decimal. Their
    ''' numbers descend while the fields ascend: TextBox19 to TextBox14 return Numv8 to Numv13, and
    ''' TextBox20 returns Numv14. For example, TextBox16 is Numv11, the same control as GetUpDown11.
    ''' </summary>
    Friend ReadOnly Property TextBox19 As NumericUpDown
        Get
            Return Numv8
        End Get
    End Property
    Friend ReadOnly Property TextBox18 As NumericUpDown
        Get
            Return Numv9
        End Get
    End Property
    Friend ReadOnly Property TextBox17 As NumericUpDown
        Get
            Return Numv10
        End Get
    End Property
    Friend ReadOnly Property TextBox16 As NumericUpDown
        Get
            Return Numv11
        End Get
    End Property
    Friend ReadOnly Property TextBox15 As NumericUpDown
        Get
            Return Numv12
        End Get
    End Property
    Friend ReadOnly Property TextBox14 As NumericUpDown
        Get
            Return Numv13
        End Get
    End Property
    Friend ReadOnly Property TextBox20 As NumericUpDown
        Get
            Return Numv14
        End Get
    End Property
    ''' <summary>
    ''' TextBox43 is typed Label and returns labelOVERALL, so callers get a Label's Text and no
    ''' Value.
    ''' </summary>
    Friend ReadOnly Property TextBox43 As Label
        Get
            Return labelOVERALL
        End Get
    End Property
End Class
