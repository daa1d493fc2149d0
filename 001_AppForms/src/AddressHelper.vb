''' <summary>
''' Static helpers that reverse the decimal digits of an integer, build a hexadecimal address string
''' from a segment number, and swap each adjacent byte pair of an array in place.
''' </summary>
Public Class AddressHelper

    Public Shared Function ReverseDigits(ByVal number As Integer) As Integer
        ' For 120 the text "021" parses to 21; a negative input puts the sign last, which
        ' Integer.Parse rejects.
        Dim text As String = number.ToString()
        Dim digits As Char() = text.ToCharArray()
        Array.Reverse(digits)
        Return Integer.Parse(New String(digits))
    End Function

    Public Shared Function FormatSegmentAddress(ByVal segment As Integer) As String
        ' Each segment adds 4096, so segment 2 gives &HE000, and Hex renders it as "E000" after
        ' the decoded prefix.
        Dim address As Integer = &HC000 + (&H1000 * segment)
        Return DecodeString("$ŉ") & Hex(address)
    End Function

    Public Function ReverseWordPairs(ByVal bytes As Byte()) As Byte()

        ' Mutates the caller's array and returns it; with an odd length the last byte stays where
        ' it is.
        For index As Integer = 0 To bytes.Length - 2 Step 2
            Array.Reverse(bytes, index, 2)
        Next

        Return bytes
    End Function

    Private Shared Function DecodeString(ByVal encoded As String) As String
        Dim length As Integer = encoded.Length
        Dim index As Integer
        Dim chars(length - 1) As Char
        For index = 0 To chars.Length - 1
            Dim code As Integer = AscW(encoded(index))
            Dim lowByte As Byte = CByte((code Xor (length - index)) And &HFF)
            Dim highByte As Byte = CByte(((code >> 8) Xor index) And &HFF)
            chars(index) = ChrW((CInt(highByte) << 8) Or lowByte)
        Next
        Return String.Intern(New String(chars))
    End Function

End Class
