Partial Class Form89
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents TextBox40 As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents TextBox47 As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents TextBox48 As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents Label58 As Label
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents Label62 As Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(134, 58)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 0
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(134, 78)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(250, 120)
        Me.ListBox3.TabIndex = 1
        Me.ListBox3.Visible = False
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(290, 58)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(120, 20)
        Me.Label63.TabIndex = 2
        Me.Label63.Text = "اسم حساب العميل"
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(290, 885)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(150, 20)
        Me.TextBox59.TabIndex = 3
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(446, 885)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 20)
        Me.Label64.TabIndex = 4
        Me.Label64.Text = ""
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(572, 58)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(150, 20)
        Me.TextBox60.TabIndex = 5
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(728, 58)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(120, 20)
        Me.Label65.TabIndex = 6
        Me.Label65.Text = ""
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(8, 84)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(150, 20)
        Me.TextBox61.TabIndex = 7
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(164, 84)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(120, 20)
        Me.Label66.TabIndex = 8
        Me.Label66.Text = ""
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(290, 84)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(150, 20)
        Me.TextBox62.TabIndex = 9
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(446, 84)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 20)
        Me.Label67.TabIndex = 10
        Me.Label67.Text = ""
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(572, 84)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(150, 20)
        Me.TextBox63.TabIndex = 11
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(728, 84)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 20)
        Me.Label68.TabIndex = 12
        Me.Label68.Text = ""
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(8, 110)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(150, 20)
        Me.TextBox64.TabIndex = 13
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(164, 110)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(120, 20)
        Me.Label69.TabIndex = 14
        Me.Label69.Text = ""
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(290, 110)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(150, 20)
        Me.TextBox65.TabIndex = 15
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(446, 110)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(120, 20)
        Me.Label70.TabIndex = 16
        Me.Label70.Text = ""
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(572, 110)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(150, 20)
        Me.TextBox66.TabIndex = 17
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(728, 110)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(150, 20)
        Me.TextBox67.TabIndex = 18
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(164, 188)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(120, 20)
        Me.Label71.TabIndex = 19
        Me.Label71.Text = "الدفعة الأولى"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(446, 188)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 20)
        Me.Label72.TabIndex = 20
        Me.Label72.Text = "تاريخ الدفعة الأولى"
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(260, 136)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(150, 20)
        Me.TextBox68.TabIndex = 21
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(416, 136)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(120, 20)
        Me.Label73.TabIndex = 22
        Me.Label73.Text = ""
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(728, 188)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(120, 20)
        Me.Label74.TabIndex = 23
        Me.Label74.Text = "فترة الأقساط"
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(668, 136)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(150, 20)
        Me.TextBox69.TabIndex = 24
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(824, 136)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(120, 20)
        Me.Label75.TabIndex = 25
        Me.Label75.Text = ""
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(8, 162)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(150, 20)
        Me.TextBox71.TabIndex = 26
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(164, 162)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(120, 20)
        Me.Label77.TabIndex = 27
        Me.Label77.Text = ""
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(290, 162)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(150, 20)
        Me.TextBox70.TabIndex = 28
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(446, 162)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(120, 20)
        Me.Label76.TabIndex = 29
        Me.Label76.Text = ""
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(572, 162)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(150, 20)
        Me.TextBox72.TabIndex = 30
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(728, 162)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 20)
        Me.Label78.TabIndex = 31
        Me.Label78.Text = ""
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(8, 188)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(150, 20)
        Me.TextBox20.TabIndex = 32
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.Location = New System.Drawing.Point(290, 188)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker4.TabIndex = 33
        '
        'ComboBox11
        '
        Me.ComboBox11.Items.AddRange(New Object() {"شهري", "اسبوعي"})
        Me.ComboBox11.Location = New System.Drawing.Point(572, 188)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox11.TabIndex = 34
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(464, 301)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(150, 20)
        Me.TextBox22.TabIndex = 35
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(290, 188)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 36
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(214, 591)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(150, 20)
        Me.TextBox14.TabIndex = 37
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(8, 215)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(450, 150)
        Me.ListView1.TabIndex = 38
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "رقم القسط"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "تاريخ الاستحقاق"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "القسط"
        Me.ColumnHeader3.Width = 110
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "المتبقي"
        Me.ColumnHeader4.Width = 110
        '
        'PictureBox11
        '
        Me.PictureBox11.Location = New System.Drawing.Point(464, 215)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox11.TabIndex = 39
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(570, 215)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox7.TabIndex = 40
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(676, 215)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox8.TabIndex = 41
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(782, 215)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox9.TabIndex = 42
        '
        'PictureBox10
        '
        Me.PictureBox10.Location = New System.Drawing.Point(8, 371)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox10.TabIndex = 43
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(114, 371)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox5.TabIndex = 44
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(220, 371)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox4.TabIndex = 45
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(326, 371)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox3.TabIndex = 46
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(432, 371)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox2.TabIndex = 47
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(538, 371)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox1.TabIndex = 48
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(644, 371)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(150, 20)
        Me.TextBox24.TabIndex = 49
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(800, 371)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 50
        Me.Label28.Text = ""
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(8, 457)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(150, 20)
        Me.TextBox21.TabIndex = 51
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(164, 457)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = ""
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(290, 457)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(150, 20)
        Me.TextBox19.TabIndex = 53
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(446, 457)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 54
        Me.Label20.Text = ""
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(572, 457)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(150, 20)
        Me.TextBox27.TabIndex = 55
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(728, 457)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(150, 20)
        Me.TextBox26.TabIndex = 56
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(8, 483)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(150, 20)
        Me.TextBox25.TabIndex = 57
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(164, 483)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 58
        Me.Label29.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(652, 591)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 59
        Me.Label32.Text = "اسم العميل"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(370, 591)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 60
        Me.Label31.Text = "رصيد الحساب"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(542, 483)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(150, 20)
        Me.TextBox30.TabIndex = 61
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(698, 483)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 20)
        Me.Label35.TabIndex = 62
        Me.Label35.Text = "العنوان"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(824, 483)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(150, 20)
        Me.TextBox28.TabIndex = 63
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(620, 327)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 64
        Me.Label33.Text = "عدد الأقساط"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(134, 509)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(150, 20)
        Me.TextBox29.TabIndex = 65
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(290, 509)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 66
        Me.Label34.Text = "هاتف المنزل"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(416, 509)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(150, 20)
        Me.TextBox31.TabIndex = 67
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(572, 509)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 68
        Me.Label36.Text = ""
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(698, 509)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(150, 20)
        Me.TextBox32.TabIndex = 69
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(854, 509)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 20)
        Me.Label37.TabIndex = 70
        Me.Label37.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(620, 301)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 20)
        Me.Label38.TabIndex = 71
        Me.Label38.Text = "القسط"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(134, 535)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(150, 20)
        Me.TextBox33.TabIndex = 72
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(290, 535)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 73
        Me.Label39.Text = ""
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(416, 535)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(150, 20)
        Me.TextBox34.TabIndex = 74
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(572, 535)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 20)
        Me.Label41.TabIndex = 75
        Me.Label41.Text = ""
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(698, 535)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(150, 20)
        Me.TextBox35.TabIndex = 76
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(8, 561)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(150, 20)
        Me.TextBox36.TabIndex = 77
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(164, 561)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 20)
        Me.Label42.TabIndex = 78
        Me.Label42.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(290, 561)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 20)
        Me.Label43.TabIndex = 79
        Me.Label43.Text = ""
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(416, 561)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker2.TabIndex = 80
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(572, 561)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(150, 20)
        Me.TextBox37.TabIndex = 81
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(728, 561)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 82
        Me.Label44.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(8, 587)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox1.TabIndex = 83
        Me.GroupBox1.Text = ""
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Location = New System.Drawing.Point(8, 653)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New System.Drawing.Size(962, 70)
        Me.TabControl2.TabIndex = 84
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(0, 0)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = ""
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(0, 0)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = ""
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(0, 0)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = ""
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(0, 0)
        Me.TabPage9.TabIndex = 3
        Me.TabPage9.Text = ""
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(8, 729)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(150, 20)
        Me.TextBox40.TabIndex = 85
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(164, 729)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 86
        Me.Label47.Text = ""
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(290, 729)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(150, 20)
        Me.TextBox39.TabIndex = 87
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(446, 729)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 20)
        Me.Label46.TabIndex = 88
        Me.Label46.Text = ""
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(572, 729)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(150, 20)
        Me.TextBox38.TabIndex = 89
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(728, 729)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 90
        Me.Label45.Text = ""
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(8, 755)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(150, 20)
        Me.TextBox41.TabIndex = 91
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(164, 755)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 20)
        Me.Label48.TabIndex = 92
        Me.Label48.Text = ""
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(290, 755)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(150, 20)
        Me.TextBox42.TabIndex = 93
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(446, 755)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(150, 20)
        Me.TextBox44.TabIndex = 94
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(602, 755)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 20)
        Me.Label50.TabIndex = 95
        Me.Label50.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(370, 617)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 20)
        Me.Label51.TabIndex = 96
        Me.Label51.Text = "هاتف العمل"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(8, 781)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(150, 20)
        Me.TextBox43.TabIndex = 97
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(164, 781)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(150, 20)
        Me.TextBox45.TabIndex = 98
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(320, 781)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 20)
        Me.Label49.TabIndex = 99
        Me.Label49.Text = ""
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(652, 617)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 20)
        Me.Label52.TabIndex = 100
        Me.Label52.Text = "رقم الجوال"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(572, 781)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(150, 20)
        Me.TextBox46.TabIndex = 101
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(728, 781)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 20)
        Me.Label53.TabIndex = 102
        Me.Label53.Text = ""
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(8, 807)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(150, 20)
        Me.TextBox47.TabIndex = 103
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(164, 807)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 104
        Me.Label54.Text = ""
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(290, 807)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(150, 20)
        Me.TextBox48.TabIndex = 105
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(446, 807)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 20)
        Me.Label55.TabIndex = 106
        Me.Label55.Text = ""
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(572, 807)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(150, 20)
        Me.TextBox49.TabIndex = 107
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(728, 807)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 20)
        Me.Label56.TabIndex = 108
        Me.Label56.Text = ""
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(8, 833)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(150, 20)
        Me.TextBox50.TabIndex = 109
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(164, 833)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 20)
        Me.Label57.TabIndex = 110
        Me.Label57.Text = ""
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(290, 833)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(150, 20)
        Me.TextBox51.TabIndex = 111
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(446, 833)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.TabIndex = 112
        Me.Label58.Text = ""
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(572, 833)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(150, 20)
        Me.TextBox53.TabIndex = 113
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(728, 833)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 114
        Me.Label59.Text = ""
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(8, 859)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(150, 20)
        Me.TextBox54.TabIndex = 115
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(164, 859)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(150, 20)
        Me.TextBox55.TabIndex = 116
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(320, 859)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.TabIndex = 117
        Me.Label60.Text = ""
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(446, 859)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 20)
        Me.Label61.TabIndex = 118
        Me.Label61.Text = ""
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(572, 859)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(150, 20)
        Me.TextBox56.TabIndex = 119
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(728, 859)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(150, 20)
        Me.TextBox57.TabIndex = 120
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(8, 885)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(150, 20)
        Me.TextBox58.TabIndex = 121
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(164, 885)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 20)
        Me.Label62.TabIndex = 122
        Me.Label62.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 58)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 123
        Me.Label40.Text = "عرض الحسابات"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(464, 327)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(150, 20)
        Me.TextBox13.TabIndex = 124
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(572, 885)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(150, 20)
        Me.TextBox23.TabIndex = 125
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(728, 885)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 126
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 911)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 127
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(164, 911)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(150, 20)
        Me.TextBox5.TabIndex = 128
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(320, 911)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(150, 20)
        Me.TextBox52.TabIndex = 129
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(476, 911)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 130
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(496, 591)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(150, 20)
        Me.TextBox12.TabIndex = 131
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(788, 911)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(150, 20)
        Me.TextBox11.TabIndex = 132
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(214, 617)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(150, 20)
        Me.TextBox10.TabIndex = 133
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(496, 617)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(150, 20)
        Me.TextBox9.TabIndex = 134
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(320, 937)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(150, 20)
        Me.TextBox8.TabIndex = 135
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(476, 937)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 136
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(632, 937)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 137
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(788, 937)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(150, 20)
        Me.TextBox15.TabIndex = 138
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(8, 963)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(150, 20)
        Me.TextBox16.TabIndex = 139
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(164, 963)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(150, 20)
        Me.TextBox17.TabIndex = 140
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(320, 963)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(150, 20)
        Me.TextBox18.TabIndex = 141
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(476, 963)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 142
        Me.Label18.Text = ""
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(602, 963)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(120, 20)
        Me.Label123.TabIndex = 143
        Me.Label123.Text = ""
        '
        'Label178
        '
        Me.Label178.Location = New System.Drawing.Point(728, 963)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(120, 20)
        Me.Label178.TabIndex = 144
        Me.Label178.Text = ""
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(8, 989)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(962, 70)
        Me.TabControl1.TabIndex = 145
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(0, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "بيانات البطاقة"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(0, 0)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "جدول الأقساط"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripTextBox1, Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripLabel3, Me.ToolStripLabel5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 146
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "طباعة"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "حفظ"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "جديد"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = ""
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Text = "بطاقة جديدة"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton5, Me.ToolStripButton3, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip2.TabIndex = 147
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "إغلاق"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "حذف"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "الأول"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "السابق"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "التالي"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "الأخير"
        '
        'Label126
        '
        Me.Label126.Location = New System.Drawing.Point(8, 1065)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(120, 20)
        Me.Label126.TabIndex = 148
        Me.Label126.Text = "إضافة صورة"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(134, 1065)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 149
        Me.Label26.Text = "حذف الصورة"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(260, 1065)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 150
        Me.Label24.Text = "إضافة صورة"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(386, 1065)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.TabIndex = 151
        Me.Label25.Text = "التالي"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(512, 1065)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 152
        Me.Label22.Text = "إضافة صورة"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(638, 1065)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 153
        Me.Label23.Text = "حذف الصورة"
        '
        'Label115
        '
        Me.Label115.Location = New System.Drawing.Point(764, 1065)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(120, 20)
        Me.Label115.TabIndex = 154
        Me.Label115.Text = "حذف الصورة"
        '
        'Label114
        '
        Me.Label114.Location = New System.Drawing.Point(8, 1091)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(120, 20)
        Me.Label114.TabIndex = 155
        Me.Label114.Text = "إضافة صورة"
        '
        'Label116
        '
        Me.Label116.Location = New System.Drawing.Point(134, 1091)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(120, 20)
        Me.Label116.TabIndex = 156
        Me.Label116.Text = "إضافة صورة"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(260, 1091)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 157
        Me.Label21.Text = "حذف الصورة"
        '
        'Label127
        '
        Me.Label127.Location = New System.Drawing.Point(386, 1091)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(120, 20)
        Me.Label127.TabIndex = 158
        Me.Label127.Text = "إضافة صورة"
        '
        'Label130
        '
        Me.Label130.Location = New System.Drawing.Point(512, 1091)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(120, 20)
        Me.Label130.TabIndex = 159
        Me.Label130.Text = "حذف الصورة"
        '
        'Label131
        '
        Me.Label131.Location = New System.Drawing.Point(638, 1091)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(120, 20)
        Me.Label131.TabIndex = 160
        Me.Label131.Text = "إضافة صورة"
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(764, 1091)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(120, 20)
        Me.Label132.TabIndex = 161
        Me.Label132.Text = "حذف الصورة"
        '
        'Label134
        '
        Me.Label134.Location = New System.Drawing.Point(8, 1117)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(120, 20)
        Me.Label134.TabIndex = 162
        Me.Label134.Text = "حذف الصورة"
        '
        'Label133
        '
        Me.Label133.Location = New System.Drawing.Point(134, 1117)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(120, 20)
        Me.Label133.TabIndex = 163
        Me.Label133.Text = "إضافة صورة"
        '
        'Label135
        '
        Me.Label135.Location = New System.Drawing.Point(260, 1117)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(120, 20)
        Me.Label135.TabIndex = 164
        Me.Label135.Text = "إضافة صورة"
        '
        'Label136
        '
        Me.Label136.Location = New System.Drawing.Point(386, 1117)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(120, 20)
        Me.Label136.TabIndex = 165
        Me.Label136.Text = "حذف الصورة"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form89
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 620)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.TextBox59)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.TextBox60)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.TextBox61)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.TextBox62)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.TextBox63)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.TextBox64)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.TextBox65)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.TextBox66)
        Me.Controls.Add(Me.TextBox67)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.TextBox68)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.TextBox69)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.TextBox71)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.TextBox70)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.TextBox72)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.DateTimePicker4)
        Me.Controls.Add(Me.ComboBox11)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.TextBox34)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.TextBox35)
        Me.Controls.Add(Me.TextBox36)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.TextBox37)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TextBox40)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.TextBox39)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.TextBox38)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.TextBox41)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.TextBox42)
        Me.Controls.Add(Me.TextBox44)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.TextBox43)
        Me.Controls.Add(Me.TextBox45)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.TextBox46)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.TextBox47)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.TextBox48)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.TextBox49)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.TextBox50)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.TextBox51)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.TextBox53)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.TextBox54)
        Me.Controls.Add(Me.TextBox55)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.TextBox56)
        Me.Controls.Add(Me.TextBox57)
        Me.Controls.Add(Me.TextBox58)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox52)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label123)
        Me.Controls.Add(Me.Label178)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label126)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label115)
        Me.Controls.Add(Me.Label114)
        Me.Controls.Add(Me.Label116)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label127)
        Me.Controls.Add(Me.Label130)
        Me.Controls.Add(Me.Label131)
        Me.Controls.Add(Me.Label132)
        Me.Controls.Add(Me.Label134)
        Me.Controls.Add(Me.Label133)
        Me.Controls.Add(Me.Label135)
        Me.Controls.Add(Me.Label136)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Form89"
        Me.Text = "بطاقة التقسيط"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
End Class
