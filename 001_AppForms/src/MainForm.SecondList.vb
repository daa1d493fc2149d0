Partial Class MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Clears ItemsListView and fills it with 31 rows, one for each field ListTwoValue00 to
    ''' ListTwoValue30 in that order. Each row reads from _filePath at _baseOffset + field + 52: a
    ''' UInt16 followed by a 50-byte (&amp;H32) string, so one entry spans 52 bytes. The columns are
    ''' a decoded caption, the number, the string and a decoded text that is the same on every row.
    ''' The stream is closed in Finally, but exceptions are not caught and reach the caller with the
    ''' list partly filled.
    ''' </summary>
    Public Sub PopulateItems(ByVal filePath As String)
        'Get the address 
        Dim Address As New PatchFile(_filePath, PatchFile.EndianType.BigEndian, 0)
        Try
            'First clear the items
            ItemsListView.Items.Clear()
            '1 Area Value

            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue00 + 52))
            ' The caption is only display text; the offset comes solely from the field.
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (2C):"))
            ' ReadUInt16 uses the byte order the reader was opened with, and the number is turned
            ' into its decimal text when passed to SubItems.Add.
            ItemsListView.Items(0).SubItems.Add(Address.Reader.ReadUInt16())
            ' The string read continues directly after the 2-byte value, so it covers field + 54
            ' to field + 103 relative to _baseOffset.
            ItemsListView.Items(0).SubItems.Add(Address.Reader.ReadString(&H32))
            ' The fourth column holds the same decoded text on every row.
            ItemsListView.Items(0).SubItems.Add(DecodeLiteral("Description:"))
            '2 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue01 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (30):"))
            ' Items(1) refers to the row added just above; each block's index equals the number of
            ' Adds before it.
            ItemsListView.Items(1).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(1).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(1).SubItems.Add(DecodeLiteral("Description:"))
            '3 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue02 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (34):"))
            ItemsListView.Items(2).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(2).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(2).SubItems.Add(DecodeLiteral("Description:"))
            '4 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue03 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (68):"))
            ItemsListView.Items(3).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(3).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(3).SubItems.Add(DecodeLiteral("Description:"))
            '5 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue04 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (6C):"))
            ItemsListView.Items(4).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(4).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(4).SubItems.Add(DecodeLiteral("Description:"))
            '6 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue05 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (70):"))
            ItemsListView.Items(5).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(5).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(5).SubItems.Add(DecodeLiteral("Description:"))
            '7 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue06 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (74):"))
            ItemsListView.Items(6).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(6).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(6).SubItems.Add(DecodeLiteral("Description:"))
            '8 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue07 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (78):"))
            ItemsListView.Items(7).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(7).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(7).SubItems.Add(DecodeLiteral("Description:"))
            '9 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue08 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (7C):"))
            ItemsListView.Items(8).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(8).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(8).SubItems.Add(DecodeLiteral("Description:"))
            '10 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue09 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (80):"))
            ItemsListView.Items(9).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(9).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(9).SubItems.Add(DecodeLiteral("Description:"))
            '11 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue10 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (A8):"))
            ItemsListView.Items(10).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(10).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(10).SubItems.Add(DecodeLiteral("Description:"))
            '12 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue11 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (AC):"))
            ItemsListView.Items(11).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(11).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(11).SubItems.Add(DecodeLiteral("Description:"))
            '13 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue12 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (DC):"))
            ItemsListView.Items(12).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(12).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(12).SubItems.Add(DecodeLiteral("Description:"))
            '14 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue13 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (E0):"))
            ItemsListView.Items(13).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(13).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(13).SubItems.Add(DecodeLiteral("Description:"))
            '15 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue14 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1B0):"))
            ItemsListView.Items(14).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(14).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(14).SubItems.Add(DecodeLiteral("Description:"))
            '16 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue15 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1B4):"))
            ItemsListView.Items(15).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(15).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(15).SubItems.Add(DecodeLiteral("Description:"))
            '17 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue16 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1B8):"))
            ItemsListView.Items(16).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(16).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(16).SubItems.Add(DecodeLiteral("Description:"))
            '18 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue17 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1C8):"))
            ItemsListView.Items(17).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(17).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(17).SubItems.Add(DecodeLiteral("Description:"))
            '19 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue18 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1D0):"))
            ItemsListView.Items(18).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(18).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(18).SubItems.Add(DecodeLiteral("Description:"))
            '20 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue19 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1E0):"))
            ItemsListView.Items(19).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(19).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(19).SubItems.Add(DecodeLiteral("Description:"))
            '21 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue20 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1E4):"))
            ItemsListView.Items(20).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(20).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(20).SubItems.Add(DecodeLiteral("Description:"))
            '22 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue21 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1E8):"))
            ItemsListView.Items(21).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(21).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(21).SubItems.Add(DecodeLiteral("Description:"))
            '23 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue22 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1EC):"))
            ItemsListView.Items(22).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(22).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(22).SubItems.Add(DecodeLiteral("Description:"))
            '24 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue23 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1F0):"))
            ItemsListView.Items(23).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(23).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(23).SubItems.Add(DecodeLiteral("Description:"))
            '25 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue24 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1F4):"))
            ItemsListView.Items(24).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(24).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(24).SubItems.Add(DecodeLiteral("Description:"))
            '26 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue25 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1F8):"))
            ItemsListView.Items(25).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(25).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(25).SubItems.Add(DecodeLiteral("Description:"))
            '27 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue26 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (1FC):"))
            ItemsListView.Items(26).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(26).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(26).SubItems.Add(DecodeLiteral("Description:"))
            '28 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue27 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (200):"))
            ItemsListView.Items(27).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(27).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(27).SubItems.Add(DecodeLiteral("Description:"))
            '29 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue28 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (204):"))
            ItemsListView.Items(28).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(28).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(28).SubItems.Add(DecodeLiteral("Description:"))
            '30 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue29 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (208):"))
            ItemsListView.Items(29).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(29).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(29).SubItems.Add(DecodeLiteral("Description:"))
            '31 Area Value
            Address.StreamPosition = CStr(_baseOffset + CDec(ListTwoValue30 + 52))
            ItemsListView.Items.Add(DecodeLiteral("Pre-Lock (20C):"))
            ItemsListView.Items(30).SubItems.Add(Address.Reader.ReadUInt16())
            ItemsListView.Items(30).SubItems.Add(Address.Reader.ReadString(&H32))
            ItemsListView.Items(30).SubItems.Add(DecodeLiteral("Description:"))
            'End address
        Finally
            ' Runs on success and on any exception from a read or an Add, so the file is released
            ' either way while the exception still propagates.
            Address.CloseStream()
        End Try
    End Sub

End Class
