''' <summary>
''' Writes solid-colour DDS textures into Application.StartupPath before a CSS_Viewer.Form1 is
''' created, then reads the form's private controls through Field to check what the form did with
''' those files. One test expects the "Default" pair to be shown at full size and in its colours,
''' and expects that checking an outfit button with no files empties both pictures and leaves that
''' button unchecked. The other test expects a written "2 Attire" pair to be gone from disk once the
''' form closes.
''' </summary>
Public Class CSSViewerTests

    ''' <summary>Writes an uncompressed 32-bit .dds texture of one colour, as the viewer's files are.</summary>
    Private Shared Sub WriteDds(ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal colour As Color)
        Using w As New BinaryWriter(File.Create(Path.Combine(Application.StartupPath, name)))
            w.Write(&H20534444) ' "DDS "
            ' Header size 124, flags for caps, height, width, pitch and pixel format, then a pitch
            ' of four bytes per pixel; 44 reserved bytes follow.
            For Each v In New Integer() {124, &H100F, height, width, width * 4, 0, 0}
                w.Write(v)
            Next
            w.Write(New Byte(43) {})
            For Each v In New Integer() {32, &H41, 0, 32, &HFF0000, &HFF00, &HFF, &HFF000000, &H1000, 0, 0, 0, 0}
                w.Write(v)
            Next
            For i = 1 To width * height
                ' ToArgb is written little-endian, so red (&HFFFF0000) lands as bytes 00 00 FF FF,
                ' which matches the masks above.
                w.Write(colour.ToArgb())
            Next
        End Using
    End Sub

    Private Shared Function Field(Of T)(ByVal form As Object, ByVal name As String) As T
        Return CType(form.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form), T)
    End Function

    <Fact>
    Public Sub DefaultShowsBothTexturesAndAMissingOutfitClearsThem()
        WriteDds("Default_a.dds", 256, 512, Color.Red)
        WriteDds("Default_b.dds", 128, 128, Color.Blue)
        Using form As New CSS_Viewer.Form1()
            form.Show()
            Dim a = CType(Field(Of PictureBox)(form, "_PictureBox1").Image, Bitmap)
            Dim b = CType(Field(Of PictureBox)(form, "_PictureBox2").Image, Bitmap)
            Assert.Equal(New Size(256, 512), a.Size)
            Assert.Equal(New Size(128, 128), b.Size)
            ' Row 300 lies past the first 256 rows, so this check needs the full 512-row height to
            ' have been read.
            Assert.Equal(Color.Red.ToArgb(), a.GetPixel(10, 300).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), b.GetPixel(64, 64).ToArgb())

            Dim attire1 = Field(Of RadioButton)(form, "_RadioButton2")
            attire1.Checked = True
            Assert.Null(Field(Of PictureBox)(form, "_PictureBox1").Image)
            Assert.Null(Field(Of PictureBox)(form, "_PictureBox2").Image)
            Assert.False(attire1.Checked)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ClosingDeletesThePairs()
        WriteDds("2 Attire_a.dds", 4, 4, Color.Green)
        WriteDds("2 Attire_b.dds", 4, 4, Color.Green)
        Using form As New CSS_Viewer.Form1()
            form.Show()
            form.Close()
        End Using
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "2 Attire_a.dds")))
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "2 Attire_b.dds")))
    End Sub

End Class
