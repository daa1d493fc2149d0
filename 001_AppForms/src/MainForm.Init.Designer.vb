Partial Public Class MainForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FolderBrowseButton = New System.Windows.Forms.Button()
        Me.DataFolderBrowseButton = New System.Windows.Forms.Button()
        Me.ImageImportButton = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TBoxName1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Numv7 = New System.Windows.Forms.NumericUpDown()
        Me.Numv6 = New System.Windows.Forms.NumericUpDown()
        Me.Numv5 = New System.Windows.Forms.NumericUpDown()
        Me.Numv4 = New System.Windows.Forms.NumericUpDown()
        Me.Numv3 = New System.Windows.Forms.NumericUpDown()
        Me.Numv2 = New System.Windows.Forms.NumericUpDown()
        Me.Numv1 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Numv14 = New System.Windows.Forms.NumericUpDown()
        Me.Numv13 = New System.Windows.Forms.NumericUpDown()
        Me.Numv12 = New System.Windows.Forms.NumericUpDown()
        Me.Numv11 = New System.Windows.Forms.NumericUpDown()
        Me.Numv10 = New System.Windows.Forms.NumericUpDown()
        Me.Numv9 = New System.Windows.Forms.NumericUpDown()
        Me.Numv8 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.TrackBar4 = New System.Windows.Forms.TrackBar()
        Me.TrackBar7 = New System.Windows.Forms.TrackBar()
        Me.TrackBar6 = New System.Windows.Forms.TrackBar()
        Me.TrackBar5 = New System.Windows.Forms.TrackBar()
        Me.TrackBar8 = New System.Windows.Forms.TrackBar()
        Me.TrackBar9 = New System.Windows.Forms.TrackBar()
        Me.TrackBar10 = New System.Windows.Forms.TrackBar()
        Me.TrackBar11 = New System.Windows.Forms.TrackBar()
        Me.TrackBar12 = New System.Windows.Forms.TrackBar()
        Me.TrackBar13 = New System.Windows.Forms.TrackBar()
        Me.TrackBar14 = New System.Windows.Forms.TrackBar()
        Me.CfProgressBar1 = New CfProgressBar()
        Me.CfProgressBar8 = New CfProgressBar()
        Me.CfProgressBar9 = New CfProgressBar()
        Me.CfProgressBar10 = New CfProgressBar()
        Me.CfProgressBar11 = New CfProgressBar()
        Me.CfProgressBar12 = New CfProgressBar()
        Me.CfProgressBar13 = New CfProgressBar()
        Me.CfProgressBar14 = New CfProgressBar()
        Me.CfProgressBar7 = New CfProgressBar()
        Me.CfProgressBar6 = New CfProgressBar()
        Me.CfProgressBar5 = New CfProgressBar()
        Me.CfProgressBar4 = New CfProgressBar()
        Me.CfProgressBar3 = New CfProgressBar()
        Me.CfProgressBar2 = New CfProgressBar()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TBoxName3 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.WeighterComboBox = New System.Windows.Forms.ComboBox()
        Me.ComboBoxUbrand = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBrand = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TBoxName2 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CBoxslot5 = New System.Windows.Forms.ComboBox()
        Me.CBoxslot4 = New System.Windows.Forms.ComboBox()
        Me.CBoxslot3 = New System.Windows.Forms.ComboBox()
        Me.CBoxslot2 = New System.Windows.Forms.ComboBox()
        Me.CBoxslot1 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TrackBar27 = New System.Windows.Forms.TrackBar()
        Me.NumericUpDown83 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown82 = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Panel187 = New System.Windows.Forms.Panel()
        Me.NumericUpDown93 = New System.Windows.Forms.NumericUpDown()
        Me.Panel174 = New System.Windows.Forms.Panel()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.TrackBar25 = New System.Windows.Forms.TrackBar()
        Me.Panel188 = New System.Windows.Forms.Panel()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.TrackBar26 = New System.Windows.Forms.TrackBar()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Panel198 = New System.Windows.Forms.Panel()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.TrackBar15 = New System.Windows.Forms.TrackBar()
        Me.Panel197 = New System.Windows.Forms.Panel()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.TrackBar16 = New System.Windows.Forms.TrackBar()
        Me.ComboBoxriv4 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxriv3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxriv2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxriv1 = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ComboBoxriv5 = New System.Windows.Forms.ComboBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog2 = New System.Windows.Forms.ColorDialog()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.OpenSavedataPs3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Updatename = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.ListView9 = New System.Windows.Forms.ListView()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.ListView11 = New System.Windows.Forms.ListView()
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.ListView10 = New System.Windows.Forms.ListView()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InjectXbox360ArenaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.ListView12 = New System.Windows.Forms.ListView()
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.label25 = New System.Windows.Forms.Label()
        Me.label24 = New System.Windows.Forms.Label()
        Me.label23 = New System.Windows.Forms.Label()
        Me.cBoxslot7 = New System.Windows.Forms.ComboBox()
        Me.cBoxslot6 = New System.Windows.Forms.ComboBox()
        Me.groupBox5 = New System.Windows.Forms.GroupBox()
        Me.groupBox6 = New System.Windows.Forms.GroupBox()
        Me.label32 = New System.Windows.Forms.Label()
        Me.label33 = New System.Windows.Forms.Label()
        Me.cfProgressBarLEG = New CfProgressBar()
        Me.tBarLEG = New System.Windows.Forms.TrackBar()
        Me.cfProgressBarARM = New CfProgressBar()
        Me.tBarARM = New System.Windows.Forms.TrackBar()
        Me.label31 = New System.Windows.Forms.Label()
        Me.label30 = New System.Windows.Forms.Label()
        Me.cfProgressBarBODY = New CfProgressBar()
        Me.tBarBODY = New System.Windows.Forms.TrackBar()
        Me.cfProgressBarHEAD = New CfProgressBar()
        Me.tBarHEAD = New System.Windows.Forms.TrackBar()
        Me.label37 = New System.Windows.Forms.Label()
        Me.label36 = New System.Windows.Forms.Label()
        Me.label35 = New System.Windows.Forms.Label()
        Me.label34 = New System.Windows.Forms.Label()
        Me.listView3 = New System.Windows.Forms.ListView()
        Me.columnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.tabControl2 = New System.Windows.Forms.TabControl()
        Me.tabPage3 = New System.Windows.Forms.TabPage()
        Me.tabPage4 = New System.Windows.Forms.TabPage()
        Me.listView5 = New System.Windows.Forms.ListView()
        Me.columnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.listView4 = New System.Windows.Forms.ListView()
        Me.columnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.groupBox7 = New System.Windows.Forms.GroupBox()
        Me.checkBox2 = New System.Windows.Forms.CheckBox()
        Me.button2 = New System.Windows.Forms.Button()
        Me.checkBox1 = New System.Windows.Forms.CheckBox()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tabPage5 = New System.Windows.Forms.TabPage()
        Me.tableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.panel6 = New System.Windows.Forms.Panel()
        Me.label59 = New System.Windows.Forms.Label()
        Me.label57 = New System.Windows.Forms.Label()
        Me.brandLogoComboBox1 = New System.Windows.Forms.ComboBox()
        Me.button3 = New System.Windows.Forms.Button()
        Me.brandnameTextBox1 = New System.Windows.Forms.TextBox()
        Me.brandListView = New System.Windows.Forms.ListView()
        Me.logosize = New System.Windows.Forms.TextBox()
        Me.checkBox3 = New System.Windows.Forms.CheckBox()
        Me.labelOVERALL = New System.Windows.Forms.Label()
        Me.label38 = New System.Windows.Forms.Label()
        Me.panel193 = New System.Windows.Forms.Panel()
        Me.label139 = New System.Windows.Forms.Label()
        Me.label128 = New System.Windows.Forms.Label()
        Me.trackBar20 = New System.Windows.Forms.TrackBar()
        Me.panel192 = New System.Windows.Forms.Panel()
        Me.label138 = New System.Windows.Forms.Label()
        Me.label127 = New System.Windows.Forms.Label()
        Me.trackBar21 = New System.Windows.Forms.TrackBar()
        Me.panel191 = New System.Windows.Forms.Panel()
        Me.label137 = New System.Windows.Forms.Label()
        Me.label126 = New System.Windows.Forms.Label()
        Me.trackBar22 = New System.Windows.Forms.TrackBar()
        Me.panel190 = New System.Windows.Forms.Panel()
        Me.label136 = New System.Windows.Forms.Label()
        Me.label125 = New System.Windows.Forms.Label()
        Me.trackBar23 = New System.Windows.Forms.TrackBar()
        Me.panel189 = New System.Windows.Forms.Panel()
        Me.label135 = New System.Windows.Forms.Label()
        Me.label124 = New System.Windows.Forms.Label()
        Me.trackBar24 = New System.Windows.Forms.TrackBar()
        Me.panel176 = New System.Windows.Forms.Panel()
        Me.numericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.panel177 = New System.Windows.Forms.Panel()
        Me.numericUpDown84 = New System.Windows.Forms.NumericUpDown()
        Me.panel178 = New System.Windows.Forms.Panel()
        Me.numericUpDown85 = New System.Windows.Forms.NumericUpDown()
        Me.panel179 = New System.Windows.Forms.Panel()
        Me.numericUpDown86 = New System.Windows.Forms.NumericUpDown()
        Me.panel180 = New System.Windows.Forms.Panel()
        Me.panel181 = New System.Windows.Forms.Panel()
        Me.numericUpDown87 = New System.Windows.Forms.NumericUpDown()
        Me.panel182 = New System.Windows.Forms.Panel()
        Me.numericUpDown88 = New System.Windows.Forms.NumericUpDown()
        Me.panel183 = New System.Windows.Forms.Panel()
        Me.numericUpDown89 = New System.Windows.Forms.NumericUpDown()
        Me.panel184 = New System.Windows.Forms.Panel()
        Me.numericUpDown90 = New System.Windows.Forms.NumericUpDown()
        Me.panel185 = New System.Windows.Forms.Panel()
        Me.numericUpDown91 = New System.Windows.Forms.NumericUpDown()
        Me.panel186 = New System.Windows.Forms.Panel()
        Me.numericUpDown92 = New System.Windows.Forms.NumericUpDown()
        Me.label109 = New System.Windows.Forms.Label()
        Me.label110 = New System.Windows.Forms.Label()
        Me.label111 = New System.Windows.Forms.Label()
        Me.panel196 = New System.Windows.Forms.Panel()
        Me.label142 = New System.Windows.Forms.Label()
        Me.label131 = New System.Windows.Forms.Label()
        Me.trackBar17 = New System.Windows.Forms.TrackBar()
        Me.panel195 = New System.Windows.Forms.Panel()
        Me.label141 = New System.Windows.Forms.Label()
        Me.label130 = New System.Windows.Forms.Label()
        Me.trackBar18 = New System.Windows.Forms.TrackBar()
        Me.panel194 = New System.Windows.Forms.Panel()
        Me.label140 = New System.Windows.Forms.Label()
        Me.label129 = New System.Windows.Forms.Label()
        Me.trackBar19 = New System.Windows.Forms.TrackBar()
        Me.label108 = New System.Windows.Forms.Label()
        Me.panel4 = New System.Windows.Forms.Panel()
        Me.label43 = New System.Windows.Forms.Label()
        Me.label44 = New System.Windows.Forms.Label()
        Me.trackBar28 = New System.Windows.Forms.TrackBar()
        Me.label42 = New System.Windows.Forms.Label()
        Me.numericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.button4 = New System.Windows.Forms.Button()
        Me.columnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.groupBox9 = New System.Windows.Forms.GroupBox()
        Me.groupBox8 = New System.Windows.Forms.GroupBox()
        Me.comboBoxver5 = New System.Windows.Forms.ComboBox()
        Me.comboBoxver4 = New System.Windows.Forms.ComboBox()
        Me.comboBoxver3 = New System.Windows.Forms.ComboBox()
        Me.comboBoxver2 = New System.Windows.Forms.ComboBox()
        Me.comboBoxver1 = New System.Windows.Forms.ComboBox()
        Me.label50 = New System.Windows.Forms.Label()
        Me.label51 = New System.Windows.Forms.Label()
        Me.label52 = New System.Windows.Forms.Label()
        Me.label53 = New System.Windows.Forms.Label()
        Me.label54 = New System.Windows.Forms.Label()
        Me.listView8 = New System.Windows.Forms.ListView()
        Me.columnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.columnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.button9 = New System.Windows.Forms.Button()
        Me.textBox2 = New System.Windows.Forms.TextBox()
        Me.checkBox29 = New System.Windows.Forms.CheckBox()
        Me.button10 = New System.Windows.Forms.Button()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.injectFromCSSFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPage9 = New System.Windows.Forms.TabPage()
        Me.galleryListView = New System.Windows.Forms.ListView()
        Me.columnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.panelbackpic = New System.Windows.Forms.Panel()
        Me.groupBox22 = New System.Windows.Forms.GroupBox()
        Me.button38 = New System.Windows.Forms.Button()
        Me.button46 = New System.Windows.Forms.Button()
        Me.panel200 = New System.Windows.Forms.Panel()
        Me.pictureBox13 = New System.Windows.Forms.PictureBox()
        Me.pictureBox12 = New System.Windows.Forms.PictureBox()
        Me.pictureBox14 = New System.Windows.Forms.PictureBox()
        Me.galleryname = New System.Windows.Forms.Label()
        Me.pictureBox11 = New System.Windows.Forms.PictureBox()
        Me.openSavedataPs3MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPage7 = New System.Windows.Forms.TabPage()
        Me.radioButton7 = New System.Windows.Forms.RadioButton()
        Me.button11 = New System.Windows.Forms.Button()
        Me.radioButton4 = New System.Windows.Forms.RadioButton()
        Me.radioButton3 = New System.Windows.Forms.RadioButton()
        Me.button7 = New System.Windows.Forms.Button()
        Me.groupBox10 = New System.Windows.Forms.GroupBox()
        Me.listView6 = New System.Windows.Forms.ListView()
        Me.columnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.groupBox11 = New System.Windows.Forms.GroupBox()
        Me.listView7 = New System.Windows.Forms.ListView()
        Me.columnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.groupBox13 = New System.Windows.Forms.GroupBox()
        Me.radioButton6 = New System.Windows.Forms.RadioButton()
        Me.radioButton5 = New System.Windows.Forms.RadioButton()
        Me.panel5 = New System.Windows.Forms.Panel()
        Me.groupBox17 = New System.Windows.Forms.GroupBox()
        Me.checkBox38 = New System.Windows.Forms.CheckBox()
        Me.checkBox39 = New System.Windows.Forms.CheckBox()
        Me.groupBox16 = New System.Windows.Forms.GroupBox()
        Me.checkBox36 = New System.Windows.Forms.CheckBox()
        Me.checkBox37 = New System.Windows.Forms.CheckBox()
        Me.button12 = New System.Windows.Forms.Button()
        Me.groupBox15 = New System.Windows.Forms.GroupBox()
        Me.checkBox34 = New System.Windows.Forms.CheckBox()
        Me.checkBox35 = New System.Windows.Forms.CheckBox()
        Me.panel12 = New System.Windows.Forms.Panel()
        Me.ItemsListView = New System.Windows.Forms.ListView()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.EnableCheck = New System.Windows.Forms.CheckBox()
        Me.CheckJ = New System.Windows.Forms.CheckBox()
        Me.PTWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.Numv7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Numv8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown83, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBarLEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBarARM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBarBODY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBarHEAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown86, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown91, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel187.SuspendLayout()
        Me.Panel174.SuspendLayout()
        Me.Panel188.SuspendLayout()
        Me.Panel198.SuspendLayout()
        Me.Panel197.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.groupBox5.SuspendLayout()
        Me.groupBox6.SuspendLayout()
        Me.tabControl2.SuspendLayout()
        Me.tabPage3.SuspendLayout()
        Me.tabPage4.SuspendLayout()
        Me.groupBox7.SuspendLayout()
        Me.tabPage5.SuspendLayout()
        Me.tableLayoutPanel10.SuspendLayout()
        Me.panel6.SuspendLayout()
        Me.panel193.SuspendLayout()
        Me.panel192.SuspendLayout()
        Me.panel191.SuspendLayout()
        Me.panel190.SuspendLayout()
        Me.panel189.SuspendLayout()
        Me.panel176.SuspendLayout()
        Me.panel177.SuspendLayout()
        Me.panel178.SuspendLayout()
        Me.panel179.SuspendLayout()
        Me.panel180.SuspendLayout()
        Me.panel181.SuspendLayout()
        Me.panel182.SuspendLayout()
        Me.panel183.SuspendLayout()
        Me.panel184.SuspendLayout()
        Me.panel185.SuspendLayout()
        Me.panel186.SuspendLayout()
        Me.panel196.SuspendLayout()
        Me.panel195.SuspendLayout()
        Me.panel194.SuspendLayout()
        Me.panel4.SuspendLayout()
        Me.groupBox9.SuspendLayout()
        Me.groupBox8.SuspendLayout()
        Me.contextMenuStrip1.SuspendLayout()
        Me.tabPage9.SuspendLayout()
        Me.panelbackpic.SuspendLayout()
        Me.groupBox22.SuspendLayout()
        Me.panel200.SuspendLayout()
        Me.tabPage7.SuspendLayout()
        Me.groupBox10.SuspendLayout()
        Me.groupBox11.SuspendLayout()
        Me.groupBox13.SuspendLayout()
        Me.panel5.SuspendLayout()
        Me.groupBox17.SuspendLayout()
        Me.groupBox16.SuspendLayout()
        Me.groupBox15.SuspendLayout()
        Me.panel12.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.OpenSavedataPs3ToolStripMenuItem, Me.PTWindowToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.TBoxName1)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.TBoxName2)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.TBoxName3)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.NumericUpDown1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.WeighterComboBox)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.ComboBoxBrand)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.ComboBoxUbrand)
        Me.Panel1.Controls.Add(Me.labelOVERALL)
        Me.Panel1.Location = New System.Drawing.Point(6, 542)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 190)
        Me.Panel1.TabIndex = 2
        '
        'TBoxName1
        '
        Me.TBoxName1.Location = New System.Drawing.Point(122, 6)
        Me.TBoxName1.MaxLength = 30
        Me.TBoxName1.Name = "TBoxName1"
        Me.TBoxName1.Size = New System.Drawing.Size(160, 20)
        Me.TBoxName1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 34)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 25)
        Me.Button1.Text = "Save"
        Me.Button1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Numv1)
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Numv2)
        Me.GroupBox1.Controls.Add(Me.TrackBar2)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Numv3)
        Me.GroupBox1.Controls.Add(Me.TrackBar3)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Numv4)
        Me.GroupBox1.Controls.Add(Me.TrackBar4)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Numv5)
        Me.GroupBox1.Controls.Add(Me.TrackBar5)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Numv6)
        Me.GroupBox1.Controls.Add(Me.TrackBar6)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Numv7)
        Me.GroupBox1.Controls.Add(Me.TrackBar7)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Numv8)
        Me.GroupBox1.Controls.Add(Me.TrackBar8)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Numv9)
        Me.GroupBox1.Controls.Add(Me.TrackBar9)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Numv10)
        Me.GroupBox1.Controls.Add(Me.TrackBar10)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Numv11)
        Me.GroupBox1.Controls.Add(Me.TrackBar11)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Numv12)
        Me.GroupBox1.Controls.Add(Me.TrackBar12)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Numv13)
        Me.GroupBox1.Controls.Add(Me.TrackBar13)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Numv14)
        Me.GroupBox1.Controls.Add(Me.TrackBar14)
        Me.GroupBox1.Controls.Add(Me.CfProgressBar14)
        Me.GroupBox1.Location = New System.Drawing.Point(430, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(536, 530)
        Me.GroupBox1.Text = "Values"
        Me.GroupBox1.TabIndex = 1
        '
        'Numv7
        '
        Me.Numv7.Location = New System.Drawing.Point(122, 236)
        Me.Numv7.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv7.Name = "Numv7"
        Me.Numv7.Size = New System.Drawing.Size(70, 20)
        Me.Numv7.TabIndex = 25
        '
        'Numv6
        '
        Me.Numv6.Location = New System.Drawing.Point(122, 200)
        Me.Numv6.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv6.Name = "Numv6"
        Me.Numv6.Size = New System.Drawing.Size(70, 20)
        Me.Numv6.TabIndex = 21
        '
        'Numv5
        '
        Me.Numv5.Location = New System.Drawing.Point(122, 164)
        Me.Numv5.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv5.Name = "Numv5"
        Me.Numv5.Size = New System.Drawing.Size(70, 20)
        Me.Numv5.TabIndex = 17
        '
        'Numv4
        '
        Me.Numv4.Location = New System.Drawing.Point(122, 128)
        Me.Numv4.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv4.Name = "Numv4"
        Me.Numv4.Size = New System.Drawing.Size(70, 20)
        Me.Numv4.TabIndex = 13
        '
        'Numv3
        '
        Me.Numv3.Location = New System.Drawing.Point(122, 92)
        Me.Numv3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv3.Name = "Numv3"
        Me.Numv3.Size = New System.Drawing.Size(70, 20)
        Me.Numv3.TabIndex = 9
        '
        'Numv2
        '
        Me.Numv2.Location = New System.Drawing.Point(122, 56)
        Me.Numv2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv2.Name = "Numv2"
        Me.Numv2.Size = New System.Drawing.Size(70, 20)
        Me.Numv2.TabIndex = 5
        '
        'Numv1
        '
        Me.Numv1.Location = New System.Drawing.Point(122, 20)
        Me.Numv1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv1.Name = "Numv1"
        Me.Numv1.Size = New System.Drawing.Size(70, 20)
        Me.Numv1.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 488)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 20)
        Me.Label14.Text = "Label14"
        Me.Label14.TabIndex = 52
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 452)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 20)
        Me.Label13.Text = "Label13"
        Me.Label13.TabIndex = 48
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 416)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 20)
        Me.Label12.Text = "Label12"
        Me.Label12.TabIndex = 44
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 380)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 20)
        Me.Label11.Text = "Label11"
        Me.Label11.TabIndex = 40
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 344)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 20)
        Me.Label10.Text = "Label10"
        Me.Label10.TabIndex = 36
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 308)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 20)
        Me.Label9.Text = "Label9"
        Me.Label9.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 272)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 20)
        Me.Label8.Text = "Label8"
        Me.Label8.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.Text = "Label7"
        Me.Label7.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.Text = "Label6"
        Me.Label6.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.Text = "Label5"
        Me.Label5.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.Text = "Label4"
        Me.Label4.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.Text = "Label3"
        Me.Label3.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.Text = "Label2"
        Me.Label2.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.Text = "Label1"
        Me.Label1.TabIndex = 0
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView1.CheckBoxes = True
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Location = New System.Drawing.Point(6, 65)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(400, 220)
        Me.ListView1.Visible = False
        Me.ListView1.TabIndex = 5
        '
        'Numv14
        '
        Me.Numv14.Location = New System.Drawing.Point(122, 488)
        Me.Numv14.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv14.Name = "Numv14"
        Me.Numv14.Size = New System.Drawing.Size(70, 20)
        Me.Numv14.TabIndex = 53
        '
        'Numv13
        '
        Me.Numv13.Location = New System.Drawing.Point(122, 452)
        Me.Numv13.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv13.Name = "Numv13"
        Me.Numv13.Size = New System.Drawing.Size(70, 20)
        Me.Numv13.TabIndex = 49
        '
        'Numv12
        '
        Me.Numv12.Location = New System.Drawing.Point(122, 416)
        Me.Numv12.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv12.Name = "Numv12"
        Me.Numv12.Size = New System.Drawing.Size(70, 20)
        Me.Numv12.TabIndex = 45
        '
        'Numv11
        '
        Me.Numv11.Location = New System.Drawing.Point(122, 380)
        Me.Numv11.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv11.Name = "Numv11"
        Me.Numv11.Size = New System.Drawing.Size(70, 20)
        Me.Numv11.TabIndex = 41
        '
        'Numv10
        '
        Me.Numv10.Location = New System.Drawing.Point(122, 344)
        Me.Numv10.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv10.Name = "Numv10"
        Me.Numv10.Size = New System.Drawing.Size(70, 20)
        Me.Numv10.TabIndex = 37
        '
        'Numv9
        '
        Me.Numv9.Location = New System.Drawing.Point(122, 308)
        Me.Numv9.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv9.Name = "Numv9"
        Me.Numv9.Size = New System.Drawing.Size(70, 20)
        Me.Numv9.TabIndex = 33
        '
        'Numv8
        '
        Me.Numv8.Location = New System.Drawing.Point(122, 272)
        Me.Numv8.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Numv8.Name = "Numv8"
        Me.Numv8.Size = New System.Drawing.Size(70, 20)
        Me.Numv8.TabIndex = 29
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tabControl2)
        Me.GroupBox2.Controls.Add(Me.listView3)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(930, 324)
        Me.GroupBox2.Text = "File"
        Me.GroupBox2.TabIndex = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Name = "ColumnHeader1"
        Me.ColumnHeader1.Text = "#"
        Me.ColumnHeader1.Width = 60
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Name = "ColumnHeader2"
        Me.ColumnHeader2.Text = "Id"
        Me.ColumnHeader2.Width = 60
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Name = "ColumnHeader3"
        Me.ColumnHeader3.Text = "Name"
        Me.ColumnHeader3.Width = 200
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"First", "Second", "Third", "Favorites", "Recent"})
        Me.ComboBox1.Location = New System.Drawing.Point(6, 6)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.EnableCheck)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.ListView2)
        Me.Panel2.Controls.Add(Me.ItemsListView)
        Me.Panel2.Controls.Add(Me.ListView1)
        Me.Panel2.Controls.Add(Me.ListView10)
        Me.Panel2.Controls.Add(Me.ListView11)
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(418, 291)
        Me.Panel2.TabIndex = 0
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.ListView2.CheckBoxes = True
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        Me.ListView2.Location = New System.Drawing.Point(6, 65)
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(400, 220)
        Me.ListView2.TabIndex = 3
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Name = "ColumnHeader4"
        Me.ColumnHeader4.Text = "#"
        Me.ColumnHeader4.Width = 60
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Name = "ColumnHeader5"
        Me.ColumnHeader5.Text = "Id"
        Me.ColumnHeader5.Width = 60
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Name = "ColumnHeader6"
        Me.ColumnHeader6.Text = "Name"
        Me.ColumnHeader6.Width = 200
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(198, 20)
        Me.TrackBar1.Maximum = 255
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar1.TickFrequency = 16
        Me.TrackBar1.TabIndex = 2
        '
        'TrackBar2
        '
        Me.TrackBar2.AutoSize = False
        Me.TrackBar2.Location = New System.Drawing.Point(198, 56)
        Me.TrackBar2.Maximum = 255
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar2.TickFrequency = 16
        Me.TrackBar2.TabIndex = 6
        '
        'TrackBar3
        '
        Me.TrackBar3.AutoSize = False
        Me.TrackBar3.Location = New System.Drawing.Point(198, 92)
        Me.TrackBar3.Maximum = 255
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar3.TickFrequency = 16
        Me.TrackBar3.TabIndex = 10
        '
        'TrackBar4
        '
        Me.TrackBar4.AutoSize = False
        Me.TrackBar4.Location = New System.Drawing.Point(198, 128)
        Me.TrackBar4.Maximum = 255
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar4.TickFrequency = 16
        Me.TrackBar4.TabIndex = 14
        '
        'TrackBar7
        '
        Me.TrackBar7.AutoSize = False
        Me.TrackBar7.Location = New System.Drawing.Point(198, 236)
        Me.TrackBar7.Maximum = 255
        Me.TrackBar7.Name = "TrackBar7"
        Me.TrackBar7.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar7.TickFrequency = 16
        Me.TrackBar7.TabIndex = 26
        '
        'TrackBar6
        '
        Me.TrackBar6.AutoSize = False
        Me.TrackBar6.Location = New System.Drawing.Point(198, 200)
        Me.TrackBar6.Maximum = 255
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar6.TickFrequency = 16
        Me.TrackBar6.TabIndex = 22
        '
        'TrackBar5
        '
        Me.TrackBar5.AutoSize = False
        Me.TrackBar5.Location = New System.Drawing.Point(198, 164)
        Me.TrackBar5.Maximum = 255
        Me.TrackBar5.Name = "TrackBar5"
        Me.TrackBar5.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar5.TickFrequency = 16
        Me.TrackBar5.TabIndex = 18
        '
        'TrackBar8
        '
        Me.TrackBar8.AutoSize = False
        Me.TrackBar8.Location = New System.Drawing.Point(198, 272)
        Me.TrackBar8.Maximum = 255
        Me.TrackBar8.Name = "TrackBar8"
        Me.TrackBar8.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar8.TickFrequency = 16
        Me.TrackBar8.TabIndex = 30
        '
        'TrackBar9
        '
        Me.TrackBar9.AutoSize = False
        Me.TrackBar9.Location = New System.Drawing.Point(198, 308)
        Me.TrackBar9.Maximum = 255
        Me.TrackBar9.Name = "TrackBar9"
        Me.TrackBar9.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar9.TickFrequency = 16
        Me.TrackBar9.TabIndex = 34
        '
        'TrackBar10
        '
        Me.TrackBar10.AutoSize = False
        Me.TrackBar10.Location = New System.Drawing.Point(198, 344)
        Me.TrackBar10.Maximum = 255
        Me.TrackBar10.Name = "TrackBar10"
        Me.TrackBar10.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar10.TickFrequency = 16
        Me.TrackBar10.TabIndex = 38
        '
        'TrackBar11
        '
        Me.TrackBar11.AutoSize = False
        Me.TrackBar11.Location = New System.Drawing.Point(198, 380)
        Me.TrackBar11.Maximum = 255
        Me.TrackBar11.Name = "TrackBar11"
        Me.TrackBar11.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar11.TickFrequency = 16
        Me.TrackBar11.TabIndex = 42
        '
        'TrackBar12
        '
        Me.TrackBar12.AutoSize = False
        Me.TrackBar12.Location = New System.Drawing.Point(198, 416)
        Me.TrackBar12.Maximum = 255
        Me.TrackBar12.Name = "TrackBar12"
        Me.TrackBar12.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar12.TickFrequency = 16
        Me.TrackBar12.TabIndex = 46
        '
        'TrackBar13
        '
        Me.TrackBar13.AutoSize = False
        Me.TrackBar13.Location = New System.Drawing.Point(198, 452)
        Me.TrackBar13.Maximum = 255
        Me.TrackBar13.Name = "TrackBar13"
        Me.TrackBar13.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar13.TickFrequency = 16
        Me.TrackBar13.TabIndex = 50
        '
        'TrackBar14
        '
        Me.TrackBar14.AutoSize = False
        Me.TrackBar14.Location = New System.Drawing.Point(198, 488)
        Me.TrackBar14.Maximum = 255
        Me.TrackBar14.Name = "TrackBar14"
        Me.TrackBar14.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar14.TickFrequency = 16
        Me.TrackBar14.TabIndex = 54
        '
        'CfProgressBar1
        '
        Me.CfProgressBar1.Location = New System.Drawing.Point(364, 20)
        Me.CfProgressBar1.Name = "CfProgressBar1"
        Me.CfProgressBar1.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar1.SetMaximum(255)
        Me.CfProgressBar1.TabIndex = 3
        '
        'CfProgressBar8
        '
        Me.CfProgressBar8.Location = New System.Drawing.Point(364, 272)
        Me.CfProgressBar8.Name = "CfProgressBar8"
        Me.CfProgressBar8.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar8.SetMaximum(255)
        Me.CfProgressBar8.TabIndex = 31
        '
        'CfProgressBar9
        '
        Me.CfProgressBar9.Location = New System.Drawing.Point(364, 308)
        Me.CfProgressBar9.Name = "CfProgressBar9"
        Me.CfProgressBar9.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar9.SetMaximum(255)
        Me.CfProgressBar9.TabIndex = 35
        '
        'CfProgressBar10
        '
        Me.CfProgressBar10.Location = New System.Drawing.Point(364, 344)
        Me.CfProgressBar10.Name = "CfProgressBar10"
        Me.CfProgressBar10.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar10.SetMaximum(255)
        Me.CfProgressBar10.TabIndex = 39
        '
        'CfProgressBar11
        '
        Me.CfProgressBar11.Location = New System.Drawing.Point(364, 380)
        Me.CfProgressBar11.Name = "CfProgressBar11"
        Me.CfProgressBar11.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar11.SetMaximum(255)
        Me.CfProgressBar11.TabIndex = 43
        '
        'CfProgressBar12
        '
        Me.CfProgressBar12.Location = New System.Drawing.Point(364, 416)
        Me.CfProgressBar12.Name = "CfProgressBar12"
        Me.CfProgressBar12.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar12.SetMaximum(255)
        Me.CfProgressBar12.TabIndex = 47
        '
        'CfProgressBar13
        '
        Me.CfProgressBar13.Location = New System.Drawing.Point(364, 452)
        Me.CfProgressBar13.Name = "CfProgressBar13"
        Me.CfProgressBar13.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar13.SetMaximum(255)
        Me.CfProgressBar13.TabIndex = 51
        '
        'CfProgressBar14
        '
        Me.CfProgressBar14.Location = New System.Drawing.Point(364, 488)
        Me.CfProgressBar14.Name = "CfProgressBar14"
        Me.CfProgressBar14.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar14.SetMaximum(255)
        Me.CfProgressBar14.TabIndex = 55
        '
        'CfProgressBar7
        '
        Me.CfProgressBar7.Location = New System.Drawing.Point(364, 236)
        Me.CfProgressBar7.Name = "CfProgressBar7"
        Me.CfProgressBar7.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar7.SetMaximum(255)
        Me.CfProgressBar7.TabIndex = 27
        '
        'CfProgressBar6
        '
        Me.CfProgressBar6.Location = New System.Drawing.Point(364, 200)
        Me.CfProgressBar6.Name = "CfProgressBar6"
        Me.CfProgressBar6.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar6.SetMaximum(255)
        Me.CfProgressBar6.TabIndex = 23
        '
        'CfProgressBar5
        '
        Me.CfProgressBar5.Location = New System.Drawing.Point(364, 164)
        Me.CfProgressBar5.Name = "CfProgressBar5"
        Me.CfProgressBar5.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar5.SetMaximum(255)
        Me.CfProgressBar5.TabIndex = 19
        '
        'CfProgressBar4
        '
        Me.CfProgressBar4.Location = New System.Drawing.Point(364, 128)
        Me.CfProgressBar4.Name = "CfProgressBar4"
        Me.CfProgressBar4.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar4.SetMaximum(255)
        Me.CfProgressBar4.TabIndex = 15
        '
        'CfProgressBar3
        '
        Me.CfProgressBar3.Location = New System.Drawing.Point(364, 92)
        Me.CfProgressBar3.Name = "CfProgressBar3"
        Me.CfProgressBar3.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar3.SetMaximum(255)
        Me.CfProgressBar3.TabIndex = 11
        '
        'CfProgressBar2
        '
        Me.CfProgressBar2.Location = New System.Drawing.Point(364, 56)
        Me.CfProgressBar2.Name = "CfProgressBar2"
        Me.CfProgressBar2.Size = New System.Drawing.Size(160, 20)
        Me.CfProgressBar2.SetMaximum(255)
        Me.CfProgressBar2.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(232, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 20)
        Me.Label17.Text = "Label17"
        Me.Label17.TabIndex = 4
        '
        'TBoxName3
        '
        Me.TBoxName3.Location = New System.Drawing.Point(348, 32)
        Me.TBoxName3.MaxLength = 20
        Me.TBoxName3.Name = "TBoxName3"
        Me.TBoxName3.Size = New System.Drawing.Size(160, 20)
        Me.TBoxName3.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(288, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 20)
        Me.Label16.Text = "Label16"
        Me.Label16.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 20)
        Me.Label15.Text = "Label15"
        Me.Label15.TabIndex = 0
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(308, 108)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(130, 22)
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.TabIndex = 12
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(172, 108)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(130, 22)
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.TabIndex = 11
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.tabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.tabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.tabPage9)
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(0, 66)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(1080, 650)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.groupBox5)
        Me.TabPage1.Controls.Add(Me.groupBox13)
        Me.TabPage1.Controls.Add(Me.Panel7)
        Me.TabPage1.Controls.Add(Me.groupBox8)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1120, 959)
        Me.TabPage1.Text = "Editor"
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Updatename)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.Label56)
        Me.GroupBox3.Controls.Add(Me.Button23)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 410)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(410, 77)
        Me.GroupBox3.Text = "Source"
        Me.GroupBox3.Visible = False
        Me.GroupBox3.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox26)
        Me.TabPage2.Controls.Add(Me.checkBox1)
        Me.TabPage2.Controls.Add(Me.checkBox2)
        Me.TabPage2.Controls.Add(Me.Button19)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(800, 402)
        Me.TabPage2.Text = "Flags"
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(414, 6)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(160, 20)
        Me.TextBox1.TabIndex = 3
        '
        'WeighterComboBox
        '
        Me.WeighterComboBox.FormattingEnabled = True
        Me.WeighterComboBox.Items.AddRange(New Object() {"cm", "ft", "in", "m", "°"})
        Me.WeighterComboBox.Location = New System.Drawing.Point(6, 108)
        Me.WeighterComboBox.Name = "WeighterComboBox"
        Me.WeighterComboBox.Size = New System.Drawing.Size(160, 21)
        Me.WeighterComboBox.TabIndex = 10
        '
        'ComboBoxUbrand
        '
        Me.ComboBoxUbrand.FormattingEnabled = True
        Me.ComboBoxUbrand.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.ComboBoxUbrand.Location = New System.Drawing.Point(6, 163)
        Me.ComboBoxUbrand.Name = "ComboBoxUbrand"
        Me.ComboBoxUbrand.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxUbrand.TabIndex = 16
        '
        'ComboBoxBrand
        '
        Me.ComboBoxBrand.FormattingEnabled = True
        Me.ComboBoxBrand.Location = New System.Drawing.Point(122, 136)
        Me.ComboBoxBrand.Name = "ComboBoxBrand"
        Me.ComboBoxBrand.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxBrand.TabIndex = 14
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(288, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 20)
        Me.Label22.Text = "Label22"
        Me.Label22.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 136)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 20)
        Me.Label21.Text = "Label21"
        Me.Label21.TabIndex = 13
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(314, 82)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 20)
        Me.Label20.Text = "Label20"
        Me.Label20.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 82)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 20)
        Me.Label19.Text = "Label19"
        Me.Label19.TabIndex = 6
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(122, 82)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {218, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {160, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDown1.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(198, 82)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 20)
        Me.Label18.Text = "Label18"
        Me.Label18.TabIndex = 8
        '
        'TBoxName2
        '
        Me.TBoxName2.Location = New System.Drawing.Point(6, 32)
        Me.TBoxName2.MaxLength = 40
        Me.TBoxName2.Name = "TBoxName2"
        Me.TBoxName2.Size = New System.Drawing.Size(220, 44)
        Me.TBoxName2.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox14)
        Me.GroupBox4.Controls.Add(Me.GroupBox18)
        Me.GroupBox4.Controls.Add(Me.GroupBox19)
        Me.GroupBox4.Controls.Add(Me.GroupBox20)
        Me.GroupBox4.Controls.Add(Me.GroupBox21)
        Me.GroupBox4.Controls.Add(Me.groupBox15)
        Me.GroupBox4.Controls.Add(Me.groupBox16)
        Me.GroupBox4.Controls.Add(Me.groupBox17)
        Me.GroupBox4.Controls.Add(Me.ImageImportButton)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 410)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(564, 266)
        Me.GroupBox4.Text = "Images"
        Me.GroupBox4.TabIndex = 3
        '
        'CBoxslot5
        '
        Me.CBoxslot5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBoxslot5.FormattingEnabled = True
        Me.CBoxslot5.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CBoxslot5.Location = New System.Drawing.Point(122, 128)
        Me.CBoxslot5.Name = "CBoxslot5"
        Me.CBoxslot5.Size = New System.Drawing.Size(160, 21)
        Me.CBoxslot5.TabIndex = 9
        '
        'CBoxslot4
        '
        Me.CBoxslot4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBoxslot4.FormattingEnabled = True
        Me.CBoxslot4.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CBoxslot4.Location = New System.Drawing.Point(122, 101)
        Me.CBoxslot4.Name = "CBoxslot4"
        Me.CBoxslot4.Size = New System.Drawing.Size(160, 21)
        Me.CBoxslot4.TabIndex = 7
        '
        'CBoxslot3
        '
        Me.CBoxslot3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBoxslot3.FormattingEnabled = True
        Me.CBoxslot3.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CBoxslot3.Location = New System.Drawing.Point(122, 74)
        Me.CBoxslot3.Name = "CBoxslot3"
        Me.CBoxslot3.Size = New System.Drawing.Size(160, 21)
        Me.CBoxslot3.TabIndex = 5
        '
        'CBoxslot2
        '
        Me.CBoxslot2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBoxslot2.FormattingEnabled = True
        Me.CBoxslot2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CBoxslot2.Location = New System.Drawing.Point(122, 47)
        Me.CBoxslot2.Name = "CBoxslot2"
        Me.CBoxslot2.Size = New System.Drawing.Size(160, 21)
        Me.CBoxslot2.TabIndex = 3
        '
        'CBoxslot1
        '
        Me.CBoxslot1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBoxslot1.FormattingEnabled = True
        Me.CBoxslot1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CBoxslot1.Location = New System.Drawing.Point(122, 20)
        Me.CBoxslot1.Name = "CBoxslot1"
        Me.CBoxslot1.Size = New System.Drawing.Size(160, 21)
        Me.CBoxslot1.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(6, 101)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 20)
        Me.Label29.Text = "Label29"
        Me.Label29.TabIndex = 6
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 74)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 20)
        Me.Label28.Text = "Label28"
        Me.Label28.TabIndex = 4
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 47)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 20)
        Me.Label27.Text = "Label27"
        Me.Label27.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 20)
        Me.Label26.Text = "Label26"
        Me.Label26.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TableLayoutPanel14)
        Me.TabPage6.Controls.Add(Me.label42)
        Me.TabPage6.Controls.Add(Me.button4)
        Me.TabPage6.Controls.Add(Me.label38)
        Me.TabPage6.Controls.Add(Me.label108)
        Me.TabPage6.Controls.Add(Me.label109)
        Me.TabPage6.Controls.Add(Me.label110)
        Me.TabPage6.Controls.Add(Me.label111)
        Me.TabPage6.Controls.Add(Me.Label103)
        Me.TabPage6.Controls.Add(Me.Label104)
        Me.TabPage6.Controls.Add(Me.Label105)
        Me.TabPage6.Controls.Add(Me.Label106)
        Me.TabPage6.Controls.Add(Me.Label107)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1110, 722)
        Me.TabPage6.Text = "Stats"
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TabPage6.TabIndex = 1
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Name = "ColumnHeader15"
        Me.ColumnHeader15.Text = "Name"
        Me.ColumnHeader15.Width = 200
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.Controls.Add(Me.Panel198, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.panel176, 1, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Panel197, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.panel177, 1, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.panel196, 0, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.panel178, 1, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.panel195, 0, 3)
        Me.TableLayoutPanel14.Controls.Add(Me.panel179, 1, 3)
        Me.TableLayoutPanel14.Controls.Add(Me.panel194, 0, 4)
        Me.TableLayoutPanel14.Controls.Add(Me.panel181, 1, 4)
        Me.TableLayoutPanel14.Controls.Add(Me.panel193, 0, 5)
        Me.TableLayoutPanel14.Controls.Add(Me.panel182, 1, 5)
        Me.TableLayoutPanel14.Controls.Add(Me.panel192, 0, 6)
        Me.TableLayoutPanel14.Controls.Add(Me.panel183, 1, 6)
        Me.TableLayoutPanel14.Controls.Add(Me.panel191, 0, 7)
        Me.TableLayoutPanel14.Controls.Add(Me.panel184, 1, 7)
        Me.TableLayoutPanel14.Controls.Add(Me.panel190, 0, 8)
        Me.TableLayoutPanel14.Controls.Add(Me.panel185, 1, 8)
        Me.TableLayoutPanel14.Controls.Add(Me.panel189, 0, 9)
        Me.TableLayoutPanel14.Controls.Add(Me.panel186, 1, 9)
        Me.TableLayoutPanel14.Controls.Add(Me.Panel174, 0, 10)
        Me.TableLayoutPanel14.Controls.Add(Me.NumericUpDown82, 1, 10)
        Me.TableLayoutPanel14.Controls.Add(Me.Panel188, 0, 11)
        Me.TableLayoutPanel14.Controls.Add(Me.NumericUpDown83, 1, 11)
        Me.TableLayoutPanel14.Controls.Add(Me.panel180, 0, 12)
        Me.TableLayoutPanel14.Controls.Add(Me.Panel187, 1, 12)
        Me.TableLayoutPanel14.Controls.Add(Me.panel4, 0, 13)
        Me.TableLayoutPanel14.Controls.Add(Me.numericUpDown3, 1, 13)
        Me.TableLayoutPanel14.RowCount = 14
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(522, 812)
        Me.TableLayoutPanel14.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Location = New System.Drawing.Point(6, 682)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(128, 32)
        Me.Panel3.TabIndex = 8
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(6, 6)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(110, 20)
        Me.Label40.Text = "Label40"
        Me.Label40.TabIndex = 0
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(288, 6)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(110, 20)
        Me.Label41.Text = "Label41"
        Me.Label41.TabIndex = 2
        '
        'TrackBar27
        '
        Me.TrackBar27.AutoSize = False
        Me.TrackBar27.Location = New System.Drawing.Point(122, 6)
        Me.TrackBar27.Maximum = 255
        Me.TrackBar27.Minimum = -255
        Me.TrackBar27.Name = "TrackBar27"
        Me.TrackBar27.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar27.TickFrequency = 16
        Me.TrackBar27.TabIndex = 1
        '
        'NumericUpDown83
        '
        Me.NumericUpDown83.Location = New System.Drawing.Point(422, 534)
        Me.NumericUpDown83.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown83.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.NumericUpDown83.Name = "NumericUpDown83"
        Me.NumericUpDown83.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDown83.TabIndex = 23
        '
        'NumericUpDown82
        '
        Me.NumericUpDown82.Location = New System.Drawing.Point(422, 486)
        Me.NumericUpDown82.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown82.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.NumericUpDown82.Name = "NumericUpDown82"
        Me.NumericUpDown82.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDown82.TabIndex = 21
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(6, 6)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(110, 20)
        Me.Label39.Text = "Label39"
        Me.Label39.TabIndex = 0
        '
        'Label119
        '
        Me.Label119.Location = New System.Drawing.Point(6, 6)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(110, 20)
        Me.Label119.Text = "Label119"
        Me.Label119.TabIndex = 0
        '
        'Label120
        '
        Me.Label120.Location = New System.Drawing.Point(122, 6)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(110, 20)
        Me.Label120.Text = "Label120"
        Me.Label120.TabIndex = 1
        '
        'Label121
        '
        Me.Label121.Location = New System.Drawing.Point(6, 32)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(110, 20)
        Me.Label121.Text = "Label121"
        Me.Label121.TabIndex = 2
        '
        'Panel187
        '
        Me.Panel187.Controls.Add(Me.NumericUpDown93)
        Me.Panel187.Location = New System.Drawing.Point(422, 582)
        Me.Panel187.Name = "Panel187"
        Me.Panel187.Size = New System.Drawing.Size(88, 38)
        Me.Panel187.TabIndex = 25
        '
        'NumericUpDown93
        '
        Me.NumericUpDown93.Location = New System.Drawing.Point(6, 6)
        Me.NumericUpDown93.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown93.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.NumericUpDown93.Name = "NumericUpDown93"
        Me.NumericUpDown93.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDown93.TabIndex = 0
        '
        'Panel174
        '
        Me.Panel174.Controls.Add(Me.Label122)
        Me.Panel174.Controls.Add(Me.TrackBar25)
        Me.Panel174.Controls.Add(Me.Label101)
        Me.Panel174.Location = New System.Drawing.Point(6, 486)
        Me.Panel174.Name = "Panel174"
        Me.Panel174.Size = New System.Drawing.Size(410, 48)
        Me.Panel174.TabIndex = 20
        '
        'Label122
        '
        Me.Label122.Location = New System.Drawing.Point(6, 6)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(110, 20)
        Me.Label122.Text = "Label122"
        Me.Label122.TabIndex = 0
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(288, 6)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(110, 20)
        Me.Label101.Text = "Label101"
        Me.Label101.TabIndex = 2
        '
        'TrackBar25
        '
        Me.TrackBar25.AutoSize = False
        Me.TrackBar25.Location = New System.Drawing.Point(122, 6)
        Me.TrackBar25.Maximum = 255
        Me.TrackBar25.Minimum = -255
        Me.TrackBar25.Name = "TrackBar25"
        Me.TrackBar25.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar25.TickFrequency = 16
        Me.TrackBar25.TabIndex = 1
        '
        'Panel188
        '
        Me.Panel188.Controls.Add(Me.Label134)
        Me.Panel188.Controls.Add(Me.TrackBar26)
        Me.Panel188.Controls.Add(Me.Label123)
        Me.Panel188.Location = New System.Drawing.Point(6, 534)
        Me.Panel188.Name = "Panel188"
        Me.Panel188.Size = New System.Drawing.Size(410, 48)
        Me.Panel188.TabIndex = 22
        '
        'Label134
        '
        Me.Label134.Location = New System.Drawing.Point(6, 6)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(110, 20)
        Me.Label134.Text = "Label134"
        Me.Label134.TabIndex = 0
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(288, 6)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(110, 20)
        Me.Label123.Text = "Label123"
        Me.Label123.TabIndex = 2
        '
        'TrackBar26
        '
        Me.TrackBar26.AutoSize = False
        Me.TrackBar26.Location = New System.Drawing.Point(122, 6)
        Me.TrackBar26.Maximum = 255
        Me.TrackBar26.Minimum = -255
        Me.TrackBar26.Name = "TrackBar26"
        Me.TrackBar26.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar26.TickFrequency = 16
        Me.TrackBar26.TabIndex = 1
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(238, 824)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(110, 20)
        Me.Label103.Text = "Label103"
        Me.Label103.TabIndex = 8
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(354, 824)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(110, 20)
        Me.Label104.Text = "Label104"
        Me.Label104.TabIndex = 9
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(470, 824)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(110, 20)
        Me.Label105.Text = "Label105"
        Me.Label105.TabIndex = 10
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(586, 824)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(110, 20)
        Me.Label106.Text = "Label106"
        Me.Label106.TabIndex = 11
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(702, 824)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(110, 20)
        Me.Label107.Text = "Label107"
        Me.Label107.TabIndex = 12
        '
        'Panel198
        '
        Me.Panel198.Controls.Add(Me.Label144)
        Me.Panel198.Controls.Add(Me.TrackBar15)
        Me.Panel198.Controls.Add(Me.Label133)
        Me.Panel198.Location = New System.Drawing.Point(6, 6)
        Me.Panel198.Name = "Panel198"
        Me.Panel198.Size = New System.Drawing.Size(410, 48)
        Me.Panel198.TabIndex = 0
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(6, 6)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(110, 20)
        Me.Label144.Text = "Label144"
        Me.Label144.TabIndex = 0
        '
        'Label133
        '
        Me.Label133.Location = New System.Drawing.Point(288, 6)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(110, 20)
        Me.Label133.Text = "Label133"
        Me.Label133.TabIndex = 2
        '
        'TrackBar15
        '
        Me.TrackBar15.AutoSize = False
        Me.TrackBar15.Location = New System.Drawing.Point(122, 6)
        Me.TrackBar15.Maximum = 255
        Me.TrackBar15.Minimum = -255
        Me.TrackBar15.Name = "TrackBar15"
        Me.TrackBar15.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar15.TickFrequency = 16
        Me.TrackBar15.TabIndex = 1
        '
        'Panel197
        '
        Me.Panel197.Controls.Add(Me.Label143)
        Me.Panel197.Controls.Add(Me.TrackBar16)
        Me.Panel197.Controls.Add(Me.Label132)
        Me.Panel197.Location = New System.Drawing.Point(6, 54)
        Me.Panel197.Name = "Panel197"
        Me.Panel197.Size = New System.Drawing.Size(410, 48)
        Me.Panel197.TabIndex = 2
        '
        'Label143
        '
        Me.Label143.Location = New System.Drawing.Point(6, 6)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(110, 20)
        Me.Label143.Text = "Label143"
        Me.Label143.TabIndex = 0
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(288, 6)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(110, 20)
        Me.Label132.Text = "Label132"
        Me.Label132.TabIndex = 2
        '
        'TrackBar16
        '
        Me.TrackBar16.AutoSize = False
        Me.TrackBar16.Location = New System.Drawing.Point(122, 6)
        Me.TrackBar16.Maximum = 255
        Me.TrackBar16.Minimum = -255
        Me.TrackBar16.Name = "TrackBar16"
        Me.TrackBar16.Size = New System.Drawing.Size(160, 30)
        Me.TrackBar16.TickFrequency = 16
        Me.TrackBar16.TabIndex = 1
        '
        'ComboBoxriv4
        '
        Me.ComboBoxriv4.FormattingEnabled = True
        Me.ComboBoxriv4.Location = New System.Drawing.Point(122, 87)
        Me.ComboBoxriv4.Name = "ComboBoxriv4"
        Me.ComboBoxriv4.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxriv4.TabIndex = 7
        '
        'ComboBoxriv3
        '
        Me.ComboBoxriv3.FormattingEnabled = True
        Me.ComboBoxriv3.Location = New System.Drawing.Point(122, 60)
        Me.ComboBoxriv3.Name = "ComboBoxriv3"
        Me.ComboBoxriv3.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxriv3.TabIndex = 5
        '
        'ComboBoxriv2
        '
        Me.ComboBoxriv2.FormattingEnabled = True
        Me.ComboBoxriv2.Location = New System.Drawing.Point(122, 33)
        Me.ComboBoxriv2.Name = "ComboBoxriv2"
        Me.ComboBoxriv2.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxriv2.TabIndex = 3
        '
        'ComboBoxriv1
        '
        Me.ComboBoxriv1.FormattingEnabled = True
        Me.ComboBoxriv1.Location = New System.Drawing.Point(122, 6)
        Me.ComboBoxriv1.Name = "ComboBoxriv1"
        Me.ComboBoxriv1.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxriv1.TabIndex = 1
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(6, 114)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(110, 20)
        Me.Label49.Text = "Label49"
        Me.Label49.TabIndex = 8
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(6, 87)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(110, 20)
        Me.Label48.Text = "Label48"
        Me.Label48.TabIndex = 6
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(6, 60)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(110, 20)
        Me.Label47.Text = "Label47"
        Me.Label47.TabIndex = 4
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(6, 33)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(110, 20)
        Me.Label46.Text = "Label46"
        Me.Label46.TabIndex = 2
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(6, 6)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(110, 20)
        Me.Label45.Text = "Label45"
        Me.Label45.TabIndex = 0
        '
        'ComboBoxriv5
        '
        Me.ComboBoxriv5.FormattingEnabled = True
        Me.ComboBoxriv5.Location = New System.Drawing.Point(122, 114)
        Me.ComboBoxriv5.Name = "ComboBoxriv5"
        Me.ComboBoxriv5.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxriv5.TabIndex = 9
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(172, 356)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox4.Text = "CheckBox4"
        Me.CheckBox4.TabIndex = 25
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(172, 20)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox17.Text = "CheckBox17"
        Me.CheckBox17.TabIndex = 1
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(172, 48)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox18.Text = "CheckBox18"
        Me.CheckBox18.TabIndex = 3
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(172, 76)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox19.Text = "CheckBox19"
        Me.CheckBox19.TabIndex = 5
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(172, 104)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox20.Text = "CheckBox20"
        Me.CheckBox20.TabIndex = 7
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(172, 132)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox21.Text = "CheckBox21"
        Me.CheckBox21.TabIndex = 9
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(172, 160)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox22.Text = "CheckBox22"
        Me.CheckBox22.TabIndex = 11
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(172, 188)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox23.Text = "CheckBox23"
        Me.CheckBox23.TabIndex = 13
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(172, 216)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox24.Text = "CheckBox24"
        Me.CheckBox24.TabIndex = 15
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(172, 244)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox25.Text = "CheckBox25"
        Me.CheckBox25.TabIndex = 17
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(172, 272)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox26.Text = "CheckBox26"
        Me.CheckBox26.TabIndex = 19
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(172, 300)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox27.Text = "CheckBox27"
        Me.CheckBox27.TabIndex = 21
        '
        'CheckBox28
        '
        Me.CheckBox28.Location = New System.Drawing.Point(172, 328)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox28.Text = "CheckBox28"
        Me.CheckBox28.TabIndex = 23
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(6, 328)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox16.Text = "CheckBox16"
        Me.CheckBox16.TabIndex = 22
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(6, 300)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox15.Text = "CheckBox15"
        Me.CheckBox15.TabIndex = 20
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(6, 272)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox14.Text = "CheckBox14"
        Me.CheckBox14.TabIndex = 18
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(6, 244)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox13.Text = "CheckBox13"
        Me.CheckBox13.TabIndex = 16
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(6, 216)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox12.Text = "CheckBox12"
        Me.CheckBox12.TabIndex = 14
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(6, 188)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox11.Text = "CheckBox11"
        Me.CheckBox11.TabIndex = 12
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(6, 160)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox10.Text = "CheckBox10"
        Me.CheckBox10.TabIndex = 10
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(6, 132)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox9.Text = "CheckBox9"
        Me.CheckBox9.TabIndex = 8
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(6, 104)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox8.Text = "CheckBox8"
        Me.CheckBox8.TabIndex = 6
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(6, 76)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox7.Text = "CheckBox7"
        Me.CheckBox7.TabIndex = 4
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(6, 48)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox6.Text = "CheckBox6"
        Me.CheckBox6.TabIndex = 2
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(6, 20)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox5.Text = "CheckBox5"
        Me.CheckBox5.TabIndex = 0
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(172, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(110, 20)
        Me.Label55.Text = "Label55"
        Me.Label55.TabIndex = 1
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox2)
        Me.TabPage8.Controls.Add(Me.panel5)
        Me.TabPage8.Controls.Add(Me.GroupBox3)
        Me.TabPage8.Controls.Add(Me.GroupBox4)
        Me.TabPage8.Controls.Add(Me.groupBox6)
        Me.TabPage8.Controls.Add(Me.groupBox7)
        Me.TabPage8.Controls.Add(Me.RadioButton10)
        Me.TabPage8.Controls.Add(Me.RadioButton11)
        Me.TabPage8.Controls.Add(Me.Panel3)
        Me.TabPage8.Controls.Add(Me.panel12)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1112, 746)
        Me.TabPage8.Text = "Slots"
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.TabPage8.TabIndex = 4
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(580, 6)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 25)
        Me.Button8.Text = "Apply"
        Me.Button8.Enabled = False
        Me.Button8.TabIndex = 4
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox12.Text = "GroupBox12"
        Me.GroupBox12.TabIndex = 0
        '
        'OpenSavedataPs3ToolStripMenuItem
        '
        Me.OpenSavedataPs3ToolStripMenuItem.Name = "OpenSavedataPs3ToolStripMenuItem"
        Me.OpenSavedataPs3ToolStripMenuItem.Text = "Open data"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.CheckBox30)
        Me.GroupBox14.Controls.Add(Me.CheckBox31)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(178, 76)
        Me.GroupBox14.Text = "GroupBox14"
        Me.GroupBox14.TabIndex = 0
        '
        'CheckBox30
        '
        Me.CheckBox30.Location = New System.Drawing.Point(6, 20)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox30.Text = "CheckBox30"
        Me.CheckBox30.TabIndex = 0
        '
        'CheckBox31
        '
        Me.CheckBox31.Location = New System.Drawing.Point(6, 48)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox31.Text = "CheckBox31"
        Me.CheckBox31.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.ComboBoxriv1)
        Me.Panel7.Controls.Add(Me.Label46)
        Me.Panel7.Controls.Add(Me.ComboBoxriv2)
        Me.Panel7.Controls.Add(Me.Label47)
        Me.Panel7.Controls.Add(Me.ComboBoxriv3)
        Me.Panel7.Controls.Add(Me.Label48)
        Me.Panel7.Controls.Add(Me.ComboBoxriv4)
        Me.Panel7.Controls.Add(Me.Label49)
        Me.Panel7.Controls.Add(Me.ComboBoxriv5)
        Me.Panel7.Location = New System.Drawing.Point(306, 738)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(294, 147)
        Me.Panel7.TabIndex = 5
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.CheckBox40)
        Me.GroupBox18.Controls.Add(Me.CheckBox41)
        Me.GroupBox18.Location = New System.Drawing.Point(190, 20)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(178, 76)
        Me.GroupBox18.Text = "GroupBox18"
        Me.GroupBox18.TabIndex = 1
        '
        'CheckBox40
        '
        Me.CheckBox40.Location = New System.Drawing.Point(6, 20)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox40.Text = "CheckBox40"
        Me.CheckBox40.TabIndex = 0
        '
        'CheckBox41
        '
        Me.CheckBox41.Location = New System.Drawing.Point(6, 48)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox41.Text = "CheckBox41"
        Me.CheckBox41.TabIndex = 1
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.CheckBox42)
        Me.GroupBox19.Controls.Add(Me.CheckBox43)
        Me.GroupBox19.Location = New System.Drawing.Point(374, 20)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(178, 76)
        Me.GroupBox19.Text = "GroupBox19"
        Me.GroupBox19.TabIndex = 2
        '
        'CheckBox42
        '
        Me.CheckBox42.Location = New System.Drawing.Point(6, 20)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox42.Text = "CheckBox42"
        Me.CheckBox42.TabIndex = 0
        '
        'CheckBox43
        '
        Me.CheckBox43.Location = New System.Drawing.Point(6, 48)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox43.Text = "CheckBox43"
        Me.CheckBox43.TabIndex = 1
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.CheckBox44)
        Me.GroupBox20.Controls.Add(Me.CheckBox45)
        Me.GroupBox20.Location = New System.Drawing.Point(6, 102)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(178, 76)
        Me.GroupBox20.Text = "GroupBox20"
        Me.GroupBox20.TabIndex = 3
        '
        'CheckBox44
        '
        Me.CheckBox44.Location = New System.Drawing.Point(6, 20)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox44.Text = "CheckBox44"
        Me.CheckBox44.TabIndex = 0
        '
        'CheckBox45
        '
        Me.CheckBox45.Location = New System.Drawing.Point(6, 48)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox45.Text = "CheckBox45"
        Me.CheckBox45.TabIndex = 1
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.CheckBox32)
        Me.GroupBox21.Controls.Add(Me.CheckBox33)
        Me.GroupBox21.Location = New System.Drawing.Point(190, 102)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(178, 76)
        Me.GroupBox21.Text = "GroupBox21"
        Me.GroupBox21.TabIndex = 4
        '
        'CheckBox32
        '
        Me.CheckBox32.Location = New System.Drawing.Point(6, 20)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox32.Text = "CheckBox32"
        Me.CheckBox32.TabIndex = 0
        '
        'CheckBox33
        '
        Me.CheckBox33.Location = New System.Drawing.Point(6, 48)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox33.Text = "CheckBox33"
        Me.CheckBox33.TabIndex = 1
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(686, 6)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 25)
        Me.Button13.Text = "Button13"
        Me.Button13.TabIndex = 5
        '
        'Updatename
        '
        Me.Updatename.Location = New System.Drawing.Point(6, 20)
        Me.Updatename.Name = "Updatename"
        Me.Updatename.Size = New System.Drawing.Size(160, 20)
        Me.Updatename.TabIndex = 0
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(288, 20)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(110, 20)
        Me.Label56.Text = "Label56"
        Me.Label56.TabIndex = 2
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.ListView9)
        Me.GroupBox25.Location = New System.Drawing.Point(662, 6)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(418, 246)
        Me.GroupBox25.Text = "Slots"
        Me.GroupBox25.TabIndex = 2
        '
        'ListView9
        '
        Me.ListView9.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader27, Me.ColumnHeader28})
        Me.ListView9.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView9.FullRowSelect = True
        Me.ListView9.HideSelection = False
        Me.ListView9.UseCompatibleStateImageBehavior = False
        Me.ListView9.View = System.Windows.Forms.View.Details
        Me.ListView9.Location = New System.Drawing.Point(6, 20)
        Me.ListView9.MultiSelect = False
        Me.ListView9.Name = "ListView9"
        Me.ListView9.Size = New System.Drawing.Size(400, 220)
        Me.ListView9.TabIndex = 0
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Name = "ColumnHeader27"
        Me.ColumnHeader27.Text = "#"
        Me.ColumnHeader27.Width = 60
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Name = "ColumnHeader28"
        Me.ColumnHeader28.Text = "Name"
        Me.ColumnHeader28.Width = 200
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.RadioButton8)
        Me.GroupBox23.Controls.Add(Me.RadioButton9)
        Me.GroupBox23.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(284, 48)
        Me.GroupBox23.Text = "Mode"
        Me.GroupBox23.TabIndex = 0
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(6, 20)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(130, 22)
        Me.RadioButton8.Text = "RadioButton8"
        Me.RadioButton8.Checked = True
        Me.RadioButton8.TabIndex = 0
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(142, 20)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(130, 22)
        Me.RadioButton9.Text = "RadioButton9"
        Me.RadioButton9.TabIndex = 1
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label58)
        Me.GroupBox24.Controls.Add(Me.Label60)
        Me.GroupBox24.Controls.Add(Me.Label61)
        Me.GroupBox24.Controls.Add(Me.Label62)
        Me.GroupBox24.Controls.Add(Me.Label63)
        Me.GroupBox24.Controls.Add(Me.Label64)
        Me.GroupBox24.Controls.Add(Me.Label65)
        Me.GroupBox24.Controls.Add(Me.Button14)
        Me.GroupBox24.Controls.Add(Me.Button15)
        Me.GroupBox24.Controls.Add(Me.Button16)
        Me.GroupBox24.Location = New System.Drawing.Point(296, 6)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(360, 134)
        Me.GroupBox24.Text = "Files"
        Me.GroupBox24.TabIndex = 1
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(6, 72)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(110, 20)
        Me.Label65.Text = "Label65"
        Me.Label65.TabIndex = 6
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(238, 46)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(110, 20)
        Me.Label64.Text = "Label64"
        Me.Label64.TabIndex = 5
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(122, 46)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(110, 20)
        Me.Label63.Text = "Label63"
        Me.Label63.TabIndex = 4
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(6, 46)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(110, 20)
        Me.Label62.Text = "Label62"
        Me.Label62.TabIndex = 3
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(6, 103)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(100, 25)
        Me.Button16.Text = "Button16"
        Me.Button16.TabIndex = 9
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(6, 20)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(110, 20)
        Me.Label58.Text = "Label58"
        Me.Label58.TabIndex = 0
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(238, 20)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(110, 20)
        Me.Label61.Text = "Label61"
        Me.Label61.TabIndex = 2
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(122, 72)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(100, 25)
        Me.Button14.Text = "Button14"
        Me.Button14.TabIndex = 7
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(228, 72)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(100, 25)
        Me.Button15.Text = "Button15"
        Me.Button15.TabIndex = 8
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(122, 20)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(110, 20)
        Me.Label60.Text = "Label60"
        Me.Label60.TabIndex = 1
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(112, 246)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 25)
        Me.Button17.Text = "Import"
        Me.Button17.TabIndex = 10
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.GroupBox23)
        Me.TabPage10.Controls.Add(Me.GroupBox24)
        Me.TabPage10.Controls.Add(Me.GroupBox25)
        Me.TabPage10.Controls.Add(Me.GroupBox27)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1092, 569)
        Me.TabPage10.Text = "Roster"
        Me.TabPage10.AutoScroll = True
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.TabPage10.TabIndex = 6
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(688, 6)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(100, 25)
        Me.Button19.Text = "Button19"
        Me.Button19.TabIndex = 3
        '
        'FolderBrowseButton
        '
        Me.FolderBrowseButton.Location = New System.Drawing.Point(218, 274)
        Me.FolderBrowseButton.Name = "FolderBrowseButton"
        Me.FolderBrowseButton.Size = New System.Drawing.Size(90, 25)
        Me.FolderBrowseButton.Text = "Browse"
        '
        'DataFolderBrowseButton
        '
        Me.DataFolderBrowseButton.Location = New System.Drawing.Point(314, 274)
        Me.DataFolderBrowseButton.Name = "DataFolderBrowseButton"
        Me.DataFolderBrowseButton.Size = New System.Drawing.Size(90, 25)
        Me.DataFolderBrowseButton.Text = "Browse data"
        '
        'ImageImportButton
        '
        Me.ImageImportButton.Location = New System.Drawing.Point(374, 190)
        Me.ImageImportButton.Name = "ImageImportButton"
        Me.ImageImportButton.Size = New System.Drawing.Size(100, 25)
        Me.ImageImportButton.Text = "Import"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.listView8)
        Me.GroupBox27.Controls.Add(Me.textBox2)
        Me.GroupBox27.Controls.Add(Me.checkBox29)
        Me.GroupBox27.Controls.Add(Me.button9)
        Me.GroupBox27.Controls.Add(Me.button10)
        Me.GroupBox27.Controls.Add(Me.FolderBrowseButton)
        Me.GroupBox27.Controls.Add(Me.DataFolderBrowseButton)
        Me.GroupBox27.Location = New System.Drawing.Point(6, 258)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(418, 305)
        Me.GroupBox27.Text = "Folder"
        Me.GroupBox27.TabIndex = 3
        '
        'ListView11
        '
        Me.ListView11.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader31, Me.ColumnHeader32, Me.columnHeader10})
        Me.ListView11.FullRowSelect = True
        Me.ListView11.HideSelection = False
        Me.ListView11.UseCompatibleStateImageBehavior = False
        Me.ListView11.View = System.Windows.Forms.View.Details
        Me.ListView11.Location = New System.Drawing.Point(6, 65)
        Me.ListView11.MultiSelect = False
        Me.ListView11.Name = "ListView11"
        Me.ListView11.Size = New System.Drawing.Size(400, 220)
        Me.ListView11.Visible = False
        Me.ListView11.TabIndex = 7
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Name = "ColumnHeader31"
        Me.ColumnHeader31.Text = "#"
        Me.ColumnHeader31.Width = 60
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Name = "ColumnHeader32"
        Me.ColumnHeader32.Text = "Id"
        Me.ColumnHeader32.Width = 60
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(6, 37)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(100, 25)
        Me.Button18.Text = "Button18"
        Me.Button18.TabIndex = 8
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(834, 410)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(130, 22)
        Me.RadioButton10.Text = "RadioButton10"
        Me.RadioButton10.TabIndex = 6
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(970, 410)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(130, 22)
        Me.RadioButton11.Text = "RadioButton11"
        Me.RadioButton11.Checked = True
        Me.RadioButton11.TabIndex = 7
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.CheckBox5)
        Me.GroupBox26.Controls.Add(Me.CheckBox17)
        Me.GroupBox26.Controls.Add(Me.CheckBox6)
        Me.GroupBox26.Controls.Add(Me.CheckBox18)
        Me.GroupBox26.Controls.Add(Me.CheckBox7)
        Me.GroupBox26.Controls.Add(Me.CheckBox19)
        Me.GroupBox26.Controls.Add(Me.CheckBox8)
        Me.GroupBox26.Controls.Add(Me.CheckBox20)
        Me.GroupBox26.Controls.Add(Me.CheckBox9)
        Me.GroupBox26.Controls.Add(Me.CheckBox21)
        Me.GroupBox26.Controls.Add(Me.CheckBox10)
        Me.GroupBox26.Controls.Add(Me.CheckBox22)
        Me.GroupBox26.Controls.Add(Me.CheckBox11)
        Me.GroupBox26.Controls.Add(Me.CheckBox23)
        Me.GroupBox26.Controls.Add(Me.CheckBox12)
        Me.GroupBox26.Controls.Add(Me.CheckBox24)
        Me.GroupBox26.Controls.Add(Me.CheckBox13)
        Me.GroupBox26.Controls.Add(Me.CheckBox25)
        Me.GroupBox26.Controls.Add(Me.CheckBox14)
        Me.GroupBox26.Controls.Add(Me.CheckBox26)
        Me.GroupBox26.Controls.Add(Me.CheckBox15)
        Me.GroupBox26.Controls.Add(Me.CheckBox27)
        Me.GroupBox26.Controls.Add(Me.CheckBox16)
        Me.GroupBox26.Controls.Add(Me.CheckBox28)
        Me.GroupBox26.Controls.Add(Me.CheckJ)
        Me.GroupBox26.Controls.Add(Me.CheckBox4)
        Me.GroupBox26.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(344, 390)
        Me.GroupBox26.Text = "Flags"
        Me.GroupBox26.TabIndex = 0
        '
        'ListView10
        '
        Me.ListView10.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader29, Me.ColumnHeader30})
        Me.ListView10.CheckBoxes = True
        Me.ListView10.FullRowSelect = True
        Me.ListView10.HideSelection = False
        Me.ListView10.UseCompatibleStateImageBehavior = False
        Me.ListView10.View = System.Windows.Forms.View.Details
        Me.ListView10.Location = New System.Drawing.Point(6, 65)
        Me.ListView10.MultiSelect = False
        Me.ListView10.Name = "ListView10"
        Me.ListView10.Size = New System.Drawing.Size(400, 220)
        Me.ListView10.Visible = False
        Me.ListView10.TabIndex = 6
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Name = "ColumnHeader29"
        Me.ColumnHeader29.Text = "#"
        Me.ColumnHeader29.Width = 60
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Name = "ColumnHeader30"
        Me.ColumnHeader30.Text = "Name"
        Me.ColumnHeader30.Width = 200
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InjectXbox360ArenaToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        '
        'InjectXbox360ArenaToolStripMenuItem
        '
        Me.InjectXbox360ArenaToolStripMenuItem.Name = "InjectXbox360ArenaToolStripMenuItem"
        Me.InjectXbox360ArenaToolStripMenuItem.Text = "Inject"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(6, 20)
        Me.TextBox3.MaxLength = 30
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(160, 20)
        Me.TextBox3.TabIndex = 0
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.RadioButton12)
        Me.GroupBox28.Controls.Add(Me.RadioButton13)
        Me.GroupBox28.Location = New System.Drawing.Point(6, 289)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(284, 48)
        Me.GroupBox28.Text = "GroupBox28"
        Me.GroupBox28.TabIndex = 6
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(6, 20)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(130, 22)
        Me.RadioButton12.Text = "RadioButton12"
        Me.RadioButton12.TabIndex = 0
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(142, 20)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(130, 22)
        Me.RadioButton13.Text = "RadioButton13"
        Me.RadioButton13.Checked = True
        Me.RadioButton13.TabIndex = 1
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Label66)
        Me.GroupBox29.Controls.Add(Me.Label67)
        Me.GroupBox29.Controls.Add(Me.Label68)
        Me.GroupBox29.Controls.Add(Me.Label69)
        Me.GroupBox29.Controls.Add(Me.Label70)
        Me.GroupBox29.Controls.Add(Me.Label71)
        Me.GroupBox29.Controls.Add(Me.Label72)
        Me.GroupBox29.Controls.Add(Me.Button20)
        Me.GroupBox29.Controls.Add(Me.Button21)
        Me.GroupBox29.Controls.Add(Me.Button22)
        Me.GroupBox29.Location = New System.Drawing.Point(296, 289)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(360, 134)
        Me.GroupBox29.Text = "GroupBox29"
        Me.GroupBox29.TabIndex = 7
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(6, 20)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(110, 20)
        Me.Label66.Text = "Label66"
        Me.Label66.TabIndex = 0
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(122, 20)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(110, 20)
        Me.Label67.Text = "Label67"
        Me.Label67.TabIndex = 1
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(238, 20)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(110, 20)
        Me.Label68.Text = "Label68"
        Me.Label68.TabIndex = 2
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(6, 46)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(110, 20)
        Me.Label69.Text = "Label69"
        Me.Label69.TabIndex = 3
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(122, 72)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(100, 25)
        Me.Button20.Text = "Button20"
        Me.Button20.TabIndex = 7
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(122, 46)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(110, 20)
        Me.Label70.Text = "Label70"
        Me.Label70.TabIndex = 4
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(238, 46)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(110, 20)
        Me.Label71.Text = "Label71"
        Me.Label71.TabIndex = 5
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(228, 72)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(100, 25)
        Me.Button21.Text = "Button21"
        Me.Button21.TabIndex = 8
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(6, 103)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(100, 25)
        Me.Button22.Text = "Button22"
        Me.Button22.TabIndex = 9
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(6, 72)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(110, 20)
        Me.Label72.Text = "Label72"
        Me.Label72.TabIndex = 6
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.ListView12)
        Me.GroupBox30.Location = New System.Drawing.Point(702, 6)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(418, 246)
        Me.GroupBox30.Text = "GroupBox30"
        Me.GroupBox30.Visible = False
        Me.GroupBox30.TabIndex = 5
        '
        'ListView12
        '
        Me.ListView12.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader33, Me.ColumnHeader34})
        Me.ListView12.FullRowSelect = True
        Me.ListView12.HideSelection = False
        Me.ListView12.UseCompatibleStateImageBehavior = False
        Me.ListView12.View = System.Windows.Forms.View.Details
        Me.ListView12.Location = New System.Drawing.Point(6, 20)
        Me.ListView12.MultiSelect = False
        Me.ListView12.Name = "ListView12"
        Me.ListView12.Size = New System.Drawing.Size(400, 220)
        Me.ListView12.TabIndex = 0
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Name = "ColumnHeader33"
        Me.ColumnHeader33.Text = "#"
        Me.ColumnHeader33.Width = 60
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Name = "ColumnHeader34"
        Me.ColumnHeader34.Text = "Name"
        Me.ColumnHeader34.Width = 200
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(6, 46)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(100, 25)
        Me.Button23.Text = "Button23"
        Me.Button23.TabIndex = 3
        '
        'label25
        '
        Me.label25.Location = New System.Drawing.Point(6, 182)
        Me.label25.Name = "label25"
        Me.label25.Size = New System.Drawing.Size(110, 20)
        Me.label25.Text = "label25"
        Me.label25.TabIndex = 12
        '
        'label24
        '
        Me.label24.Location = New System.Drawing.Point(6, 155)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(110, 20)
        Me.label24.Text = "label24"
        Me.label24.TabIndex = 10
        '
        'label23
        '
        Me.label23.Location = New System.Drawing.Point(6, 128)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(110, 20)
        Me.label23.Text = "label23"
        Me.label23.TabIndex = 8
        '
        'cBoxslot7
        '
        Me.cBoxslot7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cBoxslot7.FormattingEnabled = True
        Me.cBoxslot7.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cBoxslot7.Location = New System.Drawing.Point(122, 182)
        Me.cBoxslot7.Name = "cBoxslot7"
        Me.cBoxslot7.Size = New System.Drawing.Size(160, 21)
        Me.cBoxslot7.TabIndex = 13
        '
        'cBoxslot6
        '
        Me.cBoxslot6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cBoxslot6.FormattingEnabled = True
        Me.cBoxslot6.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cBoxslot6.Location = New System.Drawing.Point(122, 155)
        Me.cBoxslot6.Name = "cBoxslot6"
        Me.cBoxslot6.Size = New System.Drawing.Size(160, 21)
        Me.cBoxslot6.TabIndex = 11
        '
        'groupBox5
        '
        Me.groupBox5.Controls.Add(Me.label30)
        Me.groupBox5.Controls.Add(Me.tBarHEAD)
        Me.groupBox5.Controls.Add(Me.cfProgressBarHEAD)
        Me.groupBox5.Controls.Add(Me.label34)
        Me.groupBox5.Controls.Add(Me.label31)
        Me.groupBox5.Controls.Add(Me.tBarBODY)
        Me.groupBox5.Controls.Add(Me.cfProgressBarBODY)
        Me.groupBox5.Controls.Add(Me.label35)
        Me.groupBox5.Controls.Add(Me.label32)
        Me.groupBox5.Controls.Add(Me.tBarARM)
        Me.groupBox5.Controls.Add(Me.cfProgressBarARM)
        Me.groupBox5.Controls.Add(Me.label36)
        Me.groupBox5.Controls.Add(Me.label33)
        Me.groupBox5.Controls.Add(Me.tBarLEG)
        Me.groupBox5.Controls.Add(Me.cfProgressBarLEG)
        Me.groupBox5.Controls.Add(Me.label37)
        Me.groupBox5.Location = New System.Drawing.Point(532, 542)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(576, 170)
        Me.groupBox5.Text = "Meters"
        Me.groupBox5.TabIndex = 3
        '
        'groupBox6
        '
        Me.groupBox6.Controls.Add(Me.GroupBox12)
        Me.groupBox6.Location = New System.Drawing.Point(6, 410)
        Me.groupBox6.Name = "groupBox6"
        Me.groupBox6.Size = New System.Drawing.Size(218, 86)
        Me.groupBox6.Text = "groupBox6"
        Me.groupBox6.Visible = False
        Me.groupBox6.TabIndex = 4
        '
        'label32
        '
        Me.label32.Location = New System.Drawing.Point(6, 92)
        Me.label32.Name = "label32"
        Me.label32.Size = New System.Drawing.Size(110, 20)
        Me.label32.Text = "label32"
        Me.label32.TabIndex = 8
        '
        'label33
        '
        Me.label33.Location = New System.Drawing.Point(6, 128)
        Me.label33.Name = "label33"
        Me.label33.Size = New System.Drawing.Size(110, 20)
        Me.label33.Text = "label33"
        Me.label33.TabIndex = 12
        '
        'cfProgressBarLEG
        '
        Me.cfProgressBarLEG.Location = New System.Drawing.Point(288, 128)
        Me.cfProgressBarLEG.Name = "cfProgressBarLEG"
        Me.cfProgressBarLEG.Size = New System.Drawing.Size(160, 20)
        Me.cfProgressBarLEG.SetMaximum(127)
        Me.cfProgressBarLEG.TabIndex = 14
        '
        'tBarLEG
        '
        Me.tBarLEG.AutoSize = False
        Me.tBarLEG.Location = New System.Drawing.Point(122, 128)
        Me.tBarLEG.Maximum = 127
        Me.tBarLEG.Minimum = -128
        Me.tBarLEG.Name = "tBarLEG"
        Me.tBarLEG.Size = New System.Drawing.Size(160, 30)
        Me.tBarLEG.TickFrequency = 16
        Me.tBarLEG.TabIndex = 13
        '
        'cfProgressBarARM
        '
        Me.cfProgressBarARM.Location = New System.Drawing.Point(288, 92)
        Me.cfProgressBarARM.Name = "cfProgressBarARM"
        Me.cfProgressBarARM.Size = New System.Drawing.Size(160, 20)
        Me.cfProgressBarARM.SetMaximum(127)
        Me.cfProgressBarARM.TabIndex = 10
        '
        'tBarARM
        '
        Me.tBarARM.AutoSize = False
        Me.tBarARM.Location = New System.Drawing.Point(122, 92)
        Me.tBarARM.Maximum = 127
        Me.tBarARM.Minimum = -128
        Me.tBarARM.Name = "tBarARM"
        Me.tBarARM.Size = New System.Drawing.Size(160, 30)
        Me.tBarARM.TickFrequency = 16
        Me.tBarARM.TabIndex = 9
        '
        'label31
        '
        Me.label31.Location = New System.Drawing.Point(6, 56)
        Me.label31.Name = "label31"
        Me.label31.Size = New System.Drawing.Size(110, 20)
        Me.label31.Text = "label31"
        Me.label31.TabIndex = 4
        '
        'label30
        '
        Me.label30.Location = New System.Drawing.Point(6, 20)
        Me.label30.Name = "label30"
        Me.label30.Size = New System.Drawing.Size(110, 20)
        Me.label30.Text = "label30"
        Me.label30.TabIndex = 0
        '
        'cfProgressBarBODY
        '
        Me.cfProgressBarBODY.Location = New System.Drawing.Point(288, 56)
        Me.cfProgressBarBODY.Name = "cfProgressBarBODY"
        Me.cfProgressBarBODY.Size = New System.Drawing.Size(160, 20)
        Me.cfProgressBarBODY.SetMaximum(127)
        Me.cfProgressBarBODY.TabIndex = 6
        '
        'tBarBODY
        '
        Me.tBarBODY.AutoSize = False
        Me.tBarBODY.Location = New System.Drawing.Point(122, 56)
        Me.tBarBODY.Maximum = 127
        Me.tBarBODY.Minimum = -128
        Me.tBarBODY.Name = "tBarBODY"
        Me.tBarBODY.Size = New System.Drawing.Size(160, 30)
        Me.tBarBODY.TickFrequency = 16
        Me.tBarBODY.TabIndex = 5
        '
        'cfProgressBarHEAD
        '
        Me.cfProgressBarHEAD.Location = New System.Drawing.Point(288, 20)
        Me.cfProgressBarHEAD.Name = "cfProgressBarHEAD"
        Me.cfProgressBarHEAD.Size = New System.Drawing.Size(160, 20)
        Me.cfProgressBarHEAD.SetMaximum(127)
        Me.cfProgressBarHEAD.TabIndex = 2
        '
        'tBarHEAD
        '
        Me.tBarHEAD.AutoSize = False
        Me.tBarHEAD.Location = New System.Drawing.Point(122, 20)
        Me.tBarHEAD.Maximum = 127
        Me.tBarHEAD.Minimum = -128
        Me.tBarHEAD.Name = "tBarHEAD"
        Me.tBarHEAD.Size = New System.Drawing.Size(160, 30)
        Me.tBarHEAD.TickFrequency = 16
        Me.tBarHEAD.TabIndex = 1
        '
        'label37
        '
        Me.label37.Location = New System.Drawing.Point(454, 128)
        Me.label37.Name = "label37"
        Me.label37.Size = New System.Drawing.Size(110, 20)
        Me.label37.Text = "label37"
        Me.label37.TabIndex = 15
        '
        'label36
        '
        Me.label36.Location = New System.Drawing.Point(454, 92)
        Me.label36.Name = "label36"
        Me.label36.Size = New System.Drawing.Size(110, 20)
        Me.label36.Text = "label36"
        Me.label36.TabIndex = 11
        '
        'label35
        '
        Me.label35.Location = New System.Drawing.Point(454, 56)
        Me.label35.Name = "label35"
        Me.label35.Size = New System.Drawing.Size(110, 20)
        Me.label35.Text = "label35"
        Me.label35.TabIndex = 7
        '
        'label34
        '
        Me.label34.Location = New System.Drawing.Point(454, 20)
        Me.label34.Name = "label34"
        Me.label34.Size = New System.Drawing.Size(110, 20)
        Me.label34.Text = "label34"
        Me.label34.TabIndex = 3
        '
        'listView3
        '
        Me.listView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader7, Me.columnHeader9})
        Me.listView3.FullRowSelect = True
        Me.listView3.HideSelection = False
        Me.listView3.UseCompatibleStateImageBehavior = False
        Me.listView3.View = System.Windows.Forms.View.Details
        Me.listView3.Location = New System.Drawing.Point(478, 20)
        Me.listView3.MultiSelect = False
        Me.listView3.Name = "listView3"
        Me.listView3.Size = New System.Drawing.Size(440, 290)
        Me.listView3.TabIndex = 1
        '
        'columnHeader7
        '
        Me.columnHeader7.Name = "columnHeader7"
        Me.columnHeader7.Text = "#"
        Me.columnHeader7.Width = 60
        '
        'columnHeader9
        '
        Me.columnHeader9.Name = "columnHeader9"
        Me.columnHeader9.Text = "Name"
        Me.columnHeader9.Width = 200
        '
        'tabControl2
        '
        Me.tabControl2.Controls.Add(Me.tabPage3)
        Me.tabControl2.Controls.Add(Me.tabPage4)
        Me.tabControl2.Location = New System.Drawing.Point(6, 20)
        Me.tabControl2.Name = "tabControl2"
        Me.tabControl2.Size = New System.Drawing.Size(466, 298)
        Me.tabControl2.TabIndex = 0
        '
        'tabPage3
        '
        Me.tabPage3.Controls.Add(Me.listView5)
        Me.tabPage3.Name = "tabPage3"
        Me.tabPage3.Size = New System.Drawing.Size(458, 272)
        Me.tabPage3.Text = "Targets"
        Me.tabPage3.AutoScroll = True
        Me.tabPage3.UseVisualStyleBackColor = True
        Me.tabPage3.TabIndex = 0
        '
        'tabPage4
        '
        Me.tabPage4.Controls.Add(Me.listView4)
        Me.tabPage4.Name = "tabPage4"
        Me.tabPage4.Size = New System.Drawing.Size(458, 272)
        Me.tabPage4.Text = "Sources"
        Me.tabPage4.AutoScroll = True
        Me.tabPage4.UseVisualStyleBackColor = True
        Me.tabPage4.TabIndex = 1
        '
        'listView5
        '
        Me.listView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader13, Me.columnHeader14})
        Me.listView5.ContextMenuStrip = Me.contextMenuStrip1
        Me.listView5.FullRowSelect = True
        Me.listView5.HideSelection = False
        Me.listView5.UseCompatibleStateImageBehavior = False
        Me.listView5.View = System.Windows.Forms.View.Details
        Me.listView5.Location = New System.Drawing.Point(6, 6)
        Me.listView5.MultiSelect = False
        Me.listView5.Name = "listView5"
        Me.listView5.Size = New System.Drawing.Size(440, 260)
        Me.listView5.TabIndex = 0
        '
        'columnHeader13
        '
        Me.columnHeader13.Name = "columnHeader13"
        Me.columnHeader13.Text = "Id"
        Me.columnHeader13.Width = 60
        '
        'columnHeader14
        '
        Me.columnHeader14.Name = "columnHeader14"
        Me.columnHeader14.Text = "Name"
        Me.columnHeader14.Width = 200
        '
        'listView4
        '
        Me.listView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader11, Me.columnHeader12})
        Me.listView4.FullRowSelect = True
        Me.listView4.HideSelection = False
        Me.listView4.UseCompatibleStateImageBehavior = False
        Me.listView4.View = System.Windows.Forms.View.Details
        Me.listView4.Location = New System.Drawing.Point(6, 6)
        Me.listView4.MultiSelect = False
        Me.listView4.Name = "listView4"
        Me.listView4.Size = New System.Drawing.Size(440, 260)
        Me.listView4.TabIndex = 0
        '
        'columnHeader10
        '
        Me.columnHeader10.Name = "columnHeader10"
        Me.columnHeader10.Text = "Name"
        Me.columnHeader10.Width = 200
        '
        'columnHeader11
        '
        Me.columnHeader11.Name = "columnHeader11"
        Me.columnHeader11.Text = "Id"
        Me.columnHeader11.Width = 60
        '
        'columnHeader12
        '
        Me.columnHeader12.Name = "columnHeader12"
        Me.columnHeader12.Text = "Name"
        Me.columnHeader12.Width = 200
        '
        'groupBox7
        '
        Me.groupBox7.Controls.Add(Me.pictureBox1)
        Me.groupBox7.Controls.Add(Me.button2)
        Me.groupBox7.Location = New System.Drawing.Point(576, 410)
        Me.groupBox7.Name = "groupBox7"
        Me.groupBox7.Size = New System.Drawing.Size(252, 98)
        Me.groupBox7.Text = "groupBox7"
        Me.groupBox7.Visible = False
        Me.groupBox7.TabIndex = 5
        '
        'checkBox2
        '
        Me.checkBox2.Location = New System.Drawing.Point(522, 6)
        Me.checkBox2.Name = "checkBox2"
        Me.checkBox2.Size = New System.Drawing.Size(160, 22)
        Me.checkBox2.Text = "checkBox2"
        Me.checkBox2.TabIndex = 2
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(140, 20)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(100, 25)
        Me.button2.Text = "button2"
        Me.button2.TabIndex = 1
        '
        'checkBox1
        '
        Me.checkBox1.Location = New System.Drawing.Point(356, 6)
        Me.checkBox1.Name = "checkBox1"
        Me.checkBox1.Size = New System.Drawing.Size(160, 22)
        Me.checkBox1.Text = "checkBox1"
        Me.checkBox1.TabIndex = 1
        '
        'pictureBox1
        '
        Me.pictureBox1.Location = New System.Drawing.Point(6, 20)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(128, 72)
        Me.pictureBox1.TabIndex = 0
        '
        'tabPage5
        '
        Me.tabPage5.Controls.Add(Me.tableLayoutPanel10)
        Me.tabPage5.Name = "tabPage5"
        Me.tabPage5.Size = New System.Drawing.Size(520, 324)
        Me.tabPage5.Text = "Brands"
        Me.tabPage5.AutoScroll = True
        Me.tabPage5.UseVisualStyleBackColor = True
        Me.tabPage5.TabIndex = 3
        '
        'tableLayoutPanel10
        '
        Me.tableLayoutPanel10.ColumnCount = 2
        Me.tableLayoutPanel10.Controls.Add(Me.brandListView, 0, 0)
        Me.tableLayoutPanel10.Controls.Add(Me.panel6, 1, 0)
        Me.tableLayoutPanel10.RowCount = 1
        Me.tableLayoutPanel10.Location = New System.Drawing.Point(6, 6)
        Me.tableLayoutPanel10.Name = "tableLayoutPanel10"
        Me.tableLayoutPanel10.Size = New System.Drawing.Size(502, 312)
        Me.tableLayoutPanel10.TabIndex = 0
        '
        'panel6
        '
        Me.panel6.Controls.Add(Me.label57)
        Me.panel6.Controls.Add(Me.brandnameTextBox1)
        Me.panel6.Controls.Add(Me.label59)
        Me.panel6.Controls.Add(Me.brandLogoComboBox1)
        Me.panel6.Controls.Add(Me.logosize)
        Me.panel6.Controls.Add(Me.checkBox3)
        Me.panel6.Controls.Add(Me.button3)
        Me.panel6.Location = New System.Drawing.Point(312, 6)
        Me.panel6.Name = "panel6"
        Me.panel6.Size = New System.Drawing.Size(178, 196)
        Me.panel6.TabIndex = 1
        '
        'label59
        '
        Me.label59.Location = New System.Drawing.Point(6, 58)
        Me.label59.Name = "label59"
        Me.label59.Size = New System.Drawing.Size(110, 20)
        Me.label59.Text = "label59"
        Me.label59.TabIndex = 2
        '
        'label57
        '
        Me.label57.Location = New System.Drawing.Point(6, 6)
        Me.label57.Name = "label57"
        Me.label57.Size = New System.Drawing.Size(110, 20)
        Me.label57.Text = "label57"
        Me.label57.TabIndex = 0
        '
        'brandLogoComboBox1
        '
        Me.brandLogoComboBox1.FormattingEnabled = True
        Me.brandLogoComboBox1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33"})
        Me.brandLogoComboBox1.Location = New System.Drawing.Point(6, 84)
        Me.brandLogoComboBox1.Name = "brandLogoComboBox1"
        Me.brandLogoComboBox1.Size = New System.Drawing.Size(160, 21)
        Me.brandLogoComboBox1.TabIndex = 3
        '
        'button3
        '
        Me.button3.Location = New System.Drawing.Point(6, 165)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(100, 25)
        Me.button3.Text = "button3"
        Me.button3.TabIndex = 6
        '
        'brandnameTextBox1
        '
        Me.brandnameTextBox1.Location = New System.Drawing.Point(6, 32)
        Me.brandnameTextBox1.MaxLength = 17
        Me.brandnameTextBox1.Name = "brandnameTextBox1"
        Me.brandnameTextBox1.Size = New System.Drawing.Size(160, 20)
        Me.brandnameTextBox1.TabIndex = 1
        '
        'brandListView
        '
        Me.brandListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15})
        Me.brandListView.FullRowSelect = True
        Me.brandListView.HideSelection = False
        Me.brandListView.UseCompatibleStateImageBehavior = False
        Me.brandListView.View = System.Windows.Forms.View.Details
        Me.brandListView.Location = New System.Drawing.Point(6, 6)
        Me.brandListView.MultiSelect = False
        Me.brandListView.Name = "brandListView"
        Me.brandListView.Size = New System.Drawing.Size(300, 300)
        Me.brandListView.TabIndex = 0
        '
        'logosize
        '
        Me.logosize.Location = New System.Drawing.Point(6, 111)
        Me.logosize.Name = "logosize"
        Me.logosize.Size = New System.Drawing.Size(160, 20)
        Me.logosize.TabIndex = 4
        '
        'checkBox3
        '
        Me.checkBox3.Location = New System.Drawing.Point(6, 137)
        Me.checkBox3.Name = "checkBox3"
        Me.checkBox3.Size = New System.Drawing.Size(160, 22)
        Me.checkBox3.Text = "checkBox3"
        Me.checkBox3.TabIndex = 5
        '
        'labelOVERALL
        '
        Me.labelOVERALL.Location = New System.Drawing.Point(172, 163)
        Me.labelOVERALL.Name = "labelOVERALL"
        Me.labelOVERALL.Size = New System.Drawing.Size(110, 20)
        Me.labelOVERALL.Text = "0"
        Me.labelOVERALL.TabIndex = 17
        '
        'label38
        '
        Me.label38.Location = New System.Drawing.Point(756, 6)
        Me.label38.Name = "label38"
        Me.label38.Size = New System.Drawing.Size(110, 20)
        Me.label38.Text = "label38"
        Me.label38.TabIndex = 3
        '
        'panel193
        '
        Me.panel193.Controls.Add(Me.label139)
        Me.panel193.Controls.Add(Me.trackBar20)
        Me.panel193.Controls.Add(Me.label128)
        Me.panel193.Location = New System.Drawing.Point(6, 246)
        Me.panel193.Name = "panel193"
        Me.panel193.Size = New System.Drawing.Size(410, 48)
        Me.panel193.TabIndex = 10
        '
        'label139
        '
        Me.label139.Location = New System.Drawing.Point(6, 6)
        Me.label139.Name = "label139"
        Me.label139.Size = New System.Drawing.Size(110, 20)
        Me.label139.Text = "label139"
        Me.label139.TabIndex = 0
        '
        'label128
        '
        Me.label128.Location = New System.Drawing.Point(288, 6)
        Me.label128.Name = "label128"
        Me.label128.Size = New System.Drawing.Size(110, 20)
        Me.label128.Text = "label128"
        Me.label128.TabIndex = 2
        '
        'trackBar20
        '
        Me.trackBar20.AutoSize = False
        Me.trackBar20.Location = New System.Drawing.Point(122, 6)
        Me.trackBar20.Maximum = 255
        Me.trackBar20.Minimum = -255
        Me.trackBar20.Name = "trackBar20"
        Me.trackBar20.Size = New System.Drawing.Size(160, 30)
        Me.trackBar20.TickFrequency = 16
        Me.trackBar20.TabIndex = 1
        '
        'panel192
        '
        Me.panel192.Controls.Add(Me.label138)
        Me.panel192.Controls.Add(Me.trackBar21)
        Me.panel192.Controls.Add(Me.label127)
        Me.panel192.Location = New System.Drawing.Point(6, 294)
        Me.panel192.Name = "panel192"
        Me.panel192.Size = New System.Drawing.Size(410, 48)
        Me.panel192.TabIndex = 12
        '
        'label138
        '
        Me.label138.Location = New System.Drawing.Point(6, 6)
        Me.label138.Name = "label138"
        Me.label138.Size = New System.Drawing.Size(110, 20)
        Me.label138.Text = "label138"
        Me.label138.TabIndex = 0
        '
        'label127
        '
        Me.label127.Location = New System.Drawing.Point(288, 6)
        Me.label127.Name = "label127"
        Me.label127.Size = New System.Drawing.Size(110, 20)
        Me.label127.Text = "label127"
        Me.label127.TabIndex = 2
        '
        'trackBar21
        '
        Me.trackBar21.AutoSize = False
        Me.trackBar21.Location = New System.Drawing.Point(122, 6)
        Me.trackBar21.Maximum = 255
        Me.trackBar21.Minimum = -255
        Me.trackBar21.Name = "trackBar21"
        Me.trackBar21.Size = New System.Drawing.Size(160, 30)
        Me.trackBar21.TickFrequency = 16
        Me.trackBar21.TabIndex = 1
        '
        'panel191
        '
        Me.panel191.Controls.Add(Me.label137)
        Me.panel191.Controls.Add(Me.trackBar22)
        Me.panel191.Controls.Add(Me.label126)
        Me.panel191.Location = New System.Drawing.Point(6, 342)
        Me.panel191.Name = "panel191"
        Me.panel191.Size = New System.Drawing.Size(410, 48)
        Me.panel191.TabIndex = 14
        '
        'label137
        '
        Me.label137.Location = New System.Drawing.Point(6, 6)
        Me.label137.Name = "label137"
        Me.label137.Size = New System.Drawing.Size(110, 20)
        Me.label137.Text = "label137"
        Me.label137.TabIndex = 0
        '
        'label126
        '
        Me.label126.Location = New System.Drawing.Point(288, 6)
        Me.label126.Name = "label126"
        Me.label126.Size = New System.Drawing.Size(110, 20)
        Me.label126.Text = "label126"
        Me.label126.TabIndex = 2
        '
        'trackBar22
        '
        Me.trackBar22.AutoSize = False
        Me.trackBar22.Location = New System.Drawing.Point(122, 6)
        Me.trackBar22.Maximum = 255
        Me.trackBar22.Minimum = -255
        Me.trackBar22.Name = "trackBar22"
        Me.trackBar22.Size = New System.Drawing.Size(160, 30)
        Me.trackBar22.TickFrequency = 16
        Me.trackBar22.TabIndex = 1
        '
        'panel190
        '
        Me.panel190.Controls.Add(Me.label136)
        Me.panel190.Controls.Add(Me.trackBar23)
        Me.panel190.Controls.Add(Me.label125)
        Me.panel190.Location = New System.Drawing.Point(6, 390)
        Me.panel190.Name = "panel190"
        Me.panel190.Size = New System.Drawing.Size(410, 48)
        Me.panel190.TabIndex = 16
        '
        'label136
        '
        Me.label136.Location = New System.Drawing.Point(6, 6)
        Me.label136.Name = "label136"
        Me.label136.Size = New System.Drawing.Size(110, 20)
        Me.label136.Text = "label136"
        Me.label136.TabIndex = 0
        '
        'label125
        '
        Me.label125.Location = New System.Drawing.Point(288, 6)
        Me.label125.Name = "label125"
        Me.label125.Size = New System.Drawing.Size(110, 20)
        Me.label125.Text = "label125"
        Me.label125.TabIndex = 2
        '
        'trackBar23
        '
        Me.trackBar23.AutoSize = False
        Me.trackBar23.Location = New System.Drawing.Point(122, 6)
        Me.trackBar23.Maximum = 255
        Me.trackBar23.Minimum = -255
        Me.trackBar23.Name = "trackBar23"
        Me.trackBar23.Size = New System.Drawing.Size(160, 30)
        Me.trackBar23.TickFrequency = 16
        Me.trackBar23.TabIndex = 1
        '
        'panel189
        '
        Me.panel189.Controls.Add(Me.label135)
        Me.panel189.Controls.Add(Me.trackBar24)
        Me.panel189.Controls.Add(Me.label124)
        Me.panel189.Location = New System.Drawing.Point(6, 438)
        Me.panel189.Name = "panel189"
        Me.panel189.Size = New System.Drawing.Size(410, 48)
        Me.panel189.TabIndex = 18
        '
        'label135
        '
        Me.label135.Location = New System.Drawing.Point(6, 6)
        Me.label135.Name = "label135"
        Me.label135.Size = New System.Drawing.Size(110, 20)
        Me.label135.Text = "label135"
        Me.label135.TabIndex = 0
        '
        'label124
        '
        Me.label124.Location = New System.Drawing.Point(288, 6)
        Me.label124.Name = "label124"
        Me.label124.Size = New System.Drawing.Size(110, 20)
        Me.label124.Text = "label124"
        Me.label124.TabIndex = 2
        '
        'trackBar24
        '
        Me.trackBar24.AutoSize = False
        Me.trackBar24.Location = New System.Drawing.Point(122, 6)
        Me.trackBar24.Maximum = 255
        Me.trackBar24.Minimum = -255
        Me.trackBar24.Name = "trackBar24"
        Me.trackBar24.Size = New System.Drawing.Size(160, 30)
        Me.trackBar24.TickFrequency = 16
        Me.trackBar24.TabIndex = 1
        '
        'panel176
        '
        Me.panel176.Controls.Add(Me.numericUpDown2)
        Me.panel176.Location = New System.Drawing.Point(422, 6)
        Me.panel176.Name = "panel176"
        Me.panel176.Size = New System.Drawing.Size(88, 38)
        Me.panel176.TabIndex = 1
        '
        'numericUpDown2
        '
        Me.numericUpDown2.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown2.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown2.Name = "numericUpDown2"
        Me.numericUpDown2.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown2.TabIndex = 0
        '
        'panel177
        '
        Me.panel177.Controls.Add(Me.numericUpDown84)
        Me.panel177.Location = New System.Drawing.Point(422, 54)
        Me.panel177.Name = "panel177"
        Me.panel177.Size = New System.Drawing.Size(88, 38)
        Me.panel177.TabIndex = 3
        '
        'numericUpDown84
        '
        Me.numericUpDown84.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown84.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown84.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown84.Name = "numericUpDown84"
        Me.numericUpDown84.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown84.TabIndex = 0
        '
        'panel178
        '
        Me.panel178.Controls.Add(Me.numericUpDown85)
        Me.panel178.Location = New System.Drawing.Point(422, 102)
        Me.panel178.Name = "panel178"
        Me.panel178.Size = New System.Drawing.Size(88, 38)
        Me.panel178.TabIndex = 5
        '
        'numericUpDown85
        '
        Me.numericUpDown85.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown85.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown85.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown85.Name = "numericUpDown85"
        Me.numericUpDown85.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown85.TabIndex = 0
        '
        'panel179
        '
        Me.panel179.Controls.Add(Me.numericUpDown86)
        Me.panel179.Location = New System.Drawing.Point(422, 150)
        Me.panel179.Name = "panel179"
        Me.panel179.Size = New System.Drawing.Size(88, 38)
        Me.panel179.TabIndex = 7
        '
        'numericUpDown86
        '
        Me.numericUpDown86.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown86.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown86.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown86.Name = "numericUpDown86"
        Me.numericUpDown86.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown86.TabIndex = 0
        '
        'panel180
        '
        Me.panel180.Controls.Add(Me.Label40)
        Me.panel180.Controls.Add(Me.TrackBar27)
        Me.panel180.Controls.Add(Me.Label41)
        Me.panel180.Location = New System.Drawing.Point(6, 582)
        Me.panel180.Name = "panel180"
        Me.panel180.Size = New System.Drawing.Size(410, 48)
        Me.panel180.TabIndex = 24
        '
        'panel181
        '
        Me.panel181.Controls.Add(Me.numericUpDown87)
        Me.panel181.Location = New System.Drawing.Point(422, 198)
        Me.panel181.Name = "panel181"
        Me.panel181.Size = New System.Drawing.Size(88, 38)
        Me.panel181.TabIndex = 9
        '
        'numericUpDown87
        '
        Me.numericUpDown87.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown87.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown87.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown87.Name = "numericUpDown87"
        Me.numericUpDown87.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown87.TabIndex = 0
        '
        'panel182
        '
        Me.panel182.Controls.Add(Me.numericUpDown88)
        Me.panel182.Location = New System.Drawing.Point(422, 246)
        Me.panel182.Name = "panel182"
        Me.panel182.Size = New System.Drawing.Size(88, 38)
        Me.panel182.TabIndex = 11
        '
        'numericUpDown88
        '
        Me.numericUpDown88.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown88.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown88.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown88.Name = "numericUpDown88"
        Me.numericUpDown88.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown88.TabIndex = 0
        '
        'panel183
        '
        Me.panel183.Controls.Add(Me.numericUpDown89)
        Me.panel183.Location = New System.Drawing.Point(422, 294)
        Me.panel183.Name = "panel183"
        Me.panel183.Size = New System.Drawing.Size(88, 38)
        Me.panel183.TabIndex = 13
        '
        'numericUpDown89
        '
        Me.numericUpDown89.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown89.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown89.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown89.Name = "numericUpDown89"
        Me.numericUpDown89.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown89.TabIndex = 0
        '
        'panel184
        '
        Me.panel184.Controls.Add(Me.numericUpDown90)
        Me.panel184.Location = New System.Drawing.Point(422, 342)
        Me.panel184.Name = "panel184"
        Me.panel184.Size = New System.Drawing.Size(88, 38)
        Me.panel184.TabIndex = 15
        '
        'numericUpDown90
        '
        Me.numericUpDown90.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown90.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown90.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown90.Name = "numericUpDown90"
        Me.numericUpDown90.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown90.TabIndex = 0
        '
        'panel185
        '
        Me.panel185.Controls.Add(Me.numericUpDown91)
        Me.panel185.Location = New System.Drawing.Point(422, 390)
        Me.panel185.Name = "panel185"
        Me.panel185.Size = New System.Drawing.Size(88, 38)
        Me.panel185.TabIndex = 17
        '
        'numericUpDown91
        '
        Me.numericUpDown91.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown91.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown91.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown91.Name = "numericUpDown91"
        Me.numericUpDown91.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown91.TabIndex = 0
        '
        'panel186
        '
        Me.panel186.Controls.Add(Me.numericUpDown92)
        Me.panel186.Location = New System.Drawing.Point(422, 438)
        Me.panel186.Name = "panel186"
        Me.panel186.Size = New System.Drawing.Size(88, 38)
        Me.panel186.TabIndex = 19
        '
        'numericUpDown92
        '
        Me.numericUpDown92.Location = New System.Drawing.Point(6, 6)
        Me.numericUpDown92.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown92.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown92.Name = "numericUpDown92"
        Me.numericUpDown92.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown92.TabIndex = 0
        '
        'label109
        '
        Me.label109.Location = New System.Drawing.Point(988, 6)
        Me.label109.Name = "label109"
        Me.label109.Size = New System.Drawing.Size(110, 20)
        Me.label109.Text = "label109"
        Me.label109.TabIndex = 5
        '
        'label110
        '
        Me.label110.Location = New System.Drawing.Point(6, 824)
        Me.label110.Name = "label110"
        Me.label110.Size = New System.Drawing.Size(110, 20)
        Me.label110.Text = "label110"
        Me.label110.TabIndex = 6
        '
        'label111
        '
        Me.label111.Location = New System.Drawing.Point(122, 824)
        Me.label111.Name = "label111"
        Me.label111.Size = New System.Drawing.Size(110, 20)
        Me.label111.Text = "label111"
        Me.label111.TabIndex = 7
        '
        'panel196
        '
        Me.panel196.Controls.Add(Me.label142)
        Me.panel196.Controls.Add(Me.trackBar17)
        Me.panel196.Controls.Add(Me.label131)
        Me.panel196.Location = New System.Drawing.Point(6, 102)
        Me.panel196.Name = "panel196"
        Me.panel196.Size = New System.Drawing.Size(410, 48)
        Me.panel196.TabIndex = 4
        '
        'label142
        '
        Me.label142.Location = New System.Drawing.Point(6, 6)
        Me.label142.Name = "label142"
        Me.label142.Size = New System.Drawing.Size(110, 20)
        Me.label142.Text = "label142"
        Me.label142.TabIndex = 0
        '
        'label131
        '
        Me.label131.Location = New System.Drawing.Point(288, 6)
        Me.label131.Name = "label131"
        Me.label131.Size = New System.Drawing.Size(110, 20)
        Me.label131.Text = "label131"
        Me.label131.TabIndex = 2
        '
        'trackBar17
        '
        Me.trackBar17.AutoSize = False
        Me.trackBar17.Location = New System.Drawing.Point(122, 6)
        Me.trackBar17.Maximum = 255
        Me.trackBar17.Minimum = -255
        Me.trackBar17.Name = "trackBar17"
        Me.trackBar17.Size = New System.Drawing.Size(160, 30)
        Me.trackBar17.TickFrequency = 16
        Me.trackBar17.TabIndex = 1
        '
        'panel195
        '
        Me.panel195.Controls.Add(Me.label141)
        Me.panel195.Controls.Add(Me.trackBar18)
        Me.panel195.Controls.Add(Me.label130)
        Me.panel195.Location = New System.Drawing.Point(6, 150)
        Me.panel195.Name = "panel195"
        Me.panel195.Size = New System.Drawing.Size(410, 48)
        Me.panel195.TabIndex = 6
        '
        'label141
        '
        Me.label141.Location = New System.Drawing.Point(6, 6)
        Me.label141.Name = "label141"
        Me.label141.Size = New System.Drawing.Size(110, 20)
        Me.label141.Text = "label141"
        Me.label141.TabIndex = 0
        '
        'label130
        '
        Me.label130.Location = New System.Drawing.Point(288, 6)
        Me.label130.Name = "label130"
        Me.label130.Size = New System.Drawing.Size(110, 20)
        Me.label130.Text = "label130"
        Me.label130.TabIndex = 2
        '
        'trackBar18
        '
        Me.trackBar18.AutoSize = False
        Me.trackBar18.Location = New System.Drawing.Point(122, 6)
        Me.trackBar18.Maximum = 255
        Me.trackBar18.Minimum = -255
        Me.trackBar18.Name = "trackBar18"
        Me.trackBar18.Size = New System.Drawing.Size(160, 30)
        Me.trackBar18.TickFrequency = 16
        Me.trackBar18.TabIndex = 1
        '
        'panel194
        '
        Me.panel194.Controls.Add(Me.label140)
        Me.panel194.Controls.Add(Me.trackBar19)
        Me.panel194.Controls.Add(Me.label129)
        Me.panel194.Location = New System.Drawing.Point(6, 198)
        Me.panel194.Name = "panel194"
        Me.panel194.Size = New System.Drawing.Size(410, 48)
        Me.panel194.TabIndex = 8
        '
        'label140
        '
        Me.label140.Location = New System.Drawing.Point(6, 6)
        Me.label140.Name = "label140"
        Me.label140.Size = New System.Drawing.Size(110, 20)
        Me.label140.Text = "label140"
        Me.label140.TabIndex = 0
        '
        'label129
        '
        Me.label129.Location = New System.Drawing.Point(288, 6)
        Me.label129.Name = "label129"
        Me.label129.Size = New System.Drawing.Size(110, 20)
        Me.label129.Text = "label129"
        Me.label129.TabIndex = 2
        '
        'trackBar19
        '
        Me.trackBar19.AutoSize = False
        Me.trackBar19.Location = New System.Drawing.Point(122, 6)
        Me.trackBar19.Maximum = 255
        Me.trackBar19.Minimum = -255
        Me.trackBar19.Name = "trackBar19"
        Me.trackBar19.Size = New System.Drawing.Size(160, 30)
        Me.trackBar19.TickFrequency = 16
        Me.trackBar19.TabIndex = 1
        '
        'label108
        '
        Me.label108.Location = New System.Drawing.Point(872, 6)
        Me.label108.Name = "label108"
        Me.label108.Size = New System.Drawing.Size(110, 20)
        Me.label108.Text = "label108"
        Me.label108.TabIndex = 4
        '
        'panel4
        '
        Me.panel4.Controls.Add(Me.label43)
        Me.panel4.Controls.Add(Me.trackBar28)
        Me.panel4.Controls.Add(Me.label44)
        Me.panel4.Location = New System.Drawing.Point(6, 630)
        Me.panel4.Name = "panel4"
        Me.panel4.Size = New System.Drawing.Size(410, 48)
        Me.panel4.TabIndex = 26
        '
        'label43
        '
        Me.label43.Location = New System.Drawing.Point(6, 6)
        Me.label43.Name = "label43"
        Me.label43.Size = New System.Drawing.Size(110, 20)
        Me.label43.Text = "label43"
        Me.label43.TabIndex = 0
        '
        'label44
        '
        Me.label44.Location = New System.Drawing.Point(288, 6)
        Me.label44.Name = "label44"
        Me.label44.Size = New System.Drawing.Size(110, 20)
        Me.label44.Text = "label44"
        Me.label44.TabIndex = 2
        '
        'trackBar28
        '
        Me.trackBar28.AutoSize = False
        Me.trackBar28.Location = New System.Drawing.Point(122, 6)
        Me.trackBar28.Maximum = 255
        Me.trackBar28.Minimum = -255
        Me.trackBar28.Name = "trackBar28"
        Me.trackBar28.Size = New System.Drawing.Size(160, 30)
        Me.trackBar28.TickFrequency = 16
        Me.trackBar28.TabIndex = 1
        '
        'label42
        '
        Me.label42.Location = New System.Drawing.Point(534, 6)
        Me.label42.Name = "label42"
        Me.label42.Size = New System.Drawing.Size(110, 20)
        Me.label42.Text = "label42"
        Me.label42.TabIndex = 1
        '
        'numericUpDown3
        '
        Me.numericUpDown3.Location = New System.Drawing.Point(422, 630)
        Me.numericUpDown3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numericUpDown3.Minimum = New Decimal(New Integer() {255, 0, 0, -2147483648})
        Me.numericUpDown3.Name = "numericUpDown3"
        Me.numericUpDown3.Size = New System.Drawing.Size(70, 20)
        Me.numericUpDown3.TabIndex = 27
        '
        'button4
        '
        Me.button4.Location = New System.Drawing.Point(650, 6)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(100, 25)
        Me.button4.Text = "button4"
        Me.button4.TabIndex = 2
        '
        'columnHeader17
        '
        Me.columnHeader17.Name = "columnHeader17"
        Me.columnHeader17.Text = "Id"
        Me.columnHeader17.Width = 60
        '
        'columnHeader18
        '
        Me.columnHeader18.Name = "columnHeader18"
        Me.columnHeader18.Text = "Name"
        Me.columnHeader18.Width = 200
        '
        'columnHeader19
        '
        Me.columnHeader19.Name = "columnHeader19"
        Me.columnHeader19.Text = ""
        Me.columnHeader19.Width = 60
        '
        'columnHeader16
        '
        Me.columnHeader16.Name = "columnHeader16"
        Me.columnHeader16.Text = "#"
        Me.columnHeader16.Width = 60
        '
        'groupBox9
        '
        Me.groupBox9.Controls.Add(Me.TextBox3)
        Me.groupBox9.Controls.Add(Me.button6)
        Me.groupBox9.Controls.Add(Me.button7)
        Me.groupBox9.Location = New System.Drawing.Point(702, 6)
        Me.groupBox9.Name = "groupBox9"
        Me.groupBox9.Size = New System.Drawing.Size(390, 51)
        Me.groupBox9.Text = "groupBox9"
        Me.groupBox9.TabIndex = 4
        '
        'groupBox8
        '
        Me.groupBox8.Controls.Add(Me.label50)
        Me.groupBox8.Controls.Add(Me.comboBoxver1)
        Me.groupBox8.Controls.Add(Me.label51)
        Me.groupBox8.Controls.Add(Me.comboBoxver2)
        Me.groupBox8.Controls.Add(Me.label52)
        Me.groupBox8.Controls.Add(Me.comboBoxver3)
        Me.groupBox8.Controls.Add(Me.label53)
        Me.groupBox8.Controls.Add(Me.comboBoxver4)
        Me.groupBox8.Controls.Add(Me.label54)
        Me.groupBox8.Controls.Add(Me.comboBoxver5)
        Me.groupBox8.Location = New System.Drawing.Point(606, 738)
        Me.groupBox8.Name = "groupBox8"
        Me.groupBox8.Size = New System.Drawing.Size(294, 161)
        Me.groupBox8.Text = "Choices"
        Me.groupBox8.TabIndex = 6
        '
        'comboBoxver5
        '
        Me.comboBoxver5.FormattingEnabled = True
        Me.comboBoxver5.Location = New System.Drawing.Point(122, 128)
        Me.comboBoxver5.Name = "comboBoxver5"
        Me.comboBoxver5.Size = New System.Drawing.Size(160, 21)
        Me.comboBoxver5.TabIndex = 9
        '
        'comboBoxver4
        '
        Me.comboBoxver4.FormattingEnabled = True
        Me.comboBoxver4.Location = New System.Drawing.Point(122, 101)
        Me.comboBoxver4.Name = "comboBoxver4"
        Me.comboBoxver4.Size = New System.Drawing.Size(160, 21)
        Me.comboBoxver4.TabIndex = 7
        '
        'comboBoxver3
        '
        Me.comboBoxver3.FormattingEnabled = True
        Me.comboBoxver3.Location = New System.Drawing.Point(122, 74)
        Me.comboBoxver3.Name = "comboBoxver3"
        Me.comboBoxver3.Size = New System.Drawing.Size(160, 21)
        Me.comboBoxver3.TabIndex = 5
        '
        'comboBoxver2
        '
        Me.comboBoxver2.FormattingEnabled = True
        Me.comboBoxver2.Location = New System.Drawing.Point(122, 47)
        Me.comboBoxver2.Name = "comboBoxver2"
        Me.comboBoxver2.Size = New System.Drawing.Size(160, 21)
        Me.comboBoxver2.TabIndex = 3
        '
        'comboBoxver1
        '
        Me.comboBoxver1.FormattingEnabled = True
        Me.comboBoxver1.Location = New System.Drawing.Point(122, 20)
        Me.comboBoxver1.Name = "comboBoxver1"
        Me.comboBoxver1.Size = New System.Drawing.Size(160, 21)
        Me.comboBoxver1.TabIndex = 1
        '
        'label50
        '
        Me.label50.Location = New System.Drawing.Point(6, 20)
        Me.label50.Name = "label50"
        Me.label50.Size = New System.Drawing.Size(110, 20)
        Me.label50.Text = "label50"
        Me.label50.TabIndex = 0
        '
        'label51
        '
        Me.label51.Location = New System.Drawing.Point(6, 47)
        Me.label51.Name = "label51"
        Me.label51.Size = New System.Drawing.Size(110, 20)
        Me.label51.Text = "label51"
        Me.label51.TabIndex = 2
        '
        'label52
        '
        Me.label52.Location = New System.Drawing.Point(6, 74)
        Me.label52.Name = "label52"
        Me.label52.Size = New System.Drawing.Size(110, 20)
        Me.label52.Text = "label52"
        Me.label52.TabIndex = 4
        '
        'label53
        '
        Me.label53.Location = New System.Drawing.Point(6, 101)
        Me.label53.Name = "label53"
        Me.label53.Size = New System.Drawing.Size(110, 20)
        Me.label53.Text = "label53"
        Me.label53.TabIndex = 6
        '
        'label54
        '
        Me.label54.Location = New System.Drawing.Point(6, 128)
        Me.label54.Name = "label54"
        Me.label54.Size = New System.Drawing.Size(110, 20)
        Me.label54.Text = "label54"
        Me.label54.TabIndex = 8
        '
        'listView8
        '
        Me.listView8.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader24, Me.columnHeader25})
        Me.listView8.CheckBoxes = True
        Me.listView8.FullRowSelect = True
        Me.listView8.HideSelection = False
        Me.listView8.UseCompatibleStateImageBehavior = False
        Me.listView8.View = System.Windows.Forms.View.Details
        Me.listView8.Location = New System.Drawing.Point(6, 20)
        Me.listView8.MultiSelect = False
        Me.listView8.Name = "listView8"
        Me.listView8.Size = New System.Drawing.Size(400, 220)
        Me.listView8.TabIndex = 0
        '
        'columnHeader25
        '
        Me.columnHeader25.Name = "columnHeader25"
        Me.columnHeader25.Text = "Name"
        Me.columnHeader25.Width = 200
        '
        'columnHeader24
        '
        Me.columnHeader24.Name = "columnHeader24"
        Me.columnHeader24.Text = "#"
        Me.columnHeader24.Width = 60
        '
        'button9
        '
        Me.button9.Location = New System.Drawing.Point(6, 274)
        Me.button9.Name = "button9"
        Me.button9.Size = New System.Drawing.Size(100, 25)
        Me.button9.Text = "button9"
        Me.button9.TabIndex = 3
        '
        'textBox2
        '
        Me.textBox2.Location = New System.Drawing.Point(6, 246)
        Me.textBox2.MaxLength = 24
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New System.Drawing.Size(160, 20)
        Me.textBox2.TabIndex = 1
        '
        'checkBox29
        '
        Me.checkBox29.Location = New System.Drawing.Point(172, 246)
        Me.checkBox29.Name = "checkBox29"
        Me.checkBox29.Size = New System.Drawing.Size(160, 22)
        Me.checkBox29.Text = "checkBox29"
        Me.checkBox29.TabIndex = 2
        '
        'button10
        '
        Me.button10.Location = New System.Drawing.Point(112, 274)
        Me.button10.Name = "button10"
        Me.button10.Size = New System.Drawing.Size(100, 25)
        Me.button10.Text = "button10"
        Me.button10.TabIndex = 4
        '
        'contextMenuStrip1
        '
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.injectFromCSSFileToolStripMenuItem, Me.openSavedataPs3MenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        '
        'injectFromCSSFileToolStripMenuItem
        '
        Me.injectFromCSSFileToolStripMenuItem.Name = "injectFromCSSFileToolStripMenuItem"
        Me.injectFromCSSFileToolStripMenuItem.Text = "Inject"
        '
        'tabPage9
        '
        Me.tabPage9.Controls.Add(Me.galleryListView)
        Me.tabPage9.Controls.Add(Me.groupBox22)
        Me.tabPage9.Name = "tabPage9"
        Me.tabPage9.Size = New System.Drawing.Size(738, 412)
        Me.tabPage9.Text = "Gallery"
        Me.tabPage9.AutoScroll = True
        Me.tabPage9.UseVisualStyleBackColor = True
        Me.tabPage9.TabIndex = 7
        '
        'galleryListView
        '
        Me.galleryListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader26})
        Me.galleryListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {New System.Windows.Forms.ListViewItem("Background1"), New System.Windows.Forms.ListViewItem("Background2"), New System.Windows.Forms.ListViewItem("Background3")})
        Me.galleryListView.FullRowSelect = True
        Me.galleryListView.HideSelection = False
        Me.galleryListView.UseCompatibleStateImageBehavior = False
        Me.galleryListView.View = System.Windows.Forms.View.Details
        Me.galleryListView.Location = New System.Drawing.Point(6, 6)
        Me.galleryListView.MultiSelect = False
        Me.galleryListView.Name = "galleryListView"
        Me.galleryListView.Size = New System.Drawing.Size(300, 400)
        Me.galleryListView.TabIndex = 0
        '
        'columnHeader26
        '
        Me.columnHeader26.Name = "columnHeader26"
        Me.columnHeader26.Text = "Name"
        Me.columnHeader26.Width = 280
        '
        'panelbackpic
        '
        Me.panelbackpic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelbackpic.Location = New System.Drawing.Point(0, 30)
        Me.panelbackpic.Name = "panelbackpic"
        Me.panelbackpic.Size = New System.Drawing.Size(1080, 36)
        '
        'groupBox22
        '
        Me.groupBox22.Controls.Add(Me.pictureBox11)
        Me.groupBox22.Controls.Add(Me.pictureBox12)
        Me.groupBox22.Controls.Add(Me.pictureBox13)
        Me.groupBox22.Controls.Add(Me.galleryname)
        Me.groupBox22.Controls.Add(Me.button38)
        Me.groupBox22.Controls.Add(Me.button46)
        Me.groupBox22.Controls.Add(Me.panel200)
        Me.groupBox22.Location = New System.Drawing.Point(312, 6)
        Me.groupBox22.Name = "groupBox22"
        Me.groupBox22.Size = New System.Drawing.Size(414, 259)
        Me.groupBox22.Text = "Backgrounds"
        Me.groupBox22.TabIndex = 1
        '
        'button38
        '
        Me.button38.Location = New System.Drawing.Point(122, 98)
        Me.button38.Name = "button38"
        Me.button38.Size = New System.Drawing.Size(100, 25)
        Me.button38.Text = "button38"
        Me.button38.TabIndex = 4
        '
        'button46
        '
        Me.button46.Location = New System.Drawing.Point(228, 98)
        Me.button46.Name = "button46"
        Me.button46.Size = New System.Drawing.Size(100, 25)
        Me.button46.Text = "button46"
        Me.button46.TabIndex = 5
        '
        'panel200
        '
        Me.panel200.Controls.Add(Me.pictureBox14)
        Me.panel200.Location = New System.Drawing.Point(6, 129)
        Me.panel200.Name = "panel200"
        Me.panel200.Size = New System.Drawing.Size(218, 124)
        Me.panel200.TabIndex = 6
        '
        'pictureBox13
        '
        Me.pictureBox13.Location = New System.Drawing.Point(274, 20)
        Me.pictureBox13.Name = "pictureBox13"
        Me.pictureBox13.Size = New System.Drawing.Size(128, 72)
        Me.pictureBox13.TabIndex = 2
        '
        'pictureBox12
        '
        Me.pictureBox12.Location = New System.Drawing.Point(140, 20)
        Me.pictureBox12.Name = "pictureBox12"
        Me.pictureBox12.Size = New System.Drawing.Size(128, 72)
        Me.pictureBox12.TabIndex = 1
        '
        'pictureBox14
        '
        Me.pictureBox14.Location = New System.Drawing.Point(6, 6)
        Me.pictureBox14.Name = "pictureBox14"
        Me.pictureBox14.Size = New System.Drawing.Size(200, 112)
        Me.pictureBox14.TabIndex = 0
        '
        'galleryname
        '
        Me.galleryname.Location = New System.Drawing.Point(6, 98)
        Me.galleryname.Name = "galleryname"
        Me.galleryname.Size = New System.Drawing.Size(110, 20)
        Me.galleryname.Text = "galleryname"
        Me.galleryname.TabIndex = 3
        '
        'pictureBox11
        '
        Me.pictureBox11.Location = New System.Drawing.Point(6, 20)
        Me.pictureBox11.Name = "pictureBox11"
        Me.pictureBox11.Size = New System.Drawing.Size(128, 72)
        Me.pictureBox11.TabIndex = 0
        '
        'openSavedataPs3MenuItem
        '
        Me.openSavedataPs3MenuItem.Name = "openSavedataPs3MenuItem"
        Me.openSavedataPs3MenuItem.Text = "Open data"
        '
        'tabPage7
        '
        Me.tabPage7.Controls.Add(Me.radioButton3)
        Me.tabPage7.Controls.Add(Me.radioButton4)
        Me.tabPage7.Controls.Add(Me.groupBox10)
        Me.tabPage7.Controls.Add(Me.groupBox11)
        Me.tabPage7.Controls.Add(Me.groupBox9)
        Me.tabPage7.Controls.Add(Me.GroupBox30)
        Me.tabPage7.Controls.Add(Me.GroupBox28)
        Me.tabPage7.Controls.Add(Me.GroupBox29)
        Me.tabPage7.Name = "tabPage7"
        Me.tabPage7.Size = New System.Drawing.Size(1132, 429)
        Me.tabPage7.Text = "Records"
        Me.tabPage7.AutoScroll = True
        Me.tabPage7.UseVisualStyleBackColor = True
        Me.tabPage7.TabIndex = 5
        '
        'radioButton7
        '
        Me.radioButton7.Location = New System.Drawing.Point(278, 6)
        Me.radioButton7.Name = "radioButton7"
        Me.radioButton7.Size = New System.Drawing.Size(130, 22)
        Me.radioButton7.Text = "radioButton7"
        Me.radioButton7.Checked = True
        Me.radioButton7.TabIndex = 2
        '
        'button11
        '
        Me.button11.Location = New System.Drawing.Point(792, 6)
        Me.button11.Name = "button11"
        Me.button11.Size = New System.Drawing.Size(100, 25)
        Me.button11.Text = "button11"
        Me.button11.TabIndex = 6
        '
        'radioButton4
        '
        Me.radioButton4.Location = New System.Drawing.Point(142, 6)
        Me.radioButton4.Name = "radioButton4"
        Me.radioButton4.Size = New System.Drawing.Size(130, 22)
        Me.radioButton4.Text = "radioButton4"
        Me.radioButton4.Checked = True
        Me.radioButton4.TabIndex = 1
        '
        'radioButton3
        '
        Me.radioButton3.Location = New System.Drawing.Point(6, 6)
        Me.radioButton3.Name = "radioButton3"
        Me.radioButton3.Size = New System.Drawing.Size(130, 22)
        Me.radioButton3.Text = "radioButton3"
        Me.radioButton3.TabIndex = 0
        '
        'button7
        '
        Me.button7.Location = New System.Drawing.Point(278, 20)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(100, 25)
        Me.button7.Text = "button7"
        Me.button7.TabIndex = 2
        '
        'groupBox10
        '
        Me.groupBox10.Controls.Add(Me.listView6)
        Me.groupBox10.Controls.Add(Me.button5)
        Me.groupBox10.Controls.Add(Me.Button17)
        Me.groupBox10.Location = New System.Drawing.Point(278, 6)
        Me.groupBox10.Name = "groupBox10"
        Me.groupBox10.Size = New System.Drawing.Size(418, 277)
        Me.groupBox10.Text = "groupBox10"
        Me.groupBox10.TabIndex = 2
        '
        'listView6
        '
        Me.listView6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader21, Me.columnHeader22})
        Me.listView6.FullRowSelect = True
        Me.listView6.HideSelection = False
        Me.listView6.UseCompatibleStateImageBehavior = False
        Me.listView6.View = System.Windows.Forms.View.Details
        Me.listView6.Location = New System.Drawing.Point(6, 20)
        Me.listView6.MultiSelect = False
        Me.listView6.Name = "listView6"
        Me.listView6.Size = New System.Drawing.Size(400, 220)
        Me.listView6.TabIndex = 0
        '
        'columnHeader21
        '
        Me.columnHeader21.Name = "columnHeader21"
        Me.columnHeader21.Text = "#"
        Me.columnHeader21.Width = 60
        '
        'columnHeader22
        '
        Me.columnHeader22.Name = "columnHeader22"
        Me.columnHeader22.Text = "Name"
        Me.columnHeader22.Width = 200
        '
        'button6
        '
        Me.button6.Location = New System.Drawing.Point(172, 20)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(100, 25)
        Me.button6.Text = "button6"
        Me.button6.TabIndex = 1
        '
        'button5
        '
        Me.button5.Location = New System.Drawing.Point(6, 246)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(100, 25)
        Me.button5.Text = "button5"
        Me.button5.TabIndex = 1
        '
        'groupBox11
        '
        Me.groupBox11.Controls.Add(Me.listView7)
        Me.groupBox11.Location = New System.Drawing.Point(278, 6)
        Me.groupBox11.Name = "groupBox11"
        Me.groupBox11.Size = New System.Drawing.Size(418, 246)
        Me.groupBox11.Text = "groupBox11"
        Me.groupBox11.Visible = False
        Me.groupBox11.TabIndex = 3
        '
        'listView7
        '
        Me.listView7.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader20, Me.columnHeader23})
        Me.listView7.FullRowSelect = True
        Me.listView7.HideSelection = False
        Me.listView7.UseCompatibleStateImageBehavior = False
        Me.listView7.View = System.Windows.Forms.View.Details
        Me.listView7.Location = New System.Drawing.Point(6, 20)
        Me.listView7.MultiSelect = False
        Me.listView7.Name = "listView7"
        Me.listView7.Size = New System.Drawing.Size(400, 220)
        Me.listView7.TabIndex = 0
        '
        'columnHeader20
        '
        Me.columnHeader20.Name = "columnHeader20"
        Me.columnHeader20.Text = "#"
        Me.columnHeader20.Width = 60
        '
        'columnHeader23
        '
        Me.columnHeader23.Name = "columnHeader23"
        Me.columnHeader23.Text = "Name"
        Me.columnHeader23.Width = 200
        '
        'groupBox13
        '
        Me.groupBox13.Controls.Add(Me.Label26)
        Me.groupBox13.Controls.Add(Me.CBoxslot1)
        Me.groupBox13.Controls.Add(Me.Label27)
        Me.groupBox13.Controls.Add(Me.CBoxslot2)
        Me.groupBox13.Controls.Add(Me.Label28)
        Me.groupBox13.Controls.Add(Me.CBoxslot3)
        Me.groupBox13.Controls.Add(Me.Label29)
        Me.groupBox13.Controls.Add(Me.CBoxslot4)
        Me.groupBox13.Controls.Add(Me.label23)
        Me.groupBox13.Controls.Add(Me.CBoxslot5)
        Me.groupBox13.Controls.Add(Me.label24)
        Me.groupBox13.Controls.Add(Me.cBoxslot6)
        Me.groupBox13.Controls.Add(Me.label25)
        Me.groupBox13.Controls.Add(Me.cBoxslot7)
        Me.groupBox13.Location = New System.Drawing.Point(6, 738)
        Me.groupBox13.Name = "groupBox13"
        Me.groupBox13.Size = New System.Drawing.Size(294, 215)
        Me.groupBox13.Text = "Selections"
        Me.groupBox13.TabIndex = 4
        '
        'radioButton6
        '
        Me.radioButton6.Location = New System.Drawing.Point(142, 6)
        Me.radioButton6.Name = "radioButton6"
        Me.radioButton6.Size = New System.Drawing.Size(130, 22)
        Me.radioButton6.Text = "radioButton6"
        Me.radioButton6.TabIndex = 1
        '
        'radioButton5
        '
        Me.radioButton5.Location = New System.Drawing.Point(6, 6)
        Me.radioButton5.Name = "radioButton5"
        Me.radioButton5.Size = New System.Drawing.Size(130, 22)
        Me.radioButton5.Text = "radioButton5"
        Me.radioButton5.TabIndex = 0
        '
        'panel5
        '
        Me.panel5.Controls.Add(Me.radioButton5)
        Me.panel5.Controls.Add(Me.radioButton6)
        Me.panel5.Controls.Add(Me.radioButton7)
        Me.panel5.Controls.Add(Me.TextBox1)
        Me.panel5.Controls.Add(Me.Button8)
        Me.panel5.Controls.Add(Me.Button13)
        Me.panel5.Controls.Add(Me.button11)
        Me.panel5.Controls.Add(Me.button12)
        Me.panel5.Controls.Add(Me.Button18)
        Me.panel5.Location = New System.Drawing.Point(6, 336)
        Me.panel5.Name = "panel5"
        Me.panel5.Size = New System.Drawing.Size(1010, 68)
        Me.panel5.TabIndex = 1
        '
        'groupBox17
        '
        Me.groupBox17.Controls.Add(Me.checkBox38)
        Me.groupBox17.Controls.Add(Me.checkBox39)
        Me.groupBox17.Location = New System.Drawing.Point(190, 184)
        Me.groupBox17.Name = "groupBox17"
        Me.groupBox17.Size = New System.Drawing.Size(178, 76)
        Me.groupBox17.Text = "groupBox17"
        Me.groupBox17.TabIndex = 7
        '
        'checkBox38
        '
        Me.checkBox38.Location = New System.Drawing.Point(6, 20)
        Me.checkBox38.Name = "checkBox38"
        Me.checkBox38.Size = New System.Drawing.Size(160, 22)
        Me.checkBox38.Text = "checkBox38"
        Me.checkBox38.TabIndex = 0
        '
        'checkBox39
        '
        Me.checkBox39.Location = New System.Drawing.Point(6, 48)
        Me.checkBox39.Name = "checkBox39"
        Me.checkBox39.Size = New System.Drawing.Size(160, 22)
        Me.checkBox39.Text = "checkBox39"
        Me.checkBox39.TabIndex = 1
        '
        'groupBox16
        '
        Me.groupBox16.Controls.Add(Me.checkBox36)
        Me.groupBox16.Controls.Add(Me.checkBox37)
        Me.groupBox16.Location = New System.Drawing.Point(6, 184)
        Me.groupBox16.Name = "groupBox16"
        Me.groupBox16.Size = New System.Drawing.Size(178, 76)
        Me.groupBox16.Text = "groupBox16"
        Me.groupBox16.TabIndex = 6
        '
        'checkBox36
        '
        Me.checkBox36.Location = New System.Drawing.Point(6, 20)
        Me.checkBox36.Name = "checkBox36"
        Me.checkBox36.Size = New System.Drawing.Size(160, 22)
        Me.checkBox36.Text = "checkBox36"
        Me.checkBox36.TabIndex = 0
        '
        'checkBox37
        '
        Me.checkBox37.Location = New System.Drawing.Point(6, 48)
        Me.checkBox37.Name = "checkBox37"
        Me.checkBox37.Size = New System.Drawing.Size(160, 22)
        Me.checkBox37.Text = "checkBox37"
        Me.checkBox37.TabIndex = 1
        '
        'button12
        '
        Me.button12.Location = New System.Drawing.Point(898, 6)
        Me.button12.Name = "button12"
        Me.button12.Size = New System.Drawing.Size(100, 25)
        Me.button12.Text = "button12"
        Me.button12.TabIndex = 7
        '
        'groupBox15
        '
        Me.groupBox15.Controls.Add(Me.checkBox34)
        Me.groupBox15.Controls.Add(Me.checkBox35)
        Me.groupBox15.Location = New System.Drawing.Point(374, 102)
        Me.groupBox15.Name = "groupBox15"
        Me.groupBox15.Size = New System.Drawing.Size(178, 76)
        Me.groupBox15.Text = "groupBox15"
        Me.groupBox15.TabIndex = 5
        '
        'checkBox34
        '
        Me.checkBox34.Location = New System.Drawing.Point(6, 20)
        Me.checkBox34.Name = "checkBox34"
        Me.checkBox34.Size = New System.Drawing.Size(160, 22)
        Me.checkBox34.Text = "checkBox34"
        Me.checkBox34.TabIndex = 0
        '
        'checkBox35
        '
        Me.checkBox35.Location = New System.Drawing.Point(6, 48)
        Me.checkBox35.Name = "checkBox35"
        Me.checkBox35.Size = New System.Drawing.Size(160, 22)
        Me.checkBox35.Text = "checkBox35"
        Me.checkBox35.TabIndex = 1
        '
        'panel12
        '
        Me.panel12.Controls.Add(Me.Label119)
        Me.panel12.Controls.Add(Me.Label120)
        Me.panel12.Controls.Add(Me.Label121)
        Me.panel12.Location = New System.Drawing.Point(6, 682)
        Me.panel12.Name = "panel12"
        Me.panel12.Size = New System.Drawing.Size(244, 58)
        Me.panel12.Visible = False
        Me.panel12.TabIndex = 9
        '
        'ItemsListView
        '
        Me.ItemsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader16, Me.columnHeader17, Me.columnHeader18, Me.columnHeader19})
        Me.ItemsListView.CheckBoxes = True
        Me.ItemsListView.FullRowSelect = True
        Me.ItemsListView.HideSelection = False
        Me.ItemsListView.UseCompatibleStateImageBehavior = False
        Me.ItemsListView.View = System.Windows.Forms.View.Details
        Me.ItemsListView.Location = New System.Drawing.Point(6, 65)
        Me.ItemsListView.MultiSelect = False
        Me.ItemsListView.Name = "ItemsListView"
        Me.ItemsListView.Size = New System.Drawing.Size(400, 220)
        Me.ItemsListView.Visible = False
        Me.ItemsListView.TabIndex = 4
        '
        'StatusLabel
        '
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(1080, 20)
        Me.StatusLabel.Text = ""
        '
        'EnableCheck
        '
        Me.EnableCheck.Location = New System.Drawing.Point(172, 6)
        Me.EnableCheck.Name = "EnableCheck"
        Me.EnableCheck.Size = New System.Drawing.Size(160, 22)
        Me.EnableCheck.Text = "Check all"
        Me.EnableCheck.TabIndex = 1
        '
        'CheckJ
        '
        Me.CheckJ.Location = New System.Drawing.Point(6, 356)
        Me.CheckJ.Name = "CheckJ"
        Me.CheckJ.Size = New System.Drawing.Size(160, 22)
        Me.CheckJ.Text = "CheckJ"
        Me.CheckJ.TabIndex = 24
        '
        'PTWindowToolStripMenuItem
        '
        Me.PTWindowToolStripMenuItem.Name = "PTWindowToolStripMenuItem"
        Me.PTWindowToolStripMenuItem.Text = "PT"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1080, 740)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.panelbackpic)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "MainForm"
        Me.panel12.ResumeLayout(False)
        Me.groupBox15.ResumeLayout(False)
        Me.groupBox16.ResumeLayout(False)
        Me.groupBox17.ResumeLayout(False)
        Me.panel5.ResumeLayout(False)
        Me.groupBox13.ResumeLayout(False)
        Me.groupBox11.ResumeLayout(False)
        Me.groupBox10.ResumeLayout(False)
        Me.tabPage7.ResumeLayout(False)
        Me.panel200.ResumeLayout(False)
        Me.groupBox22.ResumeLayout(False)
        Me.panelbackpic.ResumeLayout(False)
        Me.tabPage9.ResumeLayout(False)
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.groupBox8.ResumeLayout(False)
        Me.groupBox9.ResumeLayout(False)
        Me.panel4.ResumeLayout(False)
        Me.panel194.ResumeLayout(False)
        Me.panel195.ResumeLayout(False)
        Me.panel196.ResumeLayout(False)
        Me.panel186.ResumeLayout(False)
        Me.panel185.ResumeLayout(False)
        Me.panel184.ResumeLayout(False)
        Me.panel183.ResumeLayout(False)
        Me.panel182.ResumeLayout(False)
        Me.panel181.ResumeLayout(False)
        Me.panel180.ResumeLayout(False)
        Me.panel179.ResumeLayout(False)
        Me.panel178.ResumeLayout(False)
        Me.panel177.ResumeLayout(False)
        Me.panel176.ResumeLayout(False)
        Me.panel189.ResumeLayout(False)
        Me.panel190.ResumeLayout(False)
        Me.panel191.ResumeLayout(False)
        Me.panel192.ResumeLayout(False)
        Me.panel193.ResumeLayout(False)
        Me.panel6.ResumeLayout(False)
        Me.tableLayoutPanel10.ResumeLayout(False)
        Me.tabPage5.ResumeLayout(False)
        Me.groupBox7.ResumeLayout(False)
        Me.tabPage4.ResumeLayout(False)
        Me.tabPage3.ResumeLayout(False)
        Me.tabControl2.ResumeLayout(False)
        Me.groupBox6.ResumeLayout(False)
        Me.groupBox5.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.Panel197.ResumeLayout(False)
        Me.Panel198.ResumeLayout(False)
        Me.Panel188.ResumeLayout(False)
        Me.Panel174.ResumeLayout(False)
        Me.Panel187.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        CType(Me.Numv7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Numv8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown83, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBarLEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBarARM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBarBODY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBarHEAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown91, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown92, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
