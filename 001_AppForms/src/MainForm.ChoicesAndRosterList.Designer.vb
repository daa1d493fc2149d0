Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents comboBoxver2 As System.Windows.Forms.ComboBox
    Friend WithEvents comboBoxver1 As System.Windows.Forms.ComboBox
    Friend WithEvents label50 As System.Windows.Forms.Label
    Friend WithEvents label51 As System.Windows.Forms.Label
    Friend WithEvents label52 As System.Windows.Forms.Label
    Friend WithEvents label53 As System.Windows.Forms.Label
    Friend WithEvents label54 As System.Windows.Forms.Label
    Friend WithEvents listView8 As System.Windows.Forms.ListView
End Class
