''' <summary>The PT window: its two Xbox360 menu items list the 20 slots of a PT file.</summary>
Public Class MainForm2Tests

    ''' <summary>
    ''' Binding flags for finding the form's non-public instance event handlers by name through
    ''' reflection, used by ClickMenu.
    ''' </summary>
    Private Const Hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
    ''' <summary>
    ''' Byte length of one slot; the file is an 8-byte header followed by 20 slots, so slot n starts
    ''' at 8 + n * SlotSize.
    ''' </summary>
    Private Const SlotSize = 328808

    ''' <summary>A PT file: the magic, used slots 1 and 3 (numbers a, b and a date), the rest empty.</summary>
    Private Shared Function WritePT(magic As String) As String
        ' The upper bound gives exactly 8 + 20 * SlotSize bytes, all zero, so every slot not
        ' written below stays empty.
        Dim data(8 + 20 * SlotSize - 1) As Byte
        ' The magic goes at offset 0 inside the 8-byte header; the four-character magics used here
        ' fill its first four bytes.
        Text.Encoding.ASCII.GetBytes(magic).CopyTo(data, 0)
        ' Slot indexes 0 and 2 are filled, which become rows 1 and 3; the trailing bytes are the
        ' date and kind, copied after the year.
        PutSlot(data, 0, 100, 7, 2013, 3, 5, 7, 8, 4, 2)
        PutSlot(data, 2, 250, 3, 2012, 11, 25, 14, 30, 59, 5)
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(path, data)
        Return path
    End Function

    Private Shared Sub PutSlot(data() As Byte, slot As Integer, a As Integer, b As Integer, year As Short, ParamArray dateAndKind() As Byte)
        Dim at = 8 + slot * SlotSize
        ' Reverses what BitConverter returns, so on a little-endian machine each number lands in
        ' the file most significant byte first.
        Dim put = Sub(offset As Integer, bytes() As Byte)
                      Array.Reverse(bytes)
                      bytes.CopyTo(data, at + offset)
                  End Sub
        ' Each slot stores its own one-based number first: slot index 2 stores 3, shown as ID3.
        put(0, BitConverter.GetBytes(slot + 1))
        put(64, BitConverter.GetBytes(a))
        put(68, BitConverter.GetBytes(b))
        ' The year is a Short, so it takes two bytes at 328796 and 328797, and the unreversed date
        ' and kind bytes follow at 328798.
        put(328796, BitConverter.GetBytes(year))
        dateAndKind.CopyTo(data, at + 328798)
    End Sub

    ''' <summary>Clicks a menu item of the form; a timer answers the open dialog with the path and
    ''' closes any other box, whose title it returns. After 20 s it closes everything, so nothing hangs.</summary>
    Private Shared Function ClickMenu(form As Form, handler As String, path As String) As List(Of String)
        Dim boxes As New List(Of String)
        Dim started = DateTime.Now
        ' The timer runs on the UI thread, so it keeps ticking while the handler below sits in a
        ' modal dialog's message loop.
        Dim pump As New Timer With {.Interval = 200}
        AddHandler pump.Tick,
            Sub()
                ' ToArray takes a snapshot, because closing a form inside the loop changes
                ' Application.OpenForms.
                For Each shown In Application.OpenForms.Cast(Of Form)().ToArray()
                    If shown Is form Then
                    ElseIf DateTime.Now - started < TimeSpan.FromSeconds(20) AndAlso AnswerFileDialog(shown, path) Then
                    Else
                        ' Any other form, such as a message box, or a file dialog once 20 s have
                        ' passed, is recorded by title and closed.
                        boxes.Add(shown.Text)
                        shown.Close()
                    End If
                Next
            End Sub
        pump.Start()
        Try
            ' The handler is called with the form as sender and returns only after every dialog it
            ' opened has been closed.
            form.GetType().GetMethod(handler, Hidden).Invoke(form, {form, EventArgs.Empty})
        Finally
            ' Stopping in Finally keeps the timer from firing into later tests when the handler
            ' throws.
            pump.Stop()
        End Try
        Return boxes
    End Function

    <Fact>
    Public Sub MainWindowMenuOpensThePTWindow()
        Dim main As New App.Forms.MainForm()
        Try
            main.PTWindowToolStripMenuItem.PerformClick()
            Assert.True(Application.OpenForms.OfType(Of App.Forms.MainForm2)().Single().Visible)
        Finally
            ' Closes every PT window even when the assertion fails, so later tests start without
            ' one.
            Application.OpenForms.OfType(Of App.Forms.MainForm2)().ToList().ForEach(Sub(f) f.Close())
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BothXbox360MenusListTheSlotsOfAPTFile()
        Dim path = WritePT("V.01")
        Using form As New App.Forms.MainForm2()
            Try
                ' Both handlers read the same file; the handler whose name ends in 1_Click fills
                ' ListView2 and the other fills ListView1.
                For Each menu In {"Xbox360PTToolStripMenuItem_Click", "Xbox360PTToolStripMenuItem1_Click"}
                    ' An empty list means no box other than the file dialog appeared.
                    Assert.Empty(ClickMenu(form, menu, path))
                    Dim list = If(menu.EndsWith("1_Click"), form.ListView2, form.ListView1)
                    Assert.Equal(20, list.Items.Count)
                    ' Each row is flattened to its sub-item texts joined with "|", so a whole row
                    ' can be compared as one string.
                    Dim rows = list.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray()
                    Assert.Equal("ID1|100y7|05/03/2013708;04""␀ ( MENS, LW", rows(0))
                    Assert.Equal("ID3|250y3|25/11/201216;30;59""␀ ( FEMALE, HW", rows(2))
                    ' After Skip(1), index 1 is row 3, so Where drops it and leaves rows 2 and 4
                    ' to 20, all expected to be empty.
                    Assert.All(rows.Skip(1).Where(Function(row, i) i <> 1), Sub(row) Assert.Equal("|,|,", row))
                Next
            Finally
                IO.File.Delete(path)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AFileWithoutTheMagicShowsTheErrorBoxAndListsNothing()
        ' A magic of "V.02" differs from the accepted "V.01", so both handlers must reject the
        ' file.
        Dim path = WritePT("V.02")
        Using form As New App.Forms.MainForm2()
            Try
                Assert.Equal({"Error"}, ClickMenu(form, "Xbox360PTToolStripMenuItem_Click", path))
                Assert.Equal({"Error"}, ClickMenu(form, "Xbox360PTToolStripMenuItem1_Click", path))
                Assert.Empty(form.ListView1.Items)
                Assert.Empty(form.ListView2.Items)
            Finally
                IO.File.Delete(path)
            End Try
        End Using
    End Sub

End Class
