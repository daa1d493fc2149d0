Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents label38 As System.Windows.Forms.Label
    Friend WithEvents panel193 As System.Windows.Forms.Panel
    Friend WithEvents label139 As System.Windows.Forms.Label
    Friend WithEvents label128 As System.Windows.Forms.Label
    Friend WithEvents trackBar20 As System.Windows.Forms.TrackBar
    Friend WithEvents panel192 As System.Windows.Forms.Panel
    Friend WithEvents label138 As System.Windows.Forms.Label
    Friend WithEvents label127 As System.Windows.Forms.Label
    Friend WithEvents trackBar21 As System.Windows.Forms.TrackBar
    Friend WithEvents panel191 As System.Windows.Forms.Panel
    Friend WithEvents label137 As System.Windows.Forms.Label
    Friend WithEvents label126 As System.Windows.Forms.Label
    Friend WithEvents trackBar22 As System.Windows.Forms.TrackBar
    Friend WithEvents panel190 As System.Windows.Forms.Panel
    Friend WithEvents label136 As System.Windows.Forms.Label
    Friend WithEvents label125 As System.Windows.Forms.Label
    Friend WithEvents trackBar23 As System.Windows.Forms.TrackBar
    Friend WithEvents panel189 As System.Windows.Forms.Panel
    Friend WithEvents label135 As System.Windows.Forms.Label
    Friend WithEvents label124 As System.Windows.Forms.Label
    Friend WithEvents trackBar24 As System.Windows.Forms.TrackBar
    Friend WithEvents panel176 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents panel177 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown84 As System.Windows.Forms.NumericUpDown
    Friend WithEvents panel178 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown85 As System.Windows.Forms.NumericUpDown
    Friend WithEvents panel179 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown86 As System.Windows.Forms.NumericUpDown
    Friend WithEvents panel180 As System.Windows.Forms.Panel
    Friend WithEvents panel181 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown87 As System.Windows.Forms.NumericUpDown
    Friend WithEvents panel182 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown88 As System.Windows.Forms.NumericUpDown
    Friend WithEvents panel183 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown89 As System.Windows.Forms.NumericUpDown
    Friend WithEvents panel184 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown90 As System.Windows.Forms.NumericUpDown
    Friend WithEvents panel185 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown91 As System.Windows.Forms.NumericUpDown
    Friend WithEvents panel186 As System.Windows.Forms.Panel
    Friend WithEvents numericUpDown92 As System.Windows.Forms.NumericUpDown
    Friend WithEvents label109 As System.Windows.Forms.Label
End Class
