''' <summary>The save editor's slot jobs: apply a source entry to a slot, the companion file's image pairs, the checksums.</summary>
Public Class SaveSlotTests

    Private Shared Function Sum(ByVal data As Byte(), ByVal start As Integer) As UInteger
        Return CUInt(data.Skip(start).Sum(Function(b) CLng(b)))
    End Function

    Private Shared Function BE32(ByVal data As Byte(), ByVal at As Integer) As UInteger
        Return (CUInt(data(at)) << 24) Or (CUInt(data(at + 1)) << 16) Or (CUInt(data(at + 2)) << 8) Or data(at + 3)
    End Function

    Private Shared Sub PutBE32(ByVal data As Byte(), ByVal at As Integer, ByVal value As UInteger)
        For i = 0 To 3
            data(at + i) = CByte((value >> (24 - 8 * i)) And &HFF)
        Next
    End Sub

    ''' <summary>Apply in the main save's mode, from the two lists' selections: the source entry lands in
    ''' the picked slot with that slot's ids, and the save keeps a checksum UpdateBaseChecksum accepts.
    ''' Before a slot is picked, Apply changes nothing.</summary>
    <Fact>
    Public Sub ApplyCopiesTheSourceEntryIntoThePickedSlot()
        Const Base As Integer = &HC000 ' the base offset ReadEntryAddress finds in a header of zeros
        Dim save = Path.GetTempFileName(), source = Path.GetTempFileName()
        Dim data(745527) As Byte
        For i = Base + 28 To data.Length - 1 Step 997
            data(i) = CByte(i Mod 251)
        Next
        PutBE32(data, Base + 24, Sum(data, Base + 28))
        File.WriteAllBytes(save, data)
        Dim entry = Enumerable.Range(0, 1920).Select(Function(i) CByte(1 + i Mod 200)).ToArray()
        Dim src(745527) As Byte
        entry.CopyTo(src, Base + 450420) ' source row 3
        File.WriteAllBytes(source, src)

        Using form As New MainForm()
            form.Show()
            Run(form, "InitializeValues") ' numbers in place of the main save's hidden slot table
            SetMember(form, "IsPrimaryMode", True)
            SetMember(form, "_filePath", save)
            SetMember(form, "_baseOffset", CStr(Base))
            Run(form, "UpdateBaseChecksum", save)
            Run(form, "LoadRows", save)
            SetMember(form, "SecondaryPath", source)
            Run(form, "LoadItems", source)
            ' The lists sit on tab pages not shown: a list raises its selection events once it has a window.
            Dim sources = CType(Run(form, "GetListView4"), ListView), slots = CType(Run(form, "GetListView32"), ListView)
            sources.Handle.ToString()
            slots.Handle.ToString()
            sources.Items(2).Selected = True
            ' With no slot picked, Apply writes nothing and leaves both files closed.
            Run(form, "OnApplyClick", Nothing, EventArgs.Empty)
            For Each f In {save, source}
                Using New FileStream(f, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                End Using
            Next
            Assert.Equal(data, File.ReadAllBytes(save))
            slots.Items(3).Selected = True
            Run(form, "OnApplyClick", Nothing, EventArgs.Empty)
            Assert.Equal(0UI, GetMember(form, "_baseChecksum"))
        End Using

        Dim after = File.ReadAllBytes(save)
        Dim at = Base + 454376 ' slot row 4, index 3: its ids are 3 and 1003, without the companion name's prefix
        For i = 0 To 1919
            If i < 52 OrElse (i > 53 AndAlso i < 266) OrElse i > 269 Then Assert.Equal(entry(i), after(at + i))
        Next
        Assert.Equal(New Byte() {0, 3, 3, &HEB, 3, &HEB}, {after(at + 52), after(at + 53), after(at + 266), after(at + 267), after(at + 268), after(at + 269)})
        Assert.Equal(Sum(after, Base + 28), BE32(after, Base + 24))
        File.Delete(save)
        File.Delete(source)
    End Sub

    ''' <summary>The companion file's three flags enable the image-pair group boxes, and its names title them.</summary>
    <Theory>
    <InlineData(True, 0)>
    <InlineData(False, 1)>
    Public Sub CompanionFlagsEnableAndTitleTheImagePairs(ByVal primary As Boolean, ByVal slot As Integer)
        Dim start As Long = If(primary, 1425937L, 1358289L + slot * 62179352L)
        Dim companion = Path.GetTempFileName()
        Using f = File.OpenWrite(companion)
            f.SetLength(start + 300)
            f.Position = start
            f.Write(New Byte() {1, 0, 1}, 0, 3)
            f.Position = start + 70
            f.Write(Encoding.ASCII.GetBytes("Alpha"), 0, 5)
            f.Position = start + 204
            f.Write(Encoding.ASCII.GetBytes("Gamma"), 0, 5)
        End Using

        Using form As New MainForm()
            SetMember(form, If(primary, "IsPrimaryMode", "IsSecondaryMode"), True)
            SetMember(form, "_slotIndex", slot)
            Run(form, "RefreshButtonStates", companion)
            Dim box = Function(n As Integer) CType(Run(form, "GetGroupBox" & n), GroupBox)
            For Each n In {72, 42}
                Assert.True(box(n).Enabled)
                Assert.Equal("Alpha", box(n).Text)
            Next
            Assert.False(box(62).Enabled)
            Assert.False(box(32).Enabled)
            Assert.Equal(box(62).Text, box(32).Text)
            For Each n In {52, 22}
                Assert.True(box(n).Enabled)
                Assert.Equal("Gamma", box(n).Text)
            Next
        End Using
        File.Delete(companion)
    End Sub

    ''' <summary>Re-signing stops at the companion file's name (hidden here): the save it opened is closed again.</summary>
    <Fact>
    Public Sub ResignClosesTheSaveWhereItStops()
        Dim save = Path.GetTempFileName()
        WithBoxCloser(Of MainForm)(Sub(form)
                                       SetMember(form, "_filePath", save)
                                       Run(form, "ExtractSelectedEntry", Nothing, EventArgs.Empty)
                                   End Sub)
        Using New FileStream(save, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
        End Using
        File.Delete(save)
    End Sub

    ''' <summary>Re-signing an entry: the total at 53260 loses the old entry's byte sum and gains the new one's.</summary>
    <Fact>
    Public Sub EntryChecksumSwapsTheOldEntrysByteSumForTheNewOnes()
        Dim data(1427351) As Byte
        PutBE32(data, 53260, 100000UI)
        For i = 0 To 1807
            data(1423316 + i) = 3
        Next
        Dim companion = Path.GetTempFileName()
        File.WriteAllBytes(companion, data)
        Using form As New MainForm()
            Run(form, "ComputeEntryChecksum", companion, Enumerable.Repeat(CByte(5), 1808).ToArray())
            Assert.Equal(CUInt(100000 - 1808 * 3 + 1808 * 5), GetMember(form, "_patchChecksum"))
        End Using
        Assert.All(File.ReadAllBytes(companion).Skip(1423316).Take(1808), Sub(b) Assert.Equal(CByte(5), b))
        File.Delete(companion)
    End Sub

End Class
