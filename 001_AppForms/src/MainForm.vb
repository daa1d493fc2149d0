' Holds the main window's control fields and working state as one part of a partial Windows Forms
' class. Every control is a Friend WithEvents field, so any Handles clause in the class can bind
' to it and other code in the assembly can reach it. A run of private fields keeps text, offsets,
' checksums, counters and choices alive for the form's lifetime, shared by whatever event handlers
' read and write them. The only handler here reacts to a menu click by showing the default
' instance of MainForm2 as a second, modeless window.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handles clauses work only on fields declared WithEvents. Assigning a different control to
    ''' one of these fields unhooks its handlers from the old control and hooks them to the new one,
    ''' so replacing a control through the field keeps its events wired.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TBoxName1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Numv1 to Numv7 are declared in descending order. Field order has no effect on tab order or
    ''' placement, which depend on how the controls are added and configured.
    ''' </summary>
    Friend WithEvents Numv7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv1 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' These labels are plain fields. Declaring them WithEvents only matters if a handler uses
    ''' Handles on one of them, but it costs nothing when none does.
    ''' </summary>
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    ''' <summary>
    ''' Numv8 to Numv14 complete a run of fourteen NumericUpDown fields. That count matches
    ''' TrackBar1 to TrackBar14 and CfProgressBar1 to CfProgressBar14 further down. Code that walks
    ''' these by number has to keep all three ranges in step if one is added or removed.
    ''' </summary>
    Friend WithEvents Numv14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numv8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Column headers show only after they are added to a ListView's Columns collection. Declaring
    ''' the field alone puts nothing on screen.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' TrackBar5 to TrackBar7 are declared out of numeric order. Code should refer to them by name
    ''' and not by field order.
    ''' </summary>
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar7 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar6 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar5 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar8 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar9 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar10 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar11 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar12 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar13 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar14 As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' CfProgressBar is named without a namespace, so it resolves through the project's own
    ''' namespace or imports. WithEvents requires it to be a class type.
    ''' </summary>
    Friend WithEvents CfProgressBar1 As CfProgressBar
    Friend WithEvents CfProgressBar8 As CfProgressBar
    Friend WithEvents CfProgressBar9 As CfProgressBar
    Friend WithEvents CfProgressBar10 As CfProgressBar
    Friend WithEvents CfProgressBar11 As CfProgressBar
    Friend WithEvents CfProgressBar12 As CfProgressBar
    Friend WithEvents CfProgressBar13 As CfProgressBar
    Friend WithEvents CfProgressBar14 As CfProgressBar
    Friend WithEvents CfProgressBar7 As CfProgressBar
    Friend WithEvents CfProgressBar6 As CfProgressBar
    Friend WithEvents CfProgressBar5 As CfProgressBar
    Friend WithEvents CfProgressBar4 As CfProgressBar
    Friend WithEvents CfProgressBar3 As CfProgressBar
    Friend WithEvents CfProgressBar2 As CfProgressBar
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TBoxName3 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The ComboBox fields here keep their selection as SelectedIndex, which is -1 when nothing is
    ''' chosen. Reading SelectedItem in that state gives Nothing.
    ''' </summary>
    Friend WithEvents WeighterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxUbrand As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBrand As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' TBoxName2 is a RichTextBox, although TBoxName1 and TBoxName3 are plain TextBox fields. Code
    ''' that handles all three through a shared type must use TextBoxBase or treat this one
    ''' separately.
    ''' </summary>
    Friend WithEvents TBoxName2 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' CBoxslot1 to CBoxslot5 are declared from highest to lowest. As with the numeric and track
    ''' bar runs, only their names tie them to positions.
    ''' </summary>
    Friend WithEvents CBoxslot5 As System.Windows.Forms.ComboBox
    Friend WithEvents CBoxslot4 As System.Windows.Forms.ComboBox
    Friend WithEvents CBoxslot3 As System.Windows.Forms.ComboBox
    Friend WithEvents CBoxslot2 As System.Windows.Forms.ComboBox
    Friend WithEvents CBoxslot1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TrackBar27 As System.Windows.Forms.TrackBar
    Friend WithEvents NumericUpDown83 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown82 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Panel187 As System.Windows.Forms.Panel
    Friend WithEvents NumericUpDown93 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel174 As System.Windows.Forms.Panel
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents TrackBar25 As System.Windows.Forms.TrackBar
    Friend WithEvents Panel188 As System.Windows.Forms.Panel
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents TrackBar26 As System.Windows.Forms.TrackBar
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Panel198 As System.Windows.Forms.Panel
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents TrackBar15 As System.Windows.Forms.TrackBar
    Friend WithEvents Panel197 As System.Windows.Forms.Panel
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents TrackBar16 As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' ComboBoxriv1 to ComboBoxriv5 follow the same pattern as the slot boxes, with ComboBoxriv5
    ''' declared after the labels and not with the rest.
    ''' </summary>
    Friend WithEvents ComboBoxriv4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxriv3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxriv2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxriv1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxriv5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The CheckBox fields run from 4 to 28 without 29, and then continue from 30 inside the group
    ''' boxes below. Loops over them by number must skip the gaps.
    ''' </summary>
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each ColorDialog instance keeps its own Color and CustomColors between openings. Using two
    ''' separate dialogs lets each remember a different last choice.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog2 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Like every other menu item, this one acts only through a Handles clause or an AddHandler on
    ''' its Click event.
    ''' </summary>
    Friend WithEvents OpenSavedataPs3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Updatename As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView9 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons within one container uncheck each other automatically. Pairs placed in
    ''' different group boxes act independently.
    ''' </summary>
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView11 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView10 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ContextMenuStrip appears only when it is assigned to a control's ContextMenuStrip property
    ''' or shown explicitly. Its items, such as InjectXbox360ArenaToolStripMenuItem, raise Click
    ''' only while the menu is open.
    ''' </summary>
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InjectXbox360ArenaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView12 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button23 As System.Windows.Forms.Button

    ''' <summary>
    ''' Rectangle is a Structure, so _bounds is never Nothing. Until it is assigned it equals
    ''' Rectangle.Empty, with X, Y, Width and Height all 0.
    ''' </summary>
    Private _bounds As Rectangle
    ''' <summary>
    ''' These string fields start as Nothing. Calling an instance member such as Length or Substring
    ''' on one before it is assigned throws NullReferenceException.
    ''' </summary>
    Private _secondaryKey As String
    Private _filePath As String
    ''' <summary>
    ''' Offsets are held as text, so any arithmetic on them needs a conversion first. That
    ''' conversion fails on text that is not a valid number.
    ''' </summary>
    Private _baseOffset As String
    Private _offsetA As String
    Private _offsetB As String
    Private _fileSuffix As String
    Private _outputPath As String
    ''' <summary>
    ''' UInteger holds 0 to 4,294,967,295. Visual Basic checks integer overflow by default, so
    ''' 4294967295UI + 1UI throws OverflowException instead of wrapping to 0, unless the project
    ''' turns off integer overflow checks.
    ''' </summary>
    Private _patchChecksum As UInteger
    Private _baseChecksum As UInteger
    ''' <summary>
    ''' Being instance fields, the three checksums keep their values between event calls. A value
    ''' computed in one handler is still there for a later one until it is overwritten.
    ''' </summary>
    Private _newChecksum As UInteger

    ''' <summary>
    ''' counter01 to counter12 start at 0 and persist for the form's lifetime, unlike locals, which
    ''' reset on each call. Under default overflow checking, incrementing one past 2,147,483,647
    ''' throws OverflowException.
    ''' </summary>
    Private counter01 As Integer
    Private counter02 As Integer
    Private counter03 As Integer
    Private counter04 As Integer
    Private counter05 As Integer
    Private counter06 As Integer
    Private counter07 As Integer
    Private counter08 As Integer
    Private counter09 As Integer
    Private counter10 As Integer
    Private counter11 As Integer
    Private counter12 As Integer
    ''' <summary>
    ''' choice1 to choice10 also start at 0 and keep their values across calls.
    ''' </summary>
    Private choice1 As Integer
    Private choice2 As Integer
    Private choice3 As Integer
    Private choice4 As Integer
    Private choice5 As Integer
    Private choice6 As Integer
    Private choice7 As Integer
    Private choice8 As Integer
    Private choice9 As Integer
    Private choice10 As Integer

    Private selectedCode As String
    Private offsetText As String
    Private selectedFolder As String
    ''' <summary>
    ''' blockFileA to blockFileH are eight independent string fields. Nothing groups them into an
    ''' array, so each is read and written by name.
    ''' </summary>
    Private blockFileA As String
    Private blockFileB As String
    Private blockFileC As String
    Private blockFileD As String
    Private blockFileE As String
    Private blockFileF As String
    Private blockFileG As String
    Private blockFileH As String
    Private selectedFilePath As String
    Private backgroundFolder As String
    Private firstFilePath As String
    Private secondFilePath As String
    ''' <summary>
    ''' selectedIndex is typed Object, so an Integer stored in it is boxed. Member access or
    ''' arithmetic on it is late-bound under Option Strict Off and needs an explicit conversion
    ''' under Option Strict On. Until assigned it is Nothing.
    ''' </summary>
    Private selectedIndex As Object
    Private selectedFile As String
    Private recordFilePath As String
    Private singleFilePath As String
    Private dataFolder As String

    ''' <summary>
    ''' The Handles clause attaches this method to the menu item's Click event as soon as the item
    ''' is assigned to its WithEvents field, with no AddHandler call needed.
    ''' </summary>
    Private Sub PTWindowToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PTWindowToolStripMenuItem.Click
        ' Using the form's type name refers to its Visual Basic default instance, which is created
        ' on first access. Show is modeless, so it returns at once and MainForm stays usable.
        ' Clicking again while that instance is open reuses it instead of opening a second window.
        ' Once it is closed and disposed, the next access creates a fresh instance, so any control
        ' values on the old one are lost.
        MainForm2.Show()
    End Sub

End Class
