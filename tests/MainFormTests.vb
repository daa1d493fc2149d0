Public Class MainFormTests

    ''' <summary>The main window opens with its tab pages, the editor's lists and the menu item of the PT window.</summary>
    <Fact>
    Public Sub MainWindowOpensWithItsTabPages()
        Dim form As New MainForm()
        Try
            form.Show()
            Application.DoEvents()
            Assert.True(form.Visible)
            Assert.Equal(New String() {"Editor", "Stats", "Flags", "Brands", "Slots", "Records", "Roster", "Gallery"},
                         form.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text).ToArray())
            Assert.Same(form.TabPage1, form.GetFirstList().Parent.Parent)
            Assert.Equal(5, form.GetCategoryList().Items.Count)
            Assert.Equal("PT", form.PTWindowToolStripMenuItem.Text)
        Finally
            form.Close()
        End Try
    End Sub

End Class
