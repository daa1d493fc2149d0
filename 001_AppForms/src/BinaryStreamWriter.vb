''' <summary>
''' Wraps a stream in a BinaryWriter and writes integers, text and hex-encoded bytes in an order
''' chosen by the current endian setting, which ToggleByteOrder can flip between writes. The typed
''' writers get host-order bytes from BitConverter and reverse them when the setting is BigEndian.
''' The Write(Integer) overload and the offset/count block writers pass straight to BinaryWriter
''' with no reversal. Literal strings come from a private per-character XOR routine. Callers finish
''' with Flush or FlushAndClose, because BinaryWriter may hold buffered bytes until then.
''' </summary>
Public Class BinaryStreamWriter

    Private binaryWriter As System.IO.BinaryWriter
    Private baseStream As System.IO.Stream
    ''' <summary>
    ''' Read by every order-sensitive writer at write time, so a toggle affects only later writes.
    ''' </summary>
    Private currentEndian As PatchFile.EndianType

    ''' <summary>
    ''' Holds the stream position from just before the last Position assignment, so a caller can
    ''' jump elsewhere and then return.
    ''' </summary>
    Public PreviousPosition As Long = 0

    Public Sub New(ByVal stream As System.IO.Stream, ByVal endian As PatchFile.EndianType)
        baseStream = stream
        currentEndian = endian
        binaryWriter = New System.IO.BinaryWriter(baseStream)
    End Sub

    Public Sub ToggleByteOrder()
        ' Only these two values are swapped; any other EndianType value is left unchanged.
        If currentEndian = PatchFile.EndianType.BigEndian Then
            currentEndian = PatchFile.EndianType.Little
        ElseIf currentEndian = PatchFile.EndianType.Little Then
            currentEndian = PatchFile.EndianType.BigEndian
        End If
    End Sub

    Public Property Position() As Long
        Get
            Return baseStream.Position
        End Get
        Set(ByVal value As Long)
            PreviousPosition = baseStream.Position
            baseStream.Position = value
        End Set
    End Property

    Public Sub Write(ByVal value As Byte)
        binaryWriter.Write(value)
    End Sub

    Public Sub Write(ByVal value As Byte())
        If currentEndian = PatchFile.EndianType.BigEndian Then
            ' Reverses the caller's array in place, so after a BigEndian write the caller holds
            ' the flipped order.
            Array.Reverse(value)
        End If

        binaryWriter.Write(value)
    End Sub

    Public Sub Write(ByVal value As Integer)
        ' BinaryWriter always writes an Integer little-endian, so this overload ignores
        ' currentEndian, unlike WriteInt32.
        binaryWriter.Write(value)
    End Sub

    Public Sub WriteBytes(ByVal buffer As Byte(), ByVal count As Integer)
        binaryWriter.Write(buffer, 0, count)
    End Sub

    Public Sub WriteBytes(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer)
        binaryWriter.Write(buffer, offset, count)
    End Sub

    Public Sub WriteBytes(ByVal buffer As Byte())
        ' Goes through Write(Byte()) and so reverses the buffer under BigEndian, unlike the two
        ' count-taking overloads.
        Write(buffer)
    End Sub

    Public Sub WritePaddedString(ByVal text As String)
        ' Always emits exactly 64 bytes: short text is padded with NUL characters and longer text
        ' is cut. ASCII encoding turns non-ASCII characters into "?".
        binaryWriter.Write(System.Text.Encoding.ASCII.GetBytes(text.PadRight(64, ChrW(0)).Substring(0, 64)))
    End Sub

    Public Sub WriteU8(ByVal value As Byte)
        WriteByte(value)
    End Sub
    Public Sub WriteS8(ByVal value As SByte)
        WriteSByte(value)
    End Sub
    Public Sub WriteString(ByVal text As String)
        WriteAscii(text)
    End Sub
    Public Sub WriteArray(ByVal value As Byte())
        Write(value)
    End Sub
    Public Sub WriteInt(ByVal value As UInteger)
        WriteUInt32(value)
    End Sub
    Public Sub WriteUInt(ByVal value As UInteger)
        WriteUInt32(value)
    End Sub
    Public Sub WriteBlock(ByVal buffer As Byte(), ByVal count As Integer)
        WriteBytes(buffer, count)
    End Sub
    Public Sub WriteBlock(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer)
        WriteBytes(buffer, offset, count)
    End Sub

    Public Sub WriteSByte(ByVal value As SByte)
        ' Widens to Short and writes only the first byte, which on a little-endian host is the low
        ' byte, so -1 is written as &HFF.
        Dim bytes As Byte() = BitConverter.GetBytes(CShort(value))

        binaryWriter.Write(bytes, 0, 1)
    End Sub

    Public Sub WriteInt16(ByVal value As Short)
        Dim bytes As Byte() = BitConverter.GetBytes(value)

        If currentEndian = PatchFile.EndianType.BigEndian Then
            Array.Reverse(bytes)
        End If

        binaryWriter.Write(bytes, 0, 2)
    End Sub

    Public Sub WriteInt32(ByVal value As Integer)
        Dim bytes As Byte() = BitConverter.GetBytes(value)

        If currentEndian = PatchFile.EndianType.BigEndian Then
            Array.Reverse(bytes)
        End If

        binaryWriter.Write(bytes, 0, 4)
    End Sub

    Public Sub WriteInt64(ByVal value As Long)
        Dim bytes As Byte() = BitConverter.GetBytes(value)

        If currentEndian = PatchFile.EndianType.BigEndian Then
            Array.Reverse(bytes)
        End If

        binaryWriter.Write(bytes, 0, 8)
    End Sub

    Public Sub WriteByte(ByVal value As Byte)
        ' Same one-byte trick as WriteSByte, so the endian setting never applies to a single byte.
        Dim bytes As Byte() = BitConverter.GetBytes(CShort(value))

        binaryWriter.Write(bytes, 0, 1)
    End Sub

    Public Sub WriteUInt16(ByVal value As UShort)
        Dim bytes As Byte() = BitConverter.GetBytes(value)

        If currentEndian = PatchFile.EndianType.BigEndian Then
            Array.Reverse(bytes)
        End If

        binaryWriter.Write(bytes, 0, 2)
    End Sub

    Public Sub WriteUInt24(ByVal value As UInteger)
        Dim bytes As Byte() = BitConverter.GetBytes(value)
        ' On a little-endian host this keeps the three low-order bytes and drops the top one:
        ' &H12345678 becomes 78 56 34, and BigEndian reverses that to 34 56 78.
        bytes = {bytes(0), bytes(1), bytes(2)}

        If currentEndian = PatchFile.EndianType.BigEndian Then
            Array.Reverse(bytes)
        End If

        binaryWriter.Write(bytes)
    End Sub

    Public Sub WriteUInt32(ByVal value As UInteger)
        Dim bytes As Byte() = BitConverter.GetBytes(value)

        If currentEndian = PatchFile.EndianType.BigEndian Then
            Array.Reverse(bytes)
        End If

        binaryWriter.Write(bytes, 0, 4)
    End Sub

    Public Sub WriteUInt64(ByVal value As ULong)
        Dim bytes As Byte() = BitConverter.GetBytes(value)

        If currentEndian = PatchFile.EndianType.BigEndian Then
            Array.Reverse(bytes)
        End If

        binaryWriter.Write(bytes, 0, 8)
    End Sub


    Public Sub WriteAscii(ByVal text As String)
        Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(text)

        binaryWriter.Write(bytes)
    End Sub

    Public Sub WriteHexString(ByVal hexText As String)

        ' Removes every occurrence of a decoded separator string before the text is checked and
        ' split into pairs.
        hexText = hexText.Replace(DecodeString(","), DecodeString(""))

        If IsHexString(hexText) Then

            Dim index As Integer
            Dim bytes As Byte()

            ' The upper bound is the count of two-character pairs minus one, so "A1B2" gives a
            ' two-element array.
            ReDim bytes(hexText.Length / 2 - 1)
            For index = 0 To hexText.Length / 2 - 1
                ' Each pair is passed to Val after a decoded prefix, so "B2" becomes the byte
                ' value for that pair.
                bytes(index) = Val(DecodeString("$ũ") & hexText.Substring(index * 2, 2))
            Next

            If currentEndian = PatchFile.EndianType.Little Then
                Array.Reverse(bytes)
            End If

            binaryWriter.Write(bytes, 0, bytes.Length)

        Else
            ' Text that fails IsHexString writes nothing and only shows a message box.
            MsgBox(DecodeString(""))
        End If

    End Sub

    ''' <summary>
    ''' Same as the one-argument version, but the endian argument decides the reversal instead of
    ''' currentEndian, and currentEndian is left unchanged.
    ''' </summary>
    Public Sub WriteHexString(ByVal hexText As String, ByVal endian As PatchFile.EndianType)

        hexText = hexText.Replace(DecodeString(","), DecodeString(""))

        If IsHexString(hexText) Then

            Dim index As Integer
            Dim bytes As Byte()

            ReDim bytes(hexText.Length / 2 - 1)
            For index = 0 To hexText.Length / 2 - 1
                bytes(index) = Val(DecodeString("$ũ") & hexText.Substring(index * 2, 2))
            Next

            If endian = PatchFile.EndianType.Little Then
                Array.Reverse(bytes)
            End If

            binaryWriter.Write(bytes, 0, bytes.Length)

        Else
            MsgBox(DecodeString(""))
        End If

    End Sub


    ''' <summary>
    ''' Like WriteHexString, but the text is checked and split exactly as given, with no separator
    ''' removal first.
    ''' </summary>
    Public Sub WriteHexBytes(ByVal hexText As String)
        If IsHexString(hexText) Then

            Dim index As Integer
            Dim bytes As Byte()

            ReDim bytes(hexText.Length / 2 - 1)
            For index = 0 To hexText.Length / 2 - 1
                bytes(index) = Val(DecodeString("$ũ") & hexText.Substring(index * 2, 2))
            Next

            If currentEndian = PatchFile.EndianType.Little Then
                Array.Reverse(bytes)
            End If

            binaryWriter.Write(bytes, 0, bytes.Length)

        Else
            MsgBox(DecodeString(""))
        End If
    End Sub


    Public Sub WriteHexBytes(ByVal hexText As String, ByVal endian As PatchFile.EndianType)
        If IsHexString(hexText) Then

            Dim index As Integer
            Dim bytes As Byte()

            ReDim bytes(hexText.Length / 2 - 1)
            For index = 0 To hexText.Length / 2 - 1
                bytes(index) = Val(DecodeString("$ũ") & hexText.Substring(index * 2, 2))
            Next

            If endian = PatchFile.EndianType.Little Then
                Array.Reverse(bytes)
            End If

            binaryWriter.Write(bytes, 0, bytes.Length)

        Else
            MsgBox(DecodeString(""))
        End If
    End Sub


    Public Sub WriteUnicode(ByVal text As String)
        ' Encoding.Unicode yields two bytes per UTF-16 code unit, low byte first, before any
        ' reversal below.
        Dim bytes As Byte() = System.Text.Encoding.Unicode.GetBytes(text)

        If currentEndian = PatchFile.EndianType.Little Then
            Array.Reverse(bytes)
        End If

        binaryWriter.Write(bytes)
    End Sub


    Public Shared Function IsHexString(ByVal text As String) As Boolean
        ' The pattern is built anew from a decoded string on each call and matches without regard
        ' to letter case.
        Dim pattern As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex(DecodeString(""), System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Return pattern.IsMatch(text)
    End Function

    Public Sub Flush()
        ' The writer is flushed before the stream so that its buffered bytes reach the stream
        ' before the stream itself flushes.
        binaryWriter.Flush()
        baseStream.Flush()
    End Sub

    Public Sub FlushAndClose()
        ' Flushes before closing, so buffered bytes are written out before either object is
        ' closed.
        Flush()
        binaryWriter.Close()
        baseStream.Close()
    End Sub

    Private Shared Function DecodeString(ByVal encoded As String) As String
        Dim length As Integer = encoded.Length
        Dim index As Integer
        Dim chars(length - 1) As Char
        For index = 0 To chars.Length - 1
            ' Each character is XORed in its two halves: the low byte with the characters
            ' remaining from its position, the high byte with its index, and the result is
            ' interned.
            Dim code As Integer = AscW(encoded(index))
            Dim lowByte As Byte = CByte((code Xor (length - index)) And &HFF)
            Dim highByte As Byte = CByte(((code >> 8) Xor index) And &HFF)
            chars(index) = ChrW((CInt(highByte) << 8) Or lowByte)
        Next
        Return String.Intern(New String(chars))
    End Function

End Class
