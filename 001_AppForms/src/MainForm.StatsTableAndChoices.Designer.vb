Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents label110 As System.Windows.Forms.Label
    Friend WithEvents label111 As System.Windows.Forms.Label
    Friend WithEvents panel196 As System.Windows.Forms.Panel
    Friend WithEvents label142 As System.Windows.Forms.Label
    Friend WithEvents label131 As System.Windows.Forms.Label
    Friend WithEvents trackBar17 As System.Windows.Forms.TrackBar
    Friend WithEvents panel195 As System.Windows.Forms.Panel
    Friend WithEvents label141 As System.Windows.Forms.Label
    Friend WithEvents label130 As System.Windows.Forms.Label
    Friend WithEvents trackBar18 As System.Windows.Forms.TrackBar
    Friend WithEvents panel194 As System.Windows.Forms.Panel
    Friend WithEvents label140 As System.Windows.Forms.Label
    Friend WithEvents label129 As System.Windows.Forms.Label
    Friend WithEvents trackBar19 As System.Windows.Forms.TrackBar
    Friend WithEvents label108 As System.Windows.Forms.Label
    Friend WithEvents panel4 As System.Windows.Forms.Panel
    Friend WithEvents label43 As System.Windows.Forms.Label
    Friend WithEvents label44 As System.Windows.Forms.Label
    Friend WithEvents trackBar28 As System.Windows.Forms.TrackBar
    Friend WithEvents label42 As System.Windows.Forms.Label
    Friend WithEvents numericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents button4 As System.Windows.Forms.Button
    Friend WithEvents columnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents groupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents groupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents comboBoxver5 As System.Windows.Forms.ComboBox
    Friend WithEvents comboBoxver4 As System.Windows.Forms.ComboBox
    Friend WithEvents comboBoxver3 As System.Windows.Forms.ComboBox
End Class
