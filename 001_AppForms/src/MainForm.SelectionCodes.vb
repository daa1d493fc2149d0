' Records the chosen item of each of seven combo boxes as an integer code and can later put those
' choices back. Each of the seven SelectedIndexChanged handlers maps the position of the chosen
' item, 0 through 9, to a code from the fixed set 0, 1, 7, 9, 11, 14, 19, 20, 22, 24, and stores
' it in that box's field. RestoreSelections runs the same table backwards to select item 0 through
' 9 again. The seven integer fields are the only shared state, so a restore reproduces whatever
' the handlers last recorded. Since the fields start at 0, a restore before any capture selects
' the first item of every box. All seven boxes use one table, so a change to it must be made in
' both the capture chain and the restore chain of every box.
Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Each field holds a code, not a list index; for example, the third item gives 7. The handlers
    ''' here only ever store one of the ten table values, and RestoreSelections leaves a box
    ''' untouched for any other value.
    ''' </summary>
    Private firstSelectionCode, secondSelectionCode, thirdSelectionCode, fourthSelectionCode, fifthSelectionCode, sixthSelectionCode, seventhSelectionCode As Integer

    ''' <summary>
    ''' Walks one ten-branch chain per box and selects the item whose position is the code's rank in
    ''' the sorted table. For example, 14 is the sixth code, so Items(5) is selected, and 24 is the
    ''' tenth, so Items(9) is selected. Only the matching branch indexes Items, so a box needs at
    ''' least rank plus one items or Items raises ArgumentOutOfRangeException. A code outside the
    ''' table matches no branch and the box keeps its current selection.
    ''' </summary>
    Private Sub RestoreSelections()
        ' A field that was never captured is still 0, so this branch selects the first item.
        If firstSelectionCode = 0 Then
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(0)
        ElseIf firstSelectionCode = 1 Then
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(1)
        ElseIf firstSelectionCode = 7 Then
            ' The codes are not contiguous, so code 7 maps to position 2, not position 7; the
            ' positions run 0 to 9 while the codes skip values.
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(2)
        ElseIf firstSelectionCode = 9 Then
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(3)
        ElseIf firstSelectionCode = 11 Then
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(4)
        ElseIf firstSelectionCode = 14 Then
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(5)
        ElseIf firstSelectionCode = 19 Then
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(6)
        ElseIf firstSelectionCode = 20 Then
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(7)
        ElseIf firstSelectionCode = 22 Then
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(8)
        ElseIf firstSelectionCode = 24 Then
            ' 24 is the largest code and the only one that needs a tenth item in the list.
            FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(9)
        End If

        ' Uses the same code-to-position table as the first box; CaptureSecondSelection holds the
        ' inverse, and the two must stay in step.
        If secondSelectionCode = 0 Then
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(0)
        ElseIf secondSelectionCode = 1 Then
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(1)
        ElseIf secondSelectionCode = 7 Then
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(2)
        ElseIf secondSelectionCode = 9 Then
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(3)
        ElseIf secondSelectionCode = 11 Then
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(4)
        ElseIf secondSelectionCode = 14 Then
            ' Code 14 gives the sixth item, as in every other box.
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(5)
        ElseIf secondSelectionCode = 19 Then
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(6)
        ElseIf secondSelectionCode = 20 Then
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(7)
        ElseIf secondSelectionCode = 22 Then
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(8)
        ElseIf secondSelectionCode = 24 Then
            SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(9)
        End If

        ' Uses the same table for the third box; the results follow CaptureThirdSelection's stored
        ' value.
        If thirdSelectionCode = 0 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(0)
        ElseIf thirdSelectionCode = 1 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(1)
        ElseIf thirdSelectionCode = 7 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(2)
        ElseIf thirdSelectionCode = 9 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(3)
        ElseIf thirdSelectionCode = 11 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(4)
        ElseIf thirdSelectionCode = 14 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(5)
        ElseIf thirdSelectionCode = 19 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(6)
        ElseIf thirdSelectionCode = 20 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(7)
        ElseIf thirdSelectionCode = 22 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(8)
        ElseIf thirdSelectionCode = 24 Then
            ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(9)
        End If

        ' Uses the same table for the fourth box; a code of 9 gives Items(3).
        If fourthSelectionCode = 0 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(0)
        ElseIf fourthSelectionCode = 1 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(1)
        ElseIf fourthSelectionCode = 7 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(2)
        ElseIf fourthSelectionCode = 9 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(3)
        ElseIf fourthSelectionCode = 11 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(4)
        ElseIf fourthSelectionCode = 14 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(5)
        ElseIf fourthSelectionCode = 19 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(6)
        ElseIf fourthSelectionCode = 20 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(7)
        ElseIf fourthSelectionCode = 22 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(8)
        ElseIf fourthSelectionCode = 24 Then
            FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(9)
        End If

        ' Uses the same table for the fifth box; a stored 20 gives the eighth item, Items(7).
        If fifthSelectionCode = 0 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(0)
        ElseIf fifthSelectionCode = 1 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(1)
        ElseIf fifthSelectionCode = 7 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(2)
        ElseIf fifthSelectionCode = 9 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(3)
        ElseIf fifthSelectionCode = 11 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(4)
        ElseIf fifthSelectionCode = 14 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(5)
        ElseIf fifthSelectionCode = 19 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(6)
        ElseIf fifthSelectionCode = 20 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(7)
        ElseIf fifthSelectionCode = 22 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(8)
        ElseIf fifthSelectionCode = 24 Then
            FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(9)
        End If

        ' Uses the same table for the sixth box; a stored 22 gives Items(8).
        If sixthSelectionCode = 0 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(0)
        ElseIf sixthSelectionCode = 1 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(1)
        ElseIf sixthSelectionCode = 7 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(2)
        ElseIf sixthSelectionCode = 9 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(3)
        ElseIf sixthSelectionCode = 11 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(4)
        ElseIf sixthSelectionCode = 14 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(5)
        ElseIf sixthSelectionCode = 19 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(6)
        ElseIf sixthSelectionCode = 20 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(7)
        ElseIf sixthSelectionCode = 22 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(8)
        ElseIf sixthSelectionCode = 24 Then
            SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(9)
        End If

        ' Uses the same table for the seventh and last box; once this chain ends, all seven boxes
        ' reflect their stored codes or are left as they were.
        If seventhSelectionCode = 0 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(0)
        ElseIf seventhSelectionCode = 1 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(1)
        ElseIf seventhSelectionCode = 7 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(2)
        ElseIf seventhSelectionCode = 9 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(3)
        ElseIf seventhSelectionCode = 11 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(4)
        ElseIf seventhSelectionCode = 14 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(5)
        ElseIf seventhSelectionCode = 19 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(6)
        ElseIf seventhSelectionCode = 20 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(7)
        ElseIf seventhSelectionCode = 22 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(8)
        ElseIf seventhSelectionCode = 24 Then
            SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(9)
        End If

    End Sub

    ''' <summary>
    ''' Runs on SelectedIndexChanged of CBoxslot1 but reads FirstSelectionBox. It tests SelectedItem
    ''' against Items(0), Items(1) and so on in order, and stores the code for the first item that
    ''' compares equal. For example, choosing the fourth item (position 3) stores 9. If no branch
    ''' matches, the field keeps its previous value. Each test indexes Items, so a selection not
    ''' found among earlier positions walks toward Items(9) and needs ten items to avoid
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub CaptureFirstSelection(ByVal sender As Object, ByVal e As EventArgs) Handles CBoxslot1.SelectedIndexChanged
        ' The test uses = on the item values, so if two items compare equal, the code of the
        ' earlier position is stored.
        If FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(0) Then
            firstSelectionCode = 0
        ElseIf FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(1) Then
            firstSelectionCode = 1
        ElseIf FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(2) Then
            ' Position 2 stores 7, the inverse of the restore branch for code 7.
            firstSelectionCode = 7
        ElseIf FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(3) Then
            firstSelectionCode = 9
        ElseIf FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(4) Then
            firstSelectionCode = 11
        ElseIf FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(5) Then
            firstSelectionCode = 14
        ElseIf FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(6) Then
            firstSelectionCode = 19
        ElseIf FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(7) Then
            firstSelectionCode = 20
        ElseIf FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(8) Then
            firstSelectionCode = 22
        ElseIf FirstSelectionBox.SelectedItem = FirstSelectionBox.Items(9) Then
            ' Position 9 stores 24, the last and largest code.
            firstSelectionCode = 24
        End If
    End Sub
    ''' <summary>
    ''' Same chain as CaptureFirstSelection, run on CBoxslot2's SelectedIndexChanged and reading
    ''' SecondSelectionBox. For example, the sixth item (position 5) stores 14.
    ''' </summary>
    Private Sub CaptureSecondSelection(ByVal sender As Object, ByVal e As EventArgs) Handles CBoxslot2.SelectedIndexChanged
        If SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(0) Then
            secondSelectionCode = 0
        ElseIf SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(1) Then
            secondSelectionCode = 1
        ElseIf SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(2) Then
            ' From here on the codes skip values; position 2 stores 7.
            secondSelectionCode = 7
        ElseIf SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(3) Then
            secondSelectionCode = 9
        ElseIf SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(4) Then
            secondSelectionCode = 11
        ElseIf SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(5) Then
            secondSelectionCode = 14
        ElseIf SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(6) Then
            secondSelectionCode = 19
        ElseIf SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(7) Then
            secondSelectionCode = 20
        ElseIf SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(8) Then
            secondSelectionCode = 22
        ElseIf SecondSelectionBox.SelectedItem = SecondSelectionBox.Items(9) Then
            secondSelectionCode = 24
        End If
    End Sub
    ''' <summary>
    ''' Same chain, run on CBoxslot3's event and reading ThirdSelectionBox. The stored value is what
    ''' RestoreSelections uses for the third box.
    ''' </summary>
    Private Sub CaptureThirdSelection(ByVal sender As Object, ByVal e As EventArgs) Handles CBoxslot3.SelectedIndexChanged
        If ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(0) Then
            thirdSelectionCode = 0
        ElseIf ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(1) Then
            thirdSelectionCode = 1
        ElseIf ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(2) Then
            thirdSelectionCode = 7
        ElseIf ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(3) Then
            thirdSelectionCode = 9
        ElseIf ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(4) Then
            thirdSelectionCode = 11
        ElseIf ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(5) Then
            ' Position 5 stores 14.
            thirdSelectionCode = 14
        ElseIf ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(6) Then
            thirdSelectionCode = 19
        ElseIf ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(7) Then
            thirdSelectionCode = 20
        ElseIf ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(8) Then
            thirdSelectionCode = 22
        ElseIf ThirdSelectionBox.SelectedItem = ThirdSelectionBox.Items(9) Then
            thirdSelectionCode = 24
        End If
    End Sub
    ''' <summary>
    ''' Same chain, run on CBoxslot4's event and reading FourthSelectionBox. If the selection
    ''' matches no earlier item, the field is left unchanged.
    ''' </summary>
    Private Sub CaptureFourthSelection(ByVal sender As Object, ByVal e As EventArgs) Handles CBoxslot4.SelectedIndexChanged
        If FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(0) Then
            fourthSelectionCode = 0
        ElseIf FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(1) Then
            fourthSelectionCode = 1
        ElseIf FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(2) Then
            fourthSelectionCode = 7
        ElseIf FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(3) Then
            fourthSelectionCode = 9
        ElseIf FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(4) Then
            fourthSelectionCode = 11
        ElseIf FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(5) Then
            fourthSelectionCode = 14
        ElseIf FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(6) Then
            fourthSelectionCode = 19
        ElseIf FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(7) Then
            fourthSelectionCode = 20
        ElseIf FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(8) Then
            fourthSelectionCode = 22
        ElseIf FourthSelectionBox.SelectedItem = FourthSelectionBox.Items(9) Then
            fourthSelectionCode = 24
        End If
    End Sub
    ''' <summary>
    ''' Same chain, run on CBoxslot5's event and reading FifthSelectionBox. Choosing the eighth item
    ''' (position 7) stores 20.
    ''' </summary>
    Private Sub CaptureFifthSelection(ByVal sender As Object, ByVal e As EventArgs) Handles CBoxslot5.SelectedIndexChanged
        If FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(0) Then
            fifthSelectionCode = 0
        ElseIf FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(1) Then
            fifthSelectionCode = 1
        ElseIf FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(2) Then
            fifthSelectionCode = 7
        ElseIf FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(3) Then
            fifthSelectionCode = 9
        ElseIf FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(4) Then
            fifthSelectionCode = 11
        ElseIf FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(5) Then
            fifthSelectionCode = 14
        ElseIf FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(6) Then
            fifthSelectionCode = 19
        ElseIf FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(7) Then
            fifthSelectionCode = 20
        ElseIf FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(8) Then
            fifthSelectionCode = 22
        ElseIf FifthSelectionBox.SelectedItem = FifthSelectionBox.Items(9) Then
            fifthSelectionCode = 24
        End If
    End Sub
    ''' <summary>
    ''' Same chain, run on cBoxslot6's event and reading SixthSelectionBox. Visual Basic identifiers
    ''' ignore case, so the lowercase spelling refers to the same name as an uppercase one would.
    ''' </summary>
    Private Sub CaptureSixthSelection(ByVal sender As Object, ByVal e As EventArgs) Handles cBoxslot6.SelectedIndexChanged
        If SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(0) Then
            sixthSelectionCode = 0
        ElseIf SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(1) Then
            sixthSelectionCode = 1
        ElseIf SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(2) Then
            sixthSelectionCode = 7
        ElseIf SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(3) Then
            sixthSelectionCode = 9
        ElseIf SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(4) Then
            sixthSelectionCode = 11
        ElseIf SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(5) Then
            sixthSelectionCode = 14
        ElseIf SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(6) Then
            sixthSelectionCode = 19
        ElseIf SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(7) Then
            sixthSelectionCode = 20
        ElseIf SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(8) Then
            ' Position 8 stores 22, which RestoreSelections turns back into Items(8).
            sixthSelectionCode = 22
        ElseIf SixthSelectionBox.SelectedItem = SixthSelectionBox.Items(9) Then
            sixthSelectionCode = 24
        End If
    End Sub
    ''' <summary>
    ''' Same chain for the seventh box, run on cBoxslot7's event and reading SeventhSelectionBox.
    ''' The earliest equal item decides the stored code.
    ''' </summary>
    Private Sub CaptureSeventhSelection(ByVal sender As Object, ByVal e As EventArgs) Handles cBoxslot7.SelectedIndexChanged
        If SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(0) Then
            seventhSelectionCode = 0
        ElseIf SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(1) Then
            seventhSelectionCode = 1
        ElseIf SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(2) Then
            seventhSelectionCode = 7
        ElseIf SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(3) Then
            seventhSelectionCode = 9
        ElseIf SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(4) Then
            seventhSelectionCode = 11
        ElseIf SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(5) Then
            seventhSelectionCode = 14
        ElseIf SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(6) Then
            seventhSelectionCode = 19
        ElseIf SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(7) Then
            seventhSelectionCode = 20
        ElseIf SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(8) Then
            seventhSelectionCode = 22
        ElseIf SeventhSelectionBox.SelectedItem = SeventhSelectionBox.Items(9) Then
            ' Position 9 stores 24; a box with fewer than ten items can only reach this test after
            ' every earlier comparison has failed.
            seventhSelectionCode = 24
        End If
    End Sub

End Class
