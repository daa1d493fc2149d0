' Opens a file for shared read and write access and hands the one stream to an EndianReader and a
' BinaryStreamWriter, keeping their byte order in step with its own flag. Callers seek through
' StreamPosition, read and write through the Reader and Writer properties, then flush or close.
' Only the path constructor creates the stream, reader and writer.
Imports System.IO

Public Class PatchFile

    Private _reader As EndianReader

    Private _writer As BinaryStreamWriter

    Private _source As Object

    Private _fileStream As FileStream

    Private _fileEndian As EndianType

    Private _endian As EndianType

    Private _stream As System.IO.Stream

    Private _path As String

    Private _isOpen As Boolean = False

    Public _lastValue As ULong = 0


    Public Sub New(ByVal source As Object)

        _source = source

    End Sub


    Public Sub New(ByVal stream As FileStream, ByVal endian As EndianType)

        _fileStream = stream

        _fileEndian = endian

    End Sub


    Public ReadOnly Property Reader() As EndianReader

        Get

            Return _reader

        End Get

    End Property


    Public ReadOnly Property Writer() As BinaryStreamWriter

        Get

            Return _writer

        End Get

    End Property


    Public Sub New(ByVal fileName As String, ByVal endian As EndianType, Optional ByVal offset As Long = 0)

        ' _isOpen is always False at this point in a new object, so the file is always opened;
        ' FileMode.Open throws if it does not exist.
        If _isOpen = False Then

            _endian = endian

            _path = fileName

            _isOpen = True

            _stream = New IO.FileStream(_path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)

            _reader = New EndianReader(_stream, _endian)

            _writer = New BinaryStreamWriter(_stream, _endian)

        End If

    End Sub


    ''' <summary>
    ''' Flips the order here, in the reader and in the writer together so all three stay matched;
    ''' only objects built by the path constructor have a reader and writer.
    ''' </summary>
    Public Sub SwapEndian()

        If _endian = EndianType.Little Then

            _endian = EndianType.BigEndian

        ElseIf _endian = EndianType.BigEndian Then

            _endian = EndianType.Little

        End If

        Reader.SwapEndian()

        Writer.ToggleByteOrder()

    End Sub


    Public Property StreamPosition() As ULong

        Get

            Return Reader.Position

        End Get

        Set(ByVal value As ULong)

            ' Both branches end at value; going through 0 in the else branch means the reader's
            ' LastPosition ends as 0 either way.
            If Reader.Position = 0 Then

                Reader.Position = value

            Else

                Reader.Position = 0

                Reader.Position = value

            End If

        End Set

    End Property


    Public Sub FlushStream()

        _stream.Flush()

    End Sub


    ''' <summary>Closes the file; a stream already closed is left as it is.</summary>
    Public Sub CloseStream()

        ' Returns early on a second call, or on an object that never opened a file.
        If _isOpen = False Then Exit Sub

        _stream.Flush()

        _stream.Close()

        _isOpen = False

    End Sub

    Public Enum EndianType As Integer

        BigEndian = 0

        Little = 1

    End Enum

End Class
