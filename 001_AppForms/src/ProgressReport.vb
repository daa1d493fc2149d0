''' <summary>
''' Builds an overall rating from fourteen numeric inputs on MainForm. Each input is divided by its
''' own fixed divisor, two of them are halved as well, and the shares are added as Decimal and shown
''' in TextBox43.
''' </summary>
Module ProgressReport
    Public Class OverallRating
        Public Sub UpdateStatusText()
            ' These variables are Strings, so each Double quotient is stored as text and read back
            ' by CDec when summed.
            Dim Double0, Double1, Double2, Double3, Double4, Double5, Double6, Double7 As String
            Dim Double8, Double9, Double10, Double11, DoubleOverall As String
            Dim DoubleOverall2 As String
            Double0 = CDbl(MainForm.GetPaddingUpDown().Value) / 7.14
            Double1 = CDbl(MainForm.GetMarginUpDown().Value) / 7.14
            Double2 = CDbl(MainForm.GetOffsetYUpDown().Value) / 11.32
            Double3 = CDbl(MainForm.GetOffsetXUpDown().Value) / 11.42
            Double4 = CDbl(MainForm.GetDepthUpDown().Value) / 11.4
            Double5 = CDbl(MainForm.GetHeightUpDown().Value) / 13.12
            Double6 = CDbl(MainForm.GetWidthUpDown().Value) / 21.02 / 2
            Double7 = CDbl(MainForm.TextBox19.Value) / 17.62
            Double8 = CDbl(MainForm.TextBox18.Value) / 17.52
            Double9 = CDbl(MainForm.TextBox17.Value) / 17.84
            Double10 = CDbl(MainForm.TextBox16.Value) / 13.9
            Double11 = CDbl(MainForm.TextBox15.Value) / 8.88 / 2
            ' DoubleOverall holds TextBox14's share here and is reused for the total on the next
            ' line.
            DoubleOverall = CDbl(MainForm.TextBox14.Value) / 8.22
            DoubleOverall2 = CDbl(MainForm.TextBox20.Value) / 17.22
            DoubleOverall = CDec(Double0) + CDec(Double1) + CDec(Double2) + CDec(Double3) + CDec(Double4) + CDec(Double5) + CDec(Double6) + CDec(Double7) + CDec(Double8) + CDec(Double9) + CDec(Double10) + CDec(Double11) + CDec(DoubleOverall) + CDec(DoubleOverall2)
            ' Val turns the total back into a number, and "###" rounds it to a whole number,
            ' giving empty text when the total rounds to zero.
            MainForm.TextBox43.Text = Format(Val(DoubleOverall), "###")

        End Sub
    End Class
End Module
