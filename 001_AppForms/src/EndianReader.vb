' Wraps one caller-supplied stream in a BinaryReader and turns its bytes into integers, hex text
' and strings, with a byte-order flag deciding when each read buffer is reversed. Most readers go
' through ReadBytes or read straight from the BinaryReader, so each read advances the shared
' stream position. The fixed-offset methods seek first and then read, while the others continue
' from wherever the stream already sits. The flag is set by the constructor, flipped by SwapEndian
' and forced to Little by ReadEntryAddress, and it changes the outcome of later reads that take no
' explicit order.
Imports System.IO
Imports System.Text

Public Class EndianReader

    ''' <summary>
    ''' All reads go through this reader, which is built over _stream; the parameterless constructor
    ''' leaves both as Nothing, so reading needs the stream constructor.
    ''' </summary>
    Private _binaryReader As BinaryReader

    Private _stream As Stream

    ''' <summary>
    ''' ReadBytes reverses its buffer when this is BigEndian, while the hex and string readers
    ''' reverse theirs when it is Little.
    ''' </summary>
    Private _endian As PatchFile.EndianType

    ''' <summary>
    ''' Holds the position that was current before the last assignment through Position; seeks that
    ''' set _stream.Position directly leave it unchanged.
    ''' </summary>
    Public LastPosition As Long = 0


    Public Sub New()

    End Sub


    ''' <summary>
    ''' Flips the stored order between the two enum values; it affects later reads only.
    ''' </summary>
    Public Sub SwapEndian()

        If _endian = PatchFile.EndianType.Little Then

            _endian = PatchFile.EndianType.BigEndian

        ElseIf _endian = PatchFile.EndianType.BigEndian Then

            _endian = PatchFile.EndianType.Little

        End If

    End Sub


    ''' <summary>
    ''' The BinaryReader wraps the given stream itself, so reads here and any other user of that
    ''' stream move one shared position.
    ''' </summary>
    Public Sub New(ByVal stream As Stream, ByVal endian As PatchFile.EndianType)

        _stream = stream

        _endian = endian

        _binaryReader = New BinaryReader(_stream)

    End Sub


    Public Property Position() As Long

        Get

            Return _stream.Position

        End Get

        Set(ByVal value As Long)

            ' Saved before the move so a caller can seek back to where it was.
            LastPosition = _stream.Position

            _stream.Position = value

        End Set

    End Property


    ''' <summary>
    ''' Seeks to offset 894, reads a 24-bit value, turns it into an address string, then reads a
    ''' 24-bit count 47 bytes past that address and derives a size from it. The fileName argument is
    ''' not read.
    ''' </summary>
    Public Function ReadEntryAddress(ByVal fileName As String) As String

        _stream.Position = 894

        ' The reader stays in Little mode after this call, so later default reads use that order
        ' too.
        _endian = PatchFile.EndianType.Little

        ' With Little set, ReadBytes does not reverse, so the first byte is the lowest: bytes 01
        ' 02 03 give &H030201.
        Dim entry As Integer = ReadInt24()

        Dim address As String = AddressHelper.FormatSegmentAddress(entry)

        _stream.Position = (address + 47)

        Dim count As Integer = ReadInt24()

        Dim result As Integer

        ' Base &HC000 plus &H1000 per count unit; for example a count of 340 gives &HC000 +
        ' &H154000 = &H160000 before the loop.
        result = &HC000 + (count * &H1000)

        ' Each pass divides count by 170 and adds (count + 1) * &H2000. With 340, one pass gives
        ' count 2 and adds &H6000, making &H166000, and the loop stops since 2 is under 170. The /
        ' operator yields a Double that is rounded back into the Integer.
        While count >= 170

            count = count / 170

            result = result + ((count + 1) * &H2000)

        End While

        ' Hex writes the result without leading zeros, such as 166000, and it is appended to a
        ' decoded prefix.
        Dim text As String = DecodeLiteral("$ŉ") & Hex(result)

        Return text
    End Function


    ''' <summary>
    ''' Same count-to-size computation as ReadEntryAddress, but from an address the caller already
    ''' has, and ReadInt24 uses whatever byte order is currently set.
    ''' </summary>
    Public Function ReadIndirectAddress(ByVal address As String) As String

        _stream.Position = (address + 47)

        Dim count As Integer = ReadInt24()

        Dim result As Integer = &HC000 + (count * &H1000)

        While count >= 170

            count = count / 170

            result = result + ((count + 1) * &H2000)

        End While

        Dim text As String = DecodeLiteral("$ŉ") & Hex(result)

        Return text
    End Function


    ''' <summary>
    ''' Compares the 4 bytes at offset 864, as hex text, with the signature by substring match, so a
    ''' shorter signature matching any part of the text also returns True.
    ''' </summary>
    Public Function ContainsSignature(ByVal fileName As String, ByVal signature As String) As Boolean

        _stream.Position = 864

        Dim value As String = ReadHexDashed(4)

        If value.Contains(signature) Then

            Return True

        Else

            Return False

        End If

    End Function


    ''' <summary>
    ''' Returns the same 4-byte hex text at offset 864 that ContainsSignature tests, for callers
    ''' that need the value itself.
    ''' </summary>
    Public Function ReadSignature(ByVal fileName As String) As String

        Dim value As String = DecodeLiteral("")

        _stream.Position = 864

        value = ReadHexDashed(4)

        Return value

    End Function


    ''' <summary>
    ''' Reads four bytes from the start of the stream as ASCII. In Little mode they are reversed
    ''' first, so a file starting with ABCD yields DCBA and the signature must be given in that
    ''' order.
    ''' </summary>
    Public Function CheckMagicString(ByVal fileName As String, ByVal signature As String) As Boolean

        _stream.Position = 0

        Return ReadAsciiString(4).Contains(signature)

    End Function


    ''' <summary>
    ''' Reads from the current position up to a zero byte, which is consumed but not returned; each
    ''' byte becomes the character with the same code, 0 to 255. If the stream ends first,
    ''' BinaryReader throws.
    ''' </summary>
    Public Function ReadNullTerminatedString(ByVal fileName As String) As String

        Dim value As String = ""

        Dim c As Byte = ReadByte()

        While c <> 0

            value &= ChrW(c)

            c = ReadByte()

        End While

        Return value

    End Function


    ''' <summary>
    ''' Reads 5 bytes at offset 876 as hex text under the current byte order.
    ''' </summary>
    Public Function ReadHeaderTag(ByVal fileName As String) As String

        Dim value As String = DecodeLiteral("")

        _stream.Position = 876

        value = ReadHexDashed(5)

        Return value

    End Function


    ''' <summary>
    ''' 8 bytes from 881, directly after the 5-byte tag that ends at 880.
    ''' </summary>
    Public Function ReadVersionString(ByVal fileName As String) As String

        Dim value As String = DecodeLiteral("")

        _stream.Position = 881

        value = ReadHexDashed(8)

        Return value

    End Function


    ''' <summary>
    ''' 20 bytes starting at offset 1021.
    ''' </summary>
    Public Function ReadFooterString(ByVal fileName As String) As String

        Dim value As String = DecodeLiteral("")

        _stream.Position = 1021

        value = ReadHexDashed(20)

        Return value

    End Function


    Public Function ReadSByte() As SByte

        Return _binaryReader.ReadSByte()

    End Function


    ''' <summary>
    ''' Takes the bytes after ReadBytes has applied the stored order, then BitConverter reads them
    ''' in machine byte order.
    ''' </summary>
    Public Function ReadInt16() As Short

        Dim data As Byte() = ReadBytes(2)

        Return BitConverter.ToInt16(data, 0)

    End Function


    ''' <summary>
    ''' Two reversals can apply: ReadBytes reverses for a BigEndian stored order, then this one
    ''' reverses again for a Little order, so with those two settings the bytes end in file order.
    ''' </summary>
    Public Function ReadInt16(ByVal order As PatchFile.EndianType) As Short

        Dim data As Byte() = ReadBytes(2)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToInt16(data, 0)

    End Function


    ''' <summary>
    ''' Builds the value with data(0) as the lowest byte after ReadBytes' reversal. In BigEndian
    ''' mode, disk bytes 01 02 03 are reversed to 03 02 01 and give &amp;H010203. Only three bytes
    ''' are used, so the result is always between 0 and &amp;HFFFFFF.
    ''' </summary>
    Public Function ReadInt24() As Integer

        Dim data As Byte() = ReadBytes(3)

        Return (CInt(data(2)) << 16) Or (CInt(data(1)) << 8) Or CInt(data(0))

    End Function


    ''' <summary>
    ''' Same as ReadInt24, but with an extra reversal when order is Little, on top of the one
    ''' ReadBytes may already apply.
    ''' </summary>
    Public Function ReadInt24(ByVal order As PatchFile.EndianType) As Integer

        Dim data As Byte() = ReadBytes(3)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return (CInt(data(2)) << 16) Or (CInt(data(1)) << 8) Or CInt(data(0))

    End Function


    Public Function ReadInt32() As Integer

        Dim data As Byte() = ReadBytes(4)

        Return BitConverter.ToInt32(data, 0)

    End Function


    Public Function ReadInt32(ByVal order As PatchFile.EndianType) As Integer

        Dim data As Byte() = ReadBytes(4)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToInt32(data, 0)

    End Function


    Public Function ReadInt64() As Long

        Dim data As Byte() = ReadBytes(8)

        Return BitConverter.ToInt64(data, 0)

    End Function


    Public Function ReadInt64(ByVal order As PatchFile.EndianType) As Long

        Dim data As Byte() = ReadBytes(8)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToInt64(data, 0)

    End Function


    Public Function ReadByte() As Byte

        Return _binaryReader.ReadByte()

    End Function


    Public Function ReadUInt16() As UShort

        Dim data As Byte() = ReadBytes(2)

        Return BitConverter.ToUInt16(data, 0)

    End Function


    Public Function ReadUInt16(ByVal order As PatchFile.EndianType) As UShort

        Dim data As Byte() = ReadBytes(2)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToUInt16(data, 0)

    End Function


    ''' <summary>
    ''' Unsigned counterpart of ReadInt24 with the same byte assembly and range.
    ''' </summary>
    Public Function ReadUInt24() As UInteger

        Dim data As Byte() = ReadBytes(3)

        Return (CUInt(data(2)) << 16) Or (CUInt(data(1)) << 8) Or CUInt(data(0))

    End Function


    Public Function ReadUInt24(ByVal order As PatchFile.EndianType) As UInteger

        Dim data As Byte() = ReadBytes(3)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return (CUInt(data(2)) << 16) Or (CUInt(data(1)) << 8) Or CUInt(data(0))

    End Function


    Public Function ReadUInt32() As UInteger

        Dim data As Byte() = ReadBytes(4)

        Return BitConverter.ToUInt32(data, 0)

    End Function


    Public Function ReadUInt32(ByVal order As PatchFile.EndianType) As UInteger

        Dim data As Byte() = ReadBytes(4)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToUInt32(data, 0)

    End Function


    Public Function ReadUInt64() As ULong

        Dim data As Byte() = ReadBytes(8)

        Return BitConverter.ToUInt64(data, 0)

    End Function


    Public Function ReadUInt64(ByVal order As PatchFile.EndianType) As ULong

        Dim data As Byte() = ReadBytes(8)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToUInt64(data, 0)

    End Function


    ''' <summary>
    ''' Base of the numeric readers. BinaryReader.ReadBytes returns fewer than count bytes at end of
    ''' stream instead of throwing, and the BitConverter calls above then throw for an array that is
    ''' too short.
    ''' </summary>
    Public Function ReadBytes(ByVal count As Integer) As Byte()

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If _endian = PatchFile.EndianType.BigEndian Then

            Array.Reverse(data)

        End If

        Return data

    End Function


    ''' <summary>
    ''' Uses the given order for this call only and leaves the stored flag unchanged.
    ''' </summary>
    Public Function ReadBytes(ByVal count As Integer, ByVal order As PatchFile.EndianType) As Byte()

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If order = PatchFile.EndianType.BigEndian Then

            Array.Reverse(data)

        End If

        Return data

    End Function


    ''' <summary>
    ''' Unlike ReadBytes, this reverses when the flag is Little. BitConverter.ToString then gives
    ''' uppercase pairs joined by hyphens, such as 0A-1B.
    ''' </summary>
    Public Function ReadHexString(ByVal count As Integer) As String

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If _endian = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToString(data, 0)

    End Function


    Public Function ReadHexString(ByVal count As Integer, ByVal order As PatchFile.EndianType) As String

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToString(data, 0)

    End Function


    ''' <summary>
    ''' Same reversal as ReadHexString, then replaces each occurrence of one decoded literal with
    ''' another in the hyphen-joined text.
    ''' </summary>
    Public Function ReadHexDashed(ByVal count As Integer) As String

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If _endian = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToString(data).Replace(DecodeLiteral(","), DecodeLiteral(""))

    End Function


    Public Function ReadHexDashed(ByVal count As Integer, ByVal order As PatchFile.EndianType) As String

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToString(data).Replace(DecodeLiteral(","), DecodeLiteral(""))

    End Function


    ''' <summary>
    ''' Like ReadHexDashed, but puts the caller's separator character in place of the decoded
    ''' literal.
    ''' </summary>
    Public Function ReadHexWithSeparator(ByVal count As Integer, ByRef separator As Char) As String

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If _endian = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToString(data).Replace(DecodeLiteral(","), separator)

    End Function


    Public Function ReadHexWithSeparator(ByVal count As Integer, ByRef separator As Char, ByVal order As PatchFile.EndianType) As String

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return BitConverter.ToString(data).Replace(DecodeLiteral(","), separator)

    End Function


    ''' <summary>
    ''' Reverses the bytes in Little mode before decoding; ASCII decoding turns bytes above 127 into
    ''' a substitute character.
    ''' </summary>
    Public Function ReadAsciiString(ByVal count As Integer) As String

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If _endian = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return Encoding.ASCII.GetString(data)

    End Function


    Public Function ReadAsciiString(ByVal count As Integer, ByVal order As PatchFile.EndianType) As String

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If order = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return Encoding.ASCII.GetString(data)

    End Function


    ''' <summary>
    ''' Decodes UTF-16 little-endian. Reversing the whole buffer in Little mode also reverses the
    ''' character order and swaps each character's byte pair, so bytes 41 00 42 00 become U+4200
    ''' U+4100.
    ''' </summary>
    Public Function ReadUnicodeString(ByVal count As Integer) As String

        Dim data As Byte() = _binaryReader.ReadBytes(count)

        If _endian = PatchFile.EndianType.Little Then

            Array.Reverse(data)

        End If

        Return Encoding.Unicode.GetString(data)

    End Function

    ''' <summary>
    ''' Ignores byte order, consumes all count bytes and keeps only the text before the first zero
    ''' byte: bytes A B 0 C D give AB.
    ''' </summary>
    Public Function ReadString(ByVal count As Integer) As String
        Return Encoding.ASCII.GetString(_binaryReader.ReadBytes(count)).Split(ChrW(0))(0)
    End Function

    ''' <summary>
    ''' The methods from here to CheckSignature forward unchanged to the readers above, so they
    ''' share those readers' byte-order behaviour.
    ''' </summary>
    Public Function ReadFixedString(ByVal count As Integer) As String
        Return ReadUnicodeString(count)
    End Function
    Public Function ReadText(ByVal count As Integer) As String
        Return ReadUnicodeString(count)
    End Function
    Public Function ReadNumber() As UShort
        Return ReadUInt16()
    End Function
    Public Function ReadU8() As Byte
        Return ReadByte()
    End Function
    Public Function ReadUInt8() As Byte
        Return ReadByte()
    End Function
    Public Function ReadValue() As Byte
        Return ReadByte()
    End Function
    Public Function ReadS8() As SByte
        Return ReadSByte()
    End Function
    Public Function ReadCode() As SByte
        Return ReadSByte()
    End Function
    Public Function ReadInt4() As Integer
        Return ReadInt32()
    End Function
    Public Function ReadUInt() As UInteger
        Return ReadUInt32()
    End Function
    Public Function ReadMagic() As UInteger
        Return ReadUInt32()
    End Function
    Public Function CheckSignature(ByVal fileName As String, ByVal signature As String) As Boolean
        Return ContainsSignature(fileName, signature)
    End Function

    ''' <summary>
    ''' Rebuilds each character from its code: the low byte is XORed with the string length minus
    ''' the index, and the high byte with the index. In a two-character input, the first low byte is
    ''' XORed with 2 and the second with 1. The result is interned, so equal outputs share one
    ''' instance.
    ''' </summary>
    Private Shared Function DecodeLiteral(ByVal encoded As String) As String
        Dim length As Int32 = encoded.Length, chars(0 To length - 1) As Char
        For index As Int32 = 0 To chars.Length - 1
            Dim code As Integer = AscW(encoded.Chars(index))
            Dim low As Byte = CByte((code Xor (length - index)) And &HFF)
            Dim high As Byte = CByte(((code >> 8) Xor index) And &HFF)
            chars(index) = ChrW((CInt(high) << 8) Or low)
        Next
        Return String.Intern(New String(chars))
    End Function

End Class
