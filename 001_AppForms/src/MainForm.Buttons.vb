Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' Controls the layout lacks for the batch folder list and the image import, and the gallery's names.
    Friend WithEvents FolderBrowseButton As System.Windows.Forms.Button
    Friend WithEvents DataFolderBrowseButton As System.Windows.Forms.Button
    Friend WithEvents ImageImportButton As System.Windows.Forms.Button

    Private Sub AddFolderAndImageButtons(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FolderBrowseButton = New System.Windows.Forms.Button()
        Me.FolderBrowseButton.Location = New System.Drawing.Point(218, 274)
        Me.FolderBrowseButton.Size = New System.Drawing.Size(90, 25)
        Me.FolderBrowseButton.Text = "Browse"
        Me.DataFolderBrowseButton = New System.Windows.Forms.Button()
        Me.DataFolderBrowseButton.Location = New System.Drawing.Point(314, 274)
        Me.DataFolderBrowseButton.Size = New System.Drawing.Size(90, 25)
        Me.DataFolderBrowseButton.Text = "Browse data"
        GetOptionsGroup2().Controls.Add(Me.FolderBrowseButton)
        GetOptionsGroup2().Controls.Add(Me.DataFolderBrowseButton)
        Me.ImageImportButton = New System.Windows.Forms.Button()
        Me.ImageImportButton.Location = New System.Drawing.Point(374, 20)
        Me.ImageImportButton.Size = New System.Drawing.Size(100, 25)
        Me.ImageImportButton.Text = "Import"
        GetGroupBox4().Controls.Add(Me.ImageImportButton)
        GetListView22().Items.AddRange(New System.Windows.Forms.ListViewItem() {New System.Windows.Forms.ListViewItem("Background1"), New System.Windows.Forms.ListViewItem("Background2"), New System.Windows.Forms.ListViewItem("Background3")})
    End Sub

End Class
