' The resource holders that LoginForm and the export (MainForm.ImageExport, MainForm.DataFilesAndGallery) take images, strings and
' 128-byte headers from. The images are blank placeholders and the strings empty. Each header holds
' the three little-endian Int32 at 12, 16 and 20 that the import's VerifyEntry checks in the files
' the export writes: 512, 256, &H20000 for the 131,200-byte kind; 128, 128, &H4000 for the 16,512-byte kind.
' Like a resource's bytes, each read gives a new array: the export clears the one it took.
Namespace Global.Support.Xml.c
    Friend Module Templates
        Friend ReadOnly Property bbk As Image = New Bitmap(1, 1)
        Friend ReadOnly Property bbc As Image = New Bitmap(1, 1)
        Friend ReadOnly Property bbi As Image = New Bitmap(1, 1)
        Friend ReadOnly Property bbj As Image = New Bitmap(1, 1)
        Friend ReadOnly Property bbh As Image = New Bitmap(1, 1)
        Friend ReadOnly Property XMPatchSeg1 As Byte()
            Get
                Return Header(512, 256, &H20000)
            End Get
        End Property
        Friend ReadOnly Property DOPatchSeg1 As Byte()
            Get
                Return Header(128, 128, &H4000)
            End Get
        End Property
        Friend ReadOnly Property SaveHeader As Byte()
            Get
                Return Header(512, 256, &H20000)
            End Get
        End Property
        Friend ReadOnly Property ImageHeader As Byte()
            Get
                Return Header(128, 128, &H4000)
            End Get
        End Property

        Private Function Header(ByVal first As Integer, ByVal second As Integer, ByVal size As Integer) As Byte()
            Dim data(127) As Byte
            BitConverter.GetBytes(first).CopyTo(data, 12)
            BitConverter.GetBytes(second).CopyTo(data, 16)
            BitConverter.GetBytes(size).CopyTo(data, 20)
            Return data
        End Function
    End Module
End Namespace

Namespace Global.Support.Xml.v
    Friend Module ResourceStrings
        Friend ReadOnly Property bbn As String = ""
        Friend ReadOnly Property bbo As String = ""
    End Module
End Namespace
