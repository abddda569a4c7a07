Partial Class form253
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents ColumnHeader19 As ColumnHeader
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents ColumnHeader22 As ColumnHeader
    Friend WithEvents ColumnHeader23 As ColumnHeader
    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As ToolStripMenuItem
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label39 As Label
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents ToolStripMenuItemb1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As ToolStripMenuItem
    Friend WithEvents GroupBox23 As GroupBox
    Friend WithEvents Button52 As Button
    Friend WithEvents Button51 As Button
    Friend WithEvents Label218 As Label
    Friend WithEvents Label186 As Label
    Friend WithEvents Label185 As Label
    Friend WithEvents Label191 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents ComboBox12 As ComboBox
    Friend WithEvents CalendarColumn2 As CalendarColumn
    Friend WithEvents ToolStripSplitButton3 As ToolStripSplitButton
    Friend WithEvents ComboBox13 As ComboBox
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents Label52 As Label
    Friend WithEvents ComboBox14 As ComboBox
    Friend WithEvents Label53 As Label
    Friend WithEvents ToolStripLabel6 As ToolStripLabel
    Friend WithEvents ToolStripComboBox2 As ToolStripComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Column11 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column68 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column69 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column64 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column65 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column66 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column67 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn()
        Me.Column56 = New DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.DomainUpDown1 = New System.Windows.Forms.DomainUpDown()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.ListBox13 = New System.Windows.Forms.ListBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TabControl2 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.ListView6 = New System.Windows.Forms.ListView()
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.ListView5 = New System.Windows.Forms.ListView()
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column53 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox3 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripComboBox4 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemb1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton3 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.CalendarColumn2 = New CalendarColumn()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ListView7 = New System.Windows.Forms.ListView()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Process1 = New System.Diagnostics.Process()
        Me.Process2 = New System.Diagnostics.Process()
        Me.Process3 = New System.Diagnostics.Process()
        Me.Process4 = New System.Diagnostics.Process()
        Me.Process5 = New System.Diagnostics.Process()
        Me.Process6 = New System.Diagnostics.Process()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.TabControlPanel5.SuspendLayout()
        Me.TabControlPanel6.SuspendLayout()
        Me.TabControlPanel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox22.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(8, 83)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(164, 83)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(320, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = ""
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(446, 83)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox6.TabIndex = 3
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(602, 83)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "خصم بالقيمة"
        '
        'ListView2
        '
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(8, 83)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(450, 150)
        Me.ListView2.TabIndex = 5
        Me.ListView2.Visible = False
        '
        'ListView3
        '
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader42})
        Me.ListView3.FullRowSelect = True
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(464, 83)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(450, 150)
        Me.ListView3.TabIndex = 6
        Me.ListView3.Visible = False
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = ""
        Me.ColumnHeader42.Width = 100
        '
        'ComboBox19
        '
        Me.ComboBox19.Location = New System.Drawing.Point(708, 83)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox19.TabIndex = 7
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 115)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton1.TabIndex = 8
        Me.RadioButton1.Text = "خصم بالقيمة"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(154, 115)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = ""
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column11, Me.Column18, Me.Column1, Me.Column2, Me.Column26, Me.Column27, Me.Column28, Me.Column60, Me.Column62, Me.Column68, Me.Column69, Me.Column63, Me.Column64, Me.Column65, Me.Column66, Me.Column67, Me.Column10, Me.Column4, Me.Column19, Me.Column8, Me.Column7, Me.Column29, Me.Column55, Me.Column9, Me.Column3, Me.Column14, Me.Column44, Me.Column43, Me.Column49, Me.Column15, Me.Column6, Me.Column5, Me.Column20, Me.Column12, Me.Column13, Me.Column21, Me.Column56, Me.Column22, Me.Column23, Me.Column61, Me.Column57, Me.Column24, Me.Column17, Me.Column25})
        Me.DataGridView1.Location = New System.Drawing.Point(8, 141)
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(760, 200)
        Me.DataGridView1.TabIndex = 10
        '
        'Column11
        '
        Me.Column11.HeaderText = "المستودع"
        Me.Column11.Name = "Column11"
        '
        'Column18
        '
        Me.Column18.HeaderText = "الفرع"
        Me.Column18.Name = "Column18"
        '
        'Column1
        '
        Me.Column1.HeaderText = "رمز المادة"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "اسم المادة"
        Me.Column2.Name = "Column2"
        '
        'Column26
        '
        Me.Column26.HeaderText = "الموقع"
        Me.Column26.Name = "Column26"
        '
        'Column27
        '
        Me.Column27.HeaderText = "أدنى سعر بيع"
        Me.Column27.Name = "Column27"
        '
        'Column28
        '
        Me.Column28.HeaderText = "معامل التحويل"
        Me.Column28.Name = "Column28"
        '
        'Column60
        '
        Me.Column60.HeaderText = ""
        Me.Column60.Name = "Column60"
        '
        'Column62
        '
        Me.Column62.HeaderText = "نوع العمولة"
        Me.Column62.Name = "Column62"
        '
        'Column68
        '
        Me.Column68.HeaderText = "نوع العمولة 2"
        Me.Column68.Name = "Column68"
        '
        'Column69
        '
        Me.Column69.HeaderText = "نسبة إضافية"
        Me.Column69.Name = "Column69"
        '
        'Column63
        '
        Me.Column63.HeaderText = "عمولة الوحدة"
        Me.Column63.Name = "Column63"
        '
        'Column64
        '
        Me.Column64.HeaderText = "عمولة السطر"
        Me.Column64.Name = "Column64"
        '
        'Column65
        '
        Me.Column65.HeaderText = "نسبة العمولة"
        Me.Column65.Name = "Column65"
        '
        'Column66
        '
        Me.Column66.HeaderText = "عمولة الوحدة 2"
        Me.Column66.Name = "Column66"
        '
        'Column67
        '
        Me.Column67.HeaderText = "عمولة السطر 2"
        Me.Column67.Name = "Column67"
        '
        'Column10
        '
        Me.Column10.HeaderText = "الإجمالي"
        Me.Column10.Name = "Column10"
        '
        'Column4
        '
        Me.Column4.HeaderText = "الوحدة"
        Me.Column4.Name = "Column4"
        '
        'Column19
        '
        Me.Column19.HeaderText = "الوحدة"
        Me.Column19.Name = "Column19"
        '
        'Column8
        '
        Me.Column8.HeaderText = "الخصم"
        Me.Column8.Name = "Column8"
        '
        'Column7
        '
        Me.Column7.HeaderText = "السعر"
        Me.Column7.Name = "Column7"
        '
        'Column29
        '
        Me.Column29.HeaderText = "نسبة الضريبة"
        Me.Column29.Name = "Column29"
        '
        'Column55
        '
        Me.Column55.HeaderText = "نوع الضريبة"
        Me.Column55.Name = "Column55"
        '
        'Column9
        '
        Me.Column9.HeaderText = "الافرادي"
        Me.Column9.Name = "Column9"
        '
        'Column3
        '
        Me.Column3.HeaderText = "الكمية"
        Me.Column3.Name = "Column3"
        '
        'Column14
        '
        Me.Column14.HeaderText = "الكمية المجانية"
        Me.Column14.Name = "Column14"
        '
        'Column44
        '
        Me.Column44.HeaderText = "بعد الضريبة"
        Me.Column44.Name = "Column44"
        '
        'Column43
        '
        Me.Column43.HeaderText = "قيمة الضريبة"
        Me.Column43.Name = "Column43"
        '
        'Column49
        '
        Me.Column49.HeaderText = "الإجمالي بعد الضريبة"
        Me.Column49.Name = "Column49"
        '
        'Column15
        '
        Me.Column15.HeaderText = "الوصف"
        Me.Column15.Name = "Column15"
        '
        'Column6
        '
        Me.Column6.HeaderText = "الوحدة الفرعية"
        Me.Column6.Name = "Column6"
        '
        'Column5
        '
        Me.Column5.HeaderText = "الكمية الفرعية"
        Me.Column5.Name = "Column5"
        '
        'Column20
        '
        Me.Column20.HeaderText = "الوحدة الفرعية"
        Me.Column20.Name = "Column20"
        '
        'Column12
        '
        Me.Column12.HeaderText = "البيان"
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.HeaderText = "القياس"
        Me.Column13.Name = "Column13"
        '
        'Column21
        '
        Me.Column21.HeaderText = "اللون"
        Me.Column21.Name = "Column21"
        '
        'Column56
        '
        Me.Column56.HeaderText = "الرقم التسلسلي"
        Me.Column56.Name = "Column56"
        '
        'Column22
        '
        Me.Column22.HeaderText = "العرض"
        Me.Column22.Name = "Column22"
        '
        'Column23
        '
        Me.Column23.HeaderText = "الارتفاع"
        Me.Column23.Name = "Column23"
        '
        'Column61
        '
        Me.Column61.HeaderText = "السماكة"
        Me.Column61.Name = "Column61"
        '
        'Column57
        '
        Me.Column57.HeaderText = "العدد"
        Me.Column57.Name = "Column57"
        '
        'Column24
        '
        Me.Column24.HeaderText = "سعر الوحدة العددية"
        Me.Column24.Name = "Column24"
        '
        'Column17
        '
        Me.Column17.HeaderText = "تاريخ الصلاحية"
        Me.Column17.Name = "Column17"
        '
        'Column25
        '
        Me.Column25.HeaderText = "ملاحظات المادة"
        Me.Column25.Name = "Column25"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(774, 141)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Items.AddRange(New Object() {"نقدي", "آجل", "بطاقة"})
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 11
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(512, 393)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(250, 120)
        Me.ListBox2.TabIndex = 12
        Me.ListBox2.Visible = False
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 347)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(134, 347)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "رقم المستند"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(260, 347)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 15
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(416, 347)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(542, 347)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(668, 347)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(794, 347)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 373)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(134, 373)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "اسم الزبون"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(260, 373)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(386, 373)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(512, 373)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 24
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(668, 373)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(794, 373)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(150, 20)
        Me.TextBox8.TabIndex = 26
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 399)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 27
        Me.Label30.Text = ""
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(134, 399)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.TabIndex = 28
        '
        'ListBox4
        '
        Me.ListBox4.Location = New System.Drawing.Point(290, 399)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(200, 95)
        Me.ListBox4.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(496, 399)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(622, 399)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 31
        Me.Label45.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(748, 399)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "عرض الحسابات"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 500)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 20)
        Me.Label48.TabIndex = 33
        Me.Label48.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(134, 500)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 20)
        Me.Label49.TabIndex = 34
        Me.Label49.Text = ""
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.Items.AddRange(New Object() {"1"})
        Me.DomainUpDown1.Location = New System.Drawing.Point(260, 500)
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.Size = New System.Drawing.Size(120, 20)
        Me.DomainUpDown1.TabIndex = 35
        '
        'Label207
        '
        Me.Label207.Location = New System.Drawing.Point(386, 500)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(120, 20)
        Me.Label207.TabIndex = 36
        Me.Label207.Text = ""
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(512, 500)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.TabIndex = 37
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(668, 500)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(120, 20)
        Me.Label80.TabIndex = 38
        Me.Label80.Text = ""
        '
        'ListBox13
        '
        Me.ListBox13.Location = New System.Drawing.Point(8, 527)
        Me.ListBox13.Name = "ListBox13"
        Me.ListBox13.Size = New System.Drawing.Size(200, 95)
        Me.ListBox13.TabIndex = 39
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(214, 527)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox9.TabIndex = 40
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(370, 527)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox8.TabIndex = 41
        '
        'Label125
        '
        Me.Label125.Location = New System.Drawing.Point(526, 527)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(120, 20)
        Me.Label125.TabIndex = 42
        Me.Label125.Text = "نسبة الخصم"
        '
        'Label126
        '
        Me.Label126.Location = New System.Drawing.Point(652, 527)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(120, 20)
        Me.Label126.TabIndex = 43
        Me.Label126.Text = "مركز الكلفة"
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(778, 527)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox7.TabIndex = 44
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(8, 628)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(120, 20)
        Me.Label111.TabIndex = 45
        Me.Label111.Text = ""
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(134, 628)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(150, 20)
        Me.TextBox12.TabIndex = 46
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(290, 628)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 20)
        Me.Label57.TabIndex = 47
        Me.Label57.Text = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(416, 628)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(150, 20)
        Me.TextBox11.TabIndex = 48
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(572, 628)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 20)
        Me.Label56.TabIndex = 49
        Me.Label56.Text = ""
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(698, 628)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(120, 20)
        Me.Label63.TabIndex = 50
        Me.Label63.Text = ""
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(824, 628)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(150, 20)
        Me.TextBox14.TabIndex = 51
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(8, 654)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 20)
        Me.Label62.TabIndex = 52
        Me.Label62.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(134, 654)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.TabIndex = 53
        Me.Label60.Text = ""
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Location = New System.Drawing.Point(260, 654)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker3.TabIndex = 54
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(416, 654)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker4.TabIndex = 55
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(572, 654)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 56
        Me.Label59.Text = ""
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(698, 654)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(150, 20)
        Me.TextBox13.TabIndex = 57
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(854, 654)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.TabIndex = 58
        Me.Label58.Text = ""
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(8, 680)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 20)
        Me.Label64.TabIndex = 59
        Me.Label64.Text = ""
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = ""
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = ""
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = ""
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = ""
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = ""
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = ""
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = ""
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = ""
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = ""
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = ""
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = ""
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = ""
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = ""
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = ""
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = ""
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = ""
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = ""
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = ""
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = ""
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = ""
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = ""
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = ""
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = ""
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = ""
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(134, 680)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(150, 20)
        Me.TextBox15.TabIndex = 60
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(290, 680)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 20)
        Me.Label43.TabIndex = 61
        Me.Label43.Text = ""
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(416, 680)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(120, 20)
        Me.Label66.TabIndex = 62
        Me.Label66.Text = ""
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(542, 680)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(150, 20)
        Me.TextBox20.TabIndex = 63
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(698, 680)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox11.TabIndex = 64
        '
        'ComboBox20
        '
        Me.ComboBox20.Location = New System.Drawing.Point(8, 707)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox20.TabIndex = 65
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(164, 707)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(150, 20)
        Me.TextBox21.TabIndex = 66
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(320, 707)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 26)
        Me.Button11.TabIndex = 67
        Me.Button11.Text = "توزيع الخصم"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(426, 707)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = ""
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(8, 83)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 40)
        Me.Panel4.TabIndex = 69
        Me.Panel4.Visible = False
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(8, 739)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(450, 150)
        Me.ListView1.TabIndex = 70
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "فئة السعر"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "السعر"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = ""
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 100
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(464, 739)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(120, 20)
        Me.Label99.TabIndex = 71
        Me.Label99.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(590, 739)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 72
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(746, 739)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(150, 20)
        Me.TextBox5.TabIndex = 73
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(8, 895)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox2.TabIndex = 74
        '
        'ListView4
        '
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30})
        Me.ListView4.FullRowSelect = True
        Me.ListView4.HideSelection = False
        Me.ListView4.Location = New System.Drawing.Point(114, 895)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(450, 150)
        Me.ListView4.TabIndex = 75
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "المستودع"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "الكمية"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = ""
        Me.ColumnHeader8.Width = 100
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = ""
        Me.ColumnHeader24.Width = 100
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = ""
        Me.ColumnHeader25.Width = 100
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = ""
        Me.ColumnHeader26.Width = 100
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = ""
        Me.ColumnHeader27.Width = 100
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = ""
        Me.ColumnHeader28.Width = 100
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = ""
        Me.ColumnHeader29.Width = 100
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = ""
        Me.ColumnHeader30.Width = 100
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(570, 895)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(100, 26)
        Me.Button10.TabIndex = 76
        Me.Button10.Text = "فواتير المرتجعات"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Location = New System.Drawing.Point(8, 1051)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(962, 70)
        Me.TabControl1.TabIndex = 77
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "الدفع"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel1.TabItem = Me.TabItem1
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "الفاتورة"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(8, 1127)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 20)
        Me.Label68.TabIndex = 78
        Me.Label68.Text = "بطاقة الدفع الأولى"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(134, 1127)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(150, 20)
        Me.TextBox22.TabIndex = 79
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(290, 1127)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(120, 20)
        Me.Label76.TabIndex = 80
        Me.Label76.Text = ""
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(416, 1127)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(150, 20)
        Me.TextBox29.TabIndex = 81
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(572, 1127)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(150, 20)
        Me.TextBox26.TabIndex = 82
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(728, 1127)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(150, 20)
        Me.TextBox27.TabIndex = 83
        '
        'ComboBox17
        '
        Me.ComboBox17.Location = New System.Drawing.Point(8, 1153)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox17.TabIndex = 84
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(164, 1153)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(150, 20)
        Me.TextBox24.TabIndex = 85
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(320, 1153)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(150, 20)
        Me.TextBox25.TabIndex = 86
        '
        'ComboBox16
        '
        Me.ComboBox16.Location = New System.Drawing.Point(476, 1153)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox16.TabIndex = 87
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(632, 1153)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(120, 20)
        Me.Label71.TabIndex = 88
        Me.Label71.Text = "بطاقة الدفع الثانية"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(758, 1153)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(120, 20)
        Me.Label70.TabIndex = 89
        Me.Label70.Text = ""
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(8, 1180)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(120, 20)
        Me.Label77.TabIndex = 90
        Me.Label77.Text = ""
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabControlPanel3)
        Me.TabControl2.Controls.Add(Me.TabControlPanel4)
        Me.TabControl2.Controls.Add(Me.TabControlPanel5)
        Me.TabControl2.Controls.Add(Me.TabControlPanel6)
        Me.TabControl2.Controls.Add(Me.TabControlPanel7)
        Me.TabControl2.Location = New System.Drawing.Point(8, 1206)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New System.Drawing.Size(962, 70)
        Me.TabControl2.TabIndex = 91
        Me.TabControl2.SelectedTabIndex = 0
        Me.TabControl2.Tabs.Add(Me.TabItem3)
        Me.TabControl2.Tabs.Add(Me.TabItem4)
        Me.TabControl2.Tabs.Add(Me.TabItem5)
        Me.TabControl2.Tabs.Add(Me.TabItem6)
        Me.TabControl2.Tabs.Add(Me.TabItem7)
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "التوصيل"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel4.TabItem = Me.TabItem4
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "العميل"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel5.TabItem = Me.TabItem5
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel5
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "الضريبة"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel6.TabItem = Me.TabItem6
        '
        'TabItem6
        '
        Me.TabItem6.AttachedControl = Me.TabControlPanel6
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.Text = "المندوب"
        '
        'TabControlPanel7
        '
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel7.TabItem = Me.TabItem7
        '
        'TabItem7
        '
        Me.TabItem7.AttachedControl = Me.TabControlPanel7
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.Text = "ملاحظات"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 1282)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "العملة"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(134, 1282)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 20)
        Me.Label78.TabIndex = 93
        Me.Label78.Text = ""
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(260, 1282)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 20)
        Me.Label67.TabIndex = 94
        Me.Label67.Text = "نسخ الاسم"
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(386, 1282)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(150, 20)
        Me.TextBox32.TabIndex = 95
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(542, 1282)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 96
        Me.Label54.Text = ""
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(668, 1282)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(150, 20)
        Me.TextBox19.TabIndex = 97
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(824, 1282)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(120, 20)
        Me.Label65.TabIndex = 98
        Me.Label65.Text = ""
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(8, 1308)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(150, 20)
        Me.TextBox31.TabIndex = 99
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(164, 1308)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(120, 20)
        Me.Label83.TabIndex = 100
        Me.Label83.Text = "رقم الجوال"
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(290, 1308)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(120, 20)
        Me.Label84.TabIndex = 101
        Me.Label84.Text = ""
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(416, 1308)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(120, 20)
        Me.Label81.TabIndex = 102
        Me.Label81.Text = ""
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(542, 1308)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(120, 20)
        Me.Label82.TabIndex = 103
        Me.Label82.Text = ""
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(668, 1308)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 20)
        Me.Label79.TabIndex = 104
        Me.Label79.Text = ""
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(794, 1308)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(120, 20)
        Me.Label85.TabIndex = 105
        Me.Label85.Text = ""
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(8, 1334)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(120, 20)
        Me.Label86.TabIndex = 106
        Me.Label86.Text = ""
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(134, 1334)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(150, 20)
        Me.TextBox33.TabIndex = 107
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(290, 1334)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(120, 20)
        Me.Label88.TabIndex = 108
        Me.Label88.Text = ""
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(416, 1334)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(150, 20)
        Me.TextBox35.TabIndex = 109
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(572, 1334)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(120, 20)
        Me.Label89.TabIndex = 110
        Me.Label89.Text = ""
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(698, 1334)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(150, 20)
        Me.TextBox36.TabIndex = 111
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(854, 1334)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(120, 20)
        Me.Label87.TabIndex = 112
        Me.Label87.Text = ""
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(8, 1360)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(150, 20)
        Me.TextBox34.TabIndex = 113
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(164, 1360)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 26)
        Me.Button13.TabIndex = 114
        Me.Button13.Text = "بطاقة عضوية"
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(270, 1360)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(120, 20)
        Me.Label90.TabIndex = 115
        Me.Label90.Text = "حساب الباقي النقدي"
        '
        'ComboBox18
        '
        Me.ComboBox18.Location = New System.Drawing.Point(396, 1360)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox18.TabIndex = 116
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button15)
        Me.GroupBox1.Location = New System.Drawing.Point(214, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(116, 54)
        Me.GroupBox1.TabIndex = 117
        Me.GroupBox1.Text = "القائمة"
        Me.GroupBox1.Visible = False
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(8, 20)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(100, 26)
        Me.Button15.TabIndex = 0
        Me.Button15.Text = "إغلاق"
        '
        'ListView6
        '
        Me.ListView6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader31})
        Me.ListView6.FullRowSelect = True
        Me.ListView6.HideSelection = False
        Me.ListView6.Location = New System.Drawing.Point(8, 1392)
        Me.ListView6.Name = "ListView6"
        Me.ListView6.Size = New System.Drawing.Size(450, 150)
        Me.ListView6.TabIndex = 118
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "رمز المادة"
        Me.ColumnHeader48.Width = 100
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "اسم المادة"
        Me.ColumnHeader49.Width = 100
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "أدنى سعر بيع"
        Me.ColumnHeader50.Width = 100
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "السعر"
        Me.ColumnHeader51.Width = 100
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "الفرق"
        Me.ColumnHeader31.Width = 100
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(464, 1392)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(120, 20)
        Me.Label91.TabIndex = 119
        Me.Label91.Text = ""
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(590, 1392)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(120, 20)
        Me.Label92.TabIndex = 120
        Me.Label92.Text = ""
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(716, 1392)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox3.TabIndex = 121
        Me.CheckBox3.Text = "حفظ طلب شراء"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(862, 1392)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(100, 26)
        Me.Button12.TabIndex = 122
        Me.Button12.Text = "حفظ طلب الشراء"
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(8, 1548)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(120, 20)
        Me.Label93.TabIndex = 123
        Me.Label93.Text = "الزيادة"
        '
        'ListView5
        '
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader35, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23})
        Me.ListView5.FullRowSelect = True
        Me.ListView5.HideSelection = False
        Me.ListView5.Location = New System.Drawing.Point(668, 1302)
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(450, 150)
        Me.ListView5.TabIndex = 124
        Me.ListView5.Visible = False
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "رقم الجوال"
        Me.ColumnHeader32.Width = 100
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "الاسم"
        Me.ColumnHeader33.Width = 100
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "رقم العضوية"
        Me.ColumnHeader35.Width = 100
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = ""
        Me.ColumnHeader15.Width = 100
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = ""
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = ""
        Me.ColumnHeader17.Width = 100
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = ""
        Me.ColumnHeader18.Width = 100
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = ""
        Me.ColumnHeader19.Width = 100
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = ""
        Me.ColumnHeader20.Width = 100
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = ""
        Me.ColumnHeader21.Width = 100
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = ""
        Me.ColumnHeader22.Width = 100
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = ""
        Me.ColumnHeader23.Width = 100
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(134, 1548)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox6.TabIndex = 125
        Me.CheckBox6.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Location = New System.Drawing.Point(336, 83)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(112, 38)
        Me.Panel3.TabIndex = 126
        Me.Panel3.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 26)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "إغلاق"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column53, Me.Column54, Me.Column30, Me.Column50, Me.Column51, Me.Column52, Me.Column31, Me.Column33, Me.Column34, Me.Column35, Me.Column36, Me.Column37, Me.Column38, Me.Column39, Me.Column40, Me.Column41, Me.Column42, Me.Column45, Me.Column46, Me.Column47, Me.Column48, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47})
        Me.DataGridView2.Location = New System.Drawing.Point(8, 1574)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(760, 200)
        Me.DataGridView2.TabIndex = 127
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = ""
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = ""
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = ""
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = ""
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = ""
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        '
        'Column53
        '
        Me.Column53.HeaderText = "تحديد"
        Me.Column53.Name = "Column53"
        '
        'Column54
        '
        Me.Column54.HeaderText = "رمز المادة"
        Me.Column54.Name = "Column54"
        '
        'Column30
        '
        Me.Column30.HeaderText = "اسم المادة"
        Me.Column30.Name = "Column30"
        '
        'Column50
        '
        Me.Column50.HeaderText = "اللون"
        Me.Column50.Name = "Column50"
        '
        'Column51
        '
        Me.Column51.HeaderText = "المصدر"
        Me.Column51.Name = "Column51"
        '
        'Column52
        '
        Me.Column52.HeaderText = "الوصف"
        Me.Column52.Name = "Column52"
        '
        'Column31
        '
        Me.Column31.HeaderText = "الوحدة"
        Me.Column31.Name = "Column31"
        '
        'Column33
        '
        Me.Column33.HeaderText = "باركود 2"
        Me.Column33.Name = "Column33"
        '
        'Column34
        '
        Me.Column34.HeaderText = "وحدة 2"
        Me.Column34.Name = "Column34"
        '
        'Column35
        '
        Me.Column35.HeaderText = "باركود 3"
        Me.Column35.Name = "Column35"
        '
        'Column36
        '
        Me.Column36.HeaderText = "وحدة 3"
        Me.Column36.Name = "Column36"
        '
        'Column37
        '
        Me.Column37.HeaderText = "الكمية الحالية"
        Me.Column37.Name = "Column37"
        '
        'Column38
        '
        Me.Column38.HeaderText = "سعر الجملة"
        Me.Column38.Name = "Column38"
        '
        'Column39
        '
        Me.Column39.HeaderText = "سعر 1/2 الجملة"
        Me.Column39.Name = "Column39"
        '
        'Column40
        '
        Me.Column40.HeaderText = "سعر الموزع"
        Me.Column40.Name = "Column40"
        '
        'Column41
        '
        Me.Column41.HeaderText = "سعر التصدير"
        Me.Column41.Name = "Column41"
        '
        'Column42
        '
        Me.Column42.HeaderText = "سعر المفرق"
        Me.Column42.Name = "Column42"
        '
        'Column45
        '
        Me.Column45.HeaderText = "سعر المستهلك"
        Me.Column45.Name = "Column45"
        '
        'Column46
        '
        Me.Column46.HeaderText = "الوسطي"
        Me.Column46.Name = "Column46"
        '
        'Column47
        '
        Me.Column47.HeaderText = "آخر شراء"
        Me.Column47.Name = "Column47"
        '
        'Column48
        '
        Me.Column48.HeaderText = "آخر بيع"
        Me.Column48.Name = "Column48"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(774, 1574)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(150, 20)
        Me.TextBox10.TabIndex = 128
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 1780)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 129
        Me.Label44.Text = ""
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(134, 1780)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.TabIndex = 130
        Me.Button3.Text = "بطاقة المادة"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(240, 1780)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 131
        Me.Label10.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(366, 1780)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 132
        Me.Label31.Text = ""
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(492, 1780)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox2.TabIndex = 133
        Me.CheckBox2.Text = "تحديد الكل"
        '
        'Label175
        '
        Me.Label175.Location = New System.Drawing.Point(638, 1780)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(120, 20)
        Me.Label175.TabIndex = 134
        Me.Label175.Text = ""
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(764, 1780)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.TabIndex = 135
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 1812)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox1.TabIndex = 136
        Me.CheckBox1.Text = "إخفاء"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(154, 1812)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 137
        Me.Label24.Text = ""
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(280, 1812)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(120, 20)
        Me.Label74.TabIndex = 138
        Me.Label74.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(406, 1812)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 139
        Me.Button1.Text = "إضافة المحدد"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(512, 1812)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 140
        Me.Label40.Text = "إغلاق"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(638, 1812)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 141
        Me.Label32.Text = "الضريبة"
        '
        'ComboBox15
        '
        Me.ComboBox15.Location = New System.Drawing.Point(764, 1812)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox15.TabIndex = 142
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 1844)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 143
        Me.Label15.Text = ""
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(134, 1844)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(120, 20)
        Me.Label94.TabIndex = 144
        Me.Label94.Text = "الرقم الضريبي للمشتري"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(260, 1844)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(150, 20)
        Me.TextBox28.TabIndex = 145
        '
        'ComboBox21
        '
        Me.ComboBox21.Items.AddRange(New Object() {"مبيعات للمواطنين", "الصادرات", "مبيعات ضريبية الى منشأة", "مبيعات ضريبية الى فرد"})
        Me.ComboBox21.Location = New System.Drawing.Point(416, 1844)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox21.TabIndex = 146
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(572, 1844)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 147
        Me.Label16.Text = "نوع المبيعات"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(698, 1844)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(150, 20)
        Me.TextBox30.TabIndex = 148
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(8, 1871)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(150, 20)
        Me.TextBox37.TabIndex = 149
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(164, 1871)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(120, 20)
        Me.Label95.TabIndex = 150
        Me.Label95.Text = ""
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(290, 1871)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(150, 20)
        Me.TextBox38.TabIndex = 151
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(446, 1871)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(120, 20)
        Me.Label96.TabIndex = 152
        Me.Label96.Text = ""
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(572, 1871)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(150, 20)
        Me.TextBox39.TabIndex = 153
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(728, 1871)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(120, 20)
        Me.Label98.TabIndex = 154
        Me.Label98.Text = ""
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(854, 1871)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(120, 20)
        Me.Label100.TabIndex = 155
        Me.Label100.Text = ""
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.HeaderText = ""
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(8, 1897)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox3.TabIndex = 156
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(114, 1897)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(100, 26)
        Me.Button14.TabIndex = 157
        Me.Button14.Text = "تحميل الشعار"
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(220, 1897)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox4.TabIndex = 158
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(326, 1897)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox5.TabIndex = 159
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(432, 1897)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(100, 26)
        Me.Button16.TabIndex = 160
        Me.Button16.Text = "تقريب"
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(538, 1897)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox6.TabIndex = 161
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(644, 1897)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(120, 20)
        Me.Label107.TabIndex = 162
        Me.Label107.Text = ""
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(770, 1897)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(120, 20)
        Me.Label106.TabIndex = 163
        Me.Label106.Text = "الإجمالي مع الضريبة"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 1983)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 164
        Me.Label26.Text = ""
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(134, 1983)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(120, 20)
        Me.Label104.TabIndex = 165
        Me.Label104.Text = ""
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(260, 1983)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(150, 20)
        Me.TextBox40.TabIndex = 166
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(416, 1983)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(150, 20)
        Me.TextBox41.TabIndex = 167
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(572, 1983)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 168
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(728, 1983)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 95)
        Me.ListBox1.TabIndex = 169
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(8, 2084)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(150, 20)
        Me.TextBox42.TabIndex = 170
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(164, 2084)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox7.TabIndex = 171
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(270, 2084)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 172
        Me.Label17.Text = "اسم الحساب"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(396, 2084)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(150, 20)
        Me.TextBox44.TabIndex = 173
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(552, 2084)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 174
        Me.Label14.Text = "رقم الجوال"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(678, 2084)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(150, 20)
        Me.TextBox43.TabIndex = 175
        '
        'ButtonX2
        '
        Me.ButtonX2.Location = New System.Drawing.Point(834, 2084)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(100, 26)
        Me.ButtonX2.TabIndex = 176
        Me.ButtonX2.Text = "مدير العملاء"
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(8, 2170)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox9.TabIndex = 177
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(114, 2170)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(150, 20)
        Me.TextBox45.TabIndex = 178
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(270, 2170)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox8.TabIndex = 179
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(376, 2170)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(120, 20)
        Me.Label108.TabIndex = 180
        Me.Label108.Text = ""
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(502, 2170)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 20)
        Me.Label61.TabIndex = 181
        Me.Label61.Text = ""
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(628, 2170)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(120, 20)
        Me.Label105.TabIndex = 182
        Me.Label105.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(754, 2170)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 183
        Me.Label34.Text = ""
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(8, 2256)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 184
        Me.Label47.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(134, 2256)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 185
        Me.Label23.Text = ""
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(260, 2256)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(150, 20)
        Me.TextBox46.TabIndex = 186
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(416, 2256)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 187
        Me.Label33.Text = ""
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(542, 2256)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(120, 20)
        Me.Label109.TabIndex = 188
        Me.Label109.Text = ""
        '
        'ComboBox22
        '
        Me.ComboBox22.Location = New System.Drawing.Point(668, 2256)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox22.TabIndex = 189
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.ButtonX1)
        Me.GroupPanel1.Location = New System.Drawing.Point(454, 83)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(112, 62)
        Me.GroupPanel1.TabIndex = 190
        Me.GroupPanel1.Text = "خيارات"
        Me.GroupPanel1.Visible = False
        '
        'ButtonX1
        '
        Me.ButtonX1.Location = New System.Drawing.Point(6, 6)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(100, 26)
        Me.ButtonX1.TabIndex = 0
        Me.ButtonX1.Text = "تعديل كل الفواتير"
        '
        'ComboBox23
        '
        Me.ComboBox23.Location = New System.Drawing.Point(824, 2256)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox23.TabIndex = 191
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(8, 2283)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(150, 20)
        Me.TextBox47.TabIndex = 192
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(164, 2283)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(120, 20)
        Me.Label110.TabIndex = 193
        Me.Label110.Text = ""
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(290, 2283)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(150, 20)
        Me.TextBox48.TabIndex = 194
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(446, 2283)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton3.TabIndex = 195
        Me.RadioButton3.Text = "خصم بالضرب"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(592, 2283)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton4.TabIndex = 196
        Me.RadioButton4.Text = "خصم بالتقسيم"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(738, 2283)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(150, 20)
        Me.TextBox18.TabIndex = 197
        '
        'Label120
        '
        Me.Label120.Location = New System.Drawing.Point(8, 2309)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(120, 20)
        Me.Label120.TabIndex = 198
        Me.Label120.Text = ""
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(134, 2309)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 199
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(290, 2309)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(150, 20)
        Me.TextBox17.TabIndex = 200
        '
        'ListBox6
        '
        Me.ListBox6.Location = New System.Drawing.Point(446, 2309)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(200, 95)
        Me.ListBox6.TabIndex = 201
        '
        'ListBox5
        '
        Me.ListBox5.Location = New System.Drawing.Point(652, 2309)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(200, 95)
        Me.ListBox5.TabIndex = 202
        '
        'ListBox7
        '
        Me.ListBox7.Location = New System.Drawing.Point(8, 2410)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(200, 95)
        Me.ListBox7.TabIndex = 203
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(214, 2410)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox10.TabIndex = 204
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(370, 2410)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 20)
        Me.Label37.TabIndex = 205
        Me.Label37.Text = "نوع الفاتورة"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(496, 2410)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 206
        Me.Label36.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(622, 2410)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 20)
        Me.Label38.TabIndex = 207
        Me.Label38.Text = "إغلاق"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel7, Me.ToolStripComboBox3, Me.ToolStripMenuItem29, Me.ToolStripButton4, Me.ToolStripMenuItem33, Me.ToolStripButton1, Me.ToolStripComboBox4, Me.ToolStripLabel8, Me.ToolStripLabel9, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripMenuItem, Me.ToolStripMenuItem14, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22, Me.ToolStripMenuItem23, Me.ToolStripMenuItem24, Me.ToolStripMenuItem25, Me.ToolStripMenuItem26, Me.ToolStripMenuItemb1, Me.ToolStripMenuItem27, Me.ToolStripSplitButton3, Me.ToolStripLabel6, Me.ToolStripComboBox2, Me.ToolStripTextBox1, Me.ToolStripLabel3, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripLabel4, Me.ToolStripLabel5, Me.ToolStripButton10})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(990, 25)
        Me.MenuStrip1.TabIndex = 208
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Text = ""
        '
        'ToolStripComboBox3
        '
        Me.ToolStripComboBox3.Name = "ToolStripComboBox3"
        Me.ToolStripComboBox3.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Text = "أسعار المادة"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "طباعة الجدول"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Text = "اختيار مواد متعددة"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "جديد"
        '
        'ToolStripComboBox4
        '
        Me.ToolStripComboBox4.Name = "ToolStripComboBox4"
        Me.ToolStripComboBox4.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Text = "المستخدم المعدل"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Text = ""
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Text = "طباعة نقطة بيع"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Text = "طباعة"
        '
        'ToolStripMenuItem
        '
        Me.ToolStripMenuItem.Name = "ToolStripMenuItem"
        Me.ToolStripMenuItem.Text = "ملف"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Text = "حذف"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Text = "جديد"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Text = "حفظ"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Text = "استيراد من Excel"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Text = "طباعة"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Text = "خيارات"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Text = "طباعة نقطة بيع"
        '
        'ToolStripMenuItemb1
        '
        Me.ToolStripMenuItemb1.Name = "ToolStripMenuItemb1"
        Me.ToolStripMenuItemb1.Text = ""
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Text = "التقريب"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'ToolStripSplitButton3
        '
        Me.ToolStripSplitButton3.Name = "ToolStripSplitButton3"
        Me.ToolStripSplitButton3.Text = "طباعة"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "جملة"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "1/2 جملة"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "تصدير"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "مفرق"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "مستهلك"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "سعر آخر بيع عام"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Text = "سعر آخر بيع للزبون"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Text = "السعر الوسطي"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Text = "سعر آخر شراء"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Text = "رقم الفاتورة"
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = ""
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "الأولى"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "السابقة"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "التالية"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "الأخيرة"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "حفظ"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "حذف"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Text = "تعديل فاتورة"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Text = "فاتورة جديدة"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "سند قبض"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TextBox16)
        Me.Panel2.Controls.Add(Me.Label102)
        Me.Panel2.Controls.Add(Me.TextBox23)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Location = New System.Drawing.Point(572, 83)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(288, 96)
        Me.Panel2.TabIndex = 209
        Me.Panel2.Visible = False
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(6, 6)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(150, 20)
        Me.TextBox16.TabIndex = 0
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(162, 6)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(120, 20)
        Me.Label102.TabIndex = 1
        Me.Label102.Text = ""
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(6, 32)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(150, 20)
        Me.TextBox23.TabIndex = 2
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(162, 32)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "إغلاق"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(6, 64)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 26)
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "تعديل"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(748, 2410)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 210
        Me.Label39.Text = ""
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Button52)
        Me.GroupBox23.Location = New System.Drawing.Point(866, 83)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(116, 54)
        Me.GroupBox23.TabIndex = 211
        Me.GroupBox23.Text = "النسخة التجريبية"
        Me.GroupBox23.Visible = False
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(8, 20)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(100, 26)
        Me.Button52.TabIndex = 0
        Me.Button52.Text = "إغلاق"
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(874, 2410)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(100, 26)
        Me.Button51.TabIndex = 212
        Me.Button51.Text = "الاتصال بنا"
        '
        'Label218
        '
        Me.Label218.Location = New System.Drawing.Point(8, 2511)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(120, 20)
        Me.Label218.TabIndex = 213
        Me.Label218.Text = ""
        '
        'Label186
        '
        Me.Label186.Location = New System.Drawing.Point(134, 2511)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(120, 20)
        Me.Label186.TabIndex = 214
        Me.Label186.Text = ""
        '
        'Label185
        '
        Me.Label185.Location = New System.Drawing.Point(260, 2511)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(120, 20)
        Me.Label185.TabIndex = 215
        Me.Label185.Text = ""
        '
        'Label191
        '
        Me.Label191.Location = New System.Drawing.Point(386, 2511)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(120, 20)
        Me.Label191.TabIndex = 216
        Me.Label191.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(512, 2511)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 20)
        Me.Label41.TabIndex = 217
        Me.Label41.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(638, 2511)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 20)
        Me.Label42.TabIndex = 218
        Me.Label42.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(764, 2511)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox1.TabIndex = 219
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = ""
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(8, 2597)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 220
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(164, 2597)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 20)
        Me.Label50.TabIndex = 221
        Me.Label50.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(290, 2597)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 20)
        Me.Label51.TabIndex = 222
        Me.Label51.Text = ""
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(416, 2597)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(150, 20)
        Me.TextBox9.TabIndex = 223
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(572, 2597)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox12.TabIndex = 224
        '
        'CalendarColumn2
        '
        Me.CalendarColumn2.HeaderText = ""
        Me.CalendarColumn2.Name = "CalendarColumn2"
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(728, 2597)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox13.TabIndex = 225
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = ""
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = ""
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = ""
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = ""
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = ""
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(8, 2624)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 20)
        Me.Label52.TabIndex = 226
        Me.Label52.Text = "طريقة التسليم"
        '
        'ComboBox14
        '
        Me.ComboBox14.Items.AddRange(New Object() {"أمر تسليم", "مباشر"})
        Me.ComboBox14.Location = New System.Drawing.Point(134, 2624)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox14.TabIndex = 227
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(290, 2624)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 20)
        Me.Label53.TabIndex = 228
        Me.Label53.Text = ""
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(416, 2624)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 20)
        Me.ProgressBar1.TabIndex = 229
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(572, 2624)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 20)
        Me.Label72.TabIndex = 230
        Me.Label72.Text = ""
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(698, 2624)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(120, 20)
        Me.Label69.TabIndex = 231
        Me.Label69.Text = ""
        '
        'Label216
        '
        Me.Label216.Location = New System.Drawing.Point(824, 2624)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(120, 20)
        Me.Label216.TabIndex = 232
        Me.Label216.Text = ""
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(8, 2651)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker2.TabIndex = 233
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(164, 2651)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(200, 95)
        Me.ListBox3.TabIndex = 234
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Button9)
        Me.GroupBox22.Location = New System.Drawing.Point(8, 83)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(116, 54)
        Me.GroupBox22.TabIndex = 235
        Me.GroupBox22.Text = "تأكيد الحفظ"
        Me.GroupBox22.Visible = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(8, 20)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 26)
        Me.Button9.TabIndex = 0
        Me.Button9.Text = "إلغاء"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(370, 2651)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 26)
        Me.Button8.TabIndex = 236
        Me.Button8.Text = "حفظ"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 237
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton12, Me.ToolStripButton5, Me.ToolStripButton11, Me.ToolStripComboBox1, Me.ToolStripMenuItem3, Me.ToolStripMenuItem7, Me.ToolStripMenuItem20})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 50)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip2.TabIndex = 238
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "تحديث الأسعار"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "إغلاق"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "تذكير"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "موزع"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Text = "رصيد الكمية"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Text = "حركة المادة"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(476, 2651)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 20)
        Me.Label46.TabIndex = 239
        Me.Label46.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(130, 83)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 40)
        Me.Panel1.TabIndex = 240
        Me.Panel1.Visible = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(602, 2651)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 241
        Me.Label9.Text = "سعر الصرف"
        '
        'ListView7
        '
        Me.ListView7.FullRowSelect = True
        Me.ListView7.HideSelection = False
        Me.ListView7.Location = New System.Drawing.Point(396, 2104)
        Me.ListView7.Name = "ListView7"
        Me.ListView7.Size = New System.Drawing.Size(450, 150)
        Me.ListView7.TabIndex = 242
        Me.ListView7.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(728, 2651)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 243
        Me.Button5.Text = "بحث التالي"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadioButton8)
        Me.Panel5.Controls.Add(Me.RadioButton7)
        Me.Panel5.Controls.Add(Me.RadioButton6)
        Me.Panel5.Location = New System.Drawing.Point(8, 2752)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(298, 58)
        Me.Panel5.TabIndex = 244
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.Text = "بحث كلمات متشابهة"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.Text = "يبدأ بـ"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(6, 32)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton6.TabIndex = 2
        Me.RadioButton6.Text = "يحتوي على"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.RadioButton5)
        Me.Panel6.Controls.Add(Me.RadioButton2)
        Me.Panel6.Location = New System.Drawing.Point(312, 2752)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(298, 32)
        Me.Panel6.TabIndex = 245
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.Text = "حسب الأرقام"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "حسب الفرع"
        '
        'ToolTip1
        '
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'Process2
        '
        Me.Process2.StartInfo.Domain = ""
        Me.Process2.StartInfo.LoadUserProfile = False
        Me.Process2.StartInfo.Password = Nothing
        Me.Process2.StartInfo.StandardErrorEncoding = Nothing
        Me.Process2.StartInfo.StandardOutputEncoding = Nothing
        Me.Process2.StartInfo.UserName = ""
        Me.Process2.SynchronizingObject = Me
        '
        'Process3
        '
        Me.Process3.StartInfo.Domain = ""
        Me.Process3.StartInfo.LoadUserProfile = False
        Me.Process3.StartInfo.Password = Nothing
        Me.Process3.StartInfo.StandardErrorEncoding = Nothing
        Me.Process3.StartInfo.StandardOutputEncoding = Nothing
        Me.Process3.StartInfo.UserName = ""
        Me.Process3.SynchronizingObject = Me
        '
        'Process4
        '
        Me.Process4.StartInfo.Domain = ""
        Me.Process4.StartInfo.LoadUserProfile = False
        Me.Process4.StartInfo.Password = Nothing
        Me.Process4.StartInfo.StandardErrorEncoding = Nothing
        Me.Process4.StartInfo.StandardOutputEncoding = Nothing
        Me.Process4.StartInfo.UserName = ""
        Me.Process4.SynchronizingObject = Me
        '
        'Process5
        '
        Me.Process5.StartInfo.Domain = ""
        Me.Process5.StartInfo.LoadUserProfile = False
        Me.Process5.StartInfo.Password = Nothing
        Me.Process5.StartInfo.StandardErrorEncoding = Nothing
        Me.Process5.StartInfo.StandardOutputEncoding = Nothing
        Me.Process5.StartInfo.UserName = ""
        Me.Process5.SynchronizingObject = Me
        '
        'Process6
        '
        Me.Process6.StartInfo.Domain = ""
        Me.Process6.StartInfo.LoadUserProfile = False
        Me.Process6.StartInfo.Password = Nothing
        Me.Process6.StartInfo.StandardErrorEncoding = Nothing
        Me.Process6.StartInfo.StandardOutputEncoding = Nothing
        Me.Process6.StartInfo.UserName = ""
        Me.Process6.SynchronizingObject = Me
        '
        'PrintDocument1
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form253
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 720)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListView5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox23)
        Me.Controls.Add(Me.GroupBox22)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ListView7)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.ComboBox19)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.DomainUpDown1)
        Me.Controls.Add(Me.Label207)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.ListBox13)
        Me.Controls.Add(Me.ComboBox9)
        Me.Controls.Add(Me.ComboBox8)
        Me.Controls.Add(Me.Label125)
        Me.Controls.Add(Me.Label126)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.Label111)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.DateTimePicker3)
        Me.Controls.Add(Me.DateTimePicker4)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.ComboBox11)
        Me.Controls.Add(Me.ComboBox20)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ListView4)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.ComboBox17)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.ComboBox16)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.TextBox35)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.TextBox36)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.TextBox34)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.ComboBox18)
        Me.Controls.Add(Me.ListView6)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label175)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.ComboBox15)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.ComboBox21)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.TextBox37)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.TextBox38)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.TextBox39)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.Label107)
        Me.Controls.Add(Me.Label106)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.TextBox40)
        Me.Controls.Add(Me.TextBox41)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox42)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox44)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox43)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.TextBox45)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.Label108)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label105)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TextBox46)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label109)
        Me.Controls.Add(Me.ComboBox22)
        Me.Controls.Add(Me.ComboBox23)
        Me.Controls.Add(Me.TextBox47)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.TextBox48)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Label120)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.ListBox6)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.ListBox7)
        Me.Controls.Add(Me.ComboBox10)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Button51)
        Me.Controls.Add(Me.Label218)
        Me.Controls.Add(Me.Label186)
        Me.Controls.Add(Me.Label185)
        Me.Controls.Add(Me.Label191)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.ComboBox12)
        Me.Controls.Add(Me.ComboBox13)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.ComboBox14)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label216)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form253"
        Me.Text = "فاتورة مبيعات"
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControlPanel7.ResumeLayout(False)
        Me.TabControlPanel7.PerformLayout()
        Me.TabControlPanel6.ResumeLayout(False)
        Me.TabControlPanel6.PerformLayout()
        Me.TabControlPanel5.ResumeLayout(False)
        Me.TabControlPanel5.PerformLayout()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.TabControlPanel4.PerformLayout()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.TabControlPanel3.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.TabControlPanel1.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
    Friend WithEvents Column56 As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ListView7 As System.Windows.Forms.ListView
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
End Class
