Partial Public Class Form138
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents ToolStrip4 As ToolStrip
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label31 As Label
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As ToolStripMenuItem
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox23 As TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Groupbox3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Button13 = New DevComponents.DotNetBar.ButtonX()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.أوامرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جديدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حفظToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حذفToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripComboBox3 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Process1 = New System.Diagnostics.Process()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Groupbox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(8, 83)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(150, 20)
        Me.TextBox22.TabIndex = 0
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(164, 83)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(150, 20)
        Me.TextBox20.TabIndex = 1
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(320, 83)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(150, 20)
        Me.TextBox18.TabIndex = 2
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(476, 83)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(150, 20)
        Me.TextBox19.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(632, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(758, 83)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 109)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(134, 109)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 20)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = ""
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(260, 109)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(150, 20)
        Me.TextBox35.TabIndex = 8
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(416, 109)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 9
        Me.Label36.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(542, 109)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 20)
        Me.Label35.TabIndex = 10
        Me.Label35.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(668, 109)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 11
        Me.Label34.Text = ""
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(794, 109)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.TabIndex = 12
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(8, 136)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.TabIndex = 13
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(164, 136)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(150, 20)
        Me.TextBox34.TabIndex = 14
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(320, 136)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 15
        Me.Label33.Text = ""
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(446, 136)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(150, 20)
        Me.TextBox37.TabIndex = 16
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(602, 136)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 20)
        Me.Label38.TabIndex = 17
        Me.Label38.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(728, 136)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 18
        Me.Label39.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(854, 136)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 19
        Me.Label40.Text = ""
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(8, 163)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.TabIndex = 20
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(164, 163)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.TabIndex = 21
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(320, 163)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(150, 20)
        Me.TextBox36.TabIndex = 22
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(476, 163)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 20)
        Me.Label41.TabIndex = 23
        Me.Label41.Text = ""
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(602, 163)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(150, 20)
        Me.TextBox42.TabIndex = 24
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(758, 163)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox10.TabIndex = 25
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(8, 190)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox11.TabIndex = 26
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(164, 190)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(150, 20)
        Me.TextBox43.TabIndex = 27
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(320, 190)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 28
        Me.Label44.Text = ""
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(446, 190)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(150, 20)
        Me.TextBox40.TabIndex = 29
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(602, 190)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox8.TabIndex = 30
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(758, 190)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox9.TabIndex = 31
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(8, 217)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(150, 20)
        Me.TextBox41.TabIndex = 32
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(164, 217)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 20)
        Me.Label43.TabIndex = 33
        Me.Label43.Text = ""
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(290, 217)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(150, 20)
        Me.TextBox38.TabIndex = 34
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(446, 217)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox6.TabIndex = 35
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(602, 217)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox7.TabIndex = 36
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(758, 217)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(150, 20)
        Me.TextBox39.TabIndex = 37
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(8, 244)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 20)
        Me.Label42.TabIndex = 38
        Me.Label42.Text = ""
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(134, 244)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(150, 20)
        Me.TextBox44.TabIndex = 39
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(290, 244)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(150, 20)
        Me.TextBox47.TabIndex = 40
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(446, 244)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 20)
        Me.Label48.TabIndex = 41
        Me.Label48.Text = ""
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(572, 244)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(150, 20)
        Me.TextBox46.TabIndex = 42
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(728, 244)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 43
        Me.Label47.Text = ""
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(8, 270)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(150, 20)
        Me.TextBox45.TabIndex = 44
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(164, 270)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 20)
        Me.Label46.TabIndex = 45
        Me.Label46.Text = ""
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(290, 270)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 20)
        Me.Label53.TabIndex = 46
        Me.Label53.Text = ""
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(416, 270)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(150, 20)
        Me.TextBox52.TabIndex = 47
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(572, 270)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(150, 20)
        Me.TextBox51.TabIndex = 48
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(728, 270)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 20)
        Me.Label52.TabIndex = 49
        Me.Label52.Text = ""
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(8, 296)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(150, 20)
        Me.TextBox50.TabIndex = 50
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(164, 296)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 20)
        Me.Label51.TabIndex = 51
        Me.Label51.Text = ""
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(290, 296)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(150, 20)
        Me.TextBox49.TabIndex = 52
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(446, 296)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 20)
        Me.Label50.TabIndex = 53
        Me.Label50.Text = ""
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(572, 296)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(150, 20)
        Me.TextBox48.TabIndex = 54
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(728, 296)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 20)
        Me.Label49.TabIndex = 55
        Me.Label49.Text = ""
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(854, 296)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 20)
        Me.Label55.TabIndex = 56
        Me.Label55.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(8, 322)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 20)
        Me.Label56.TabIndex = 57
        Me.Label56.Text = ""
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(134, 322)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 20)
        Me.Label57.TabIndex = 58
        Me.Label57.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(260, 322)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.TabIndex = 59
        Me.Label58.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(386, 322)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox2.TabIndex = 60
        '
        'Groupbox3
        '
        Me.Groupbox3.Controls.Add(Me.Label60)
        Me.Groupbox3.Controls.Add(Me.Button13)
        Me.Groupbox3.Location = New System.Drawing.Point(8, 83)
        Me.Groupbox3.Name = "Groupbox3"
        Me.Groupbox3.Size = New System.Drawing.Size(238, 62)
        Me.Groupbox3.TabIndex = 61
        Me.Groupbox3.Text = "تنبيه"
        Me.Groupbox3.Visible = False
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(6, 6)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = ""
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(132, 6)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 26)
        Me.Button13.TabIndex = 1
        Me.Button13.Text = "إغلاق"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 408)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(962, 70)
        Me.TabControl1.TabIndex = 62
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(0, 0)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = ""
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(8, 484)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(450, 150)
        Me.ListView1.TabIndex = 63
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "م"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "الاسم"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "رقم الجوال"
        Me.ColumnHeader3.Width = 100
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Location = New System.Drawing.Point(8, 640)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New System.Drawing.Size(962, 70)
        Me.TabControl2.TabIndex = 64
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(0, 0)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = ""
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(0, 0)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = ""
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(0, 0)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = ""
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(0, 0)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = ""
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(0, 0)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = ""
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4, Me.ToolStripComboBox1, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton2, Me.ToolStripButton9, Me.ToolStripLabel2, Me.ToolStripTextBox1, Me.ToolStripButton1})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip4.TabIndex = 65
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Text = "المجموعة"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "حفظ"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "جديد"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "حذف"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "إغلاق"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "بحث بالاسم"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "بحث"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(8, 716)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 66
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(164, 716)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.TabIndex = 67
        Me.Label12.Text = "الاسم"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(290, 716)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(150, 20)
        Me.TextBox15.TabIndex = 68
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(446, 716)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(572, 716)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 70
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(728, 716)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.TabIndex = 71
        Me.Label13.Text = "اسم العائلة"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(8, 742)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(150, 20)
        Me.TextBox21.TabIndex = 72
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(164, 742)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 73
        Me.Label29.Text = ""
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(290, 742)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.TabIndex = 74
        Me.Button4.Text = "حذف الصورة"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(396, 742)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox1.TabIndex = 75
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(502, 742)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(628, 742)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 77
        Me.Label9.Text = "الاسم الكامل"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(754, 742)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 78
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 828)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 79
        Me.Label31.Text = "التصنيف"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(134, 828)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 80
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 378)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = ""
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = ""
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = ""
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = ""
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = ""
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = ""
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Text = ""
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = ""
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Text = ""
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Text = ""
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Text = ""
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Text = ""
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Text = ""
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Text = ""
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Text = ""
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Text = ""
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Text = ""
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 50)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip2.TabIndex = 81
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(290, 828)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(150, 20)
        Me.TextBox9.TabIndex = 82
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(446, 828)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "الشركة"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(572, 828)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(150, 20)
        Me.TextBox16.TabIndex = 84
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(728, 828)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 85
        Me.Label14.Text = ""
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(8, 854)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(150, 20)
        Me.TextBox14.TabIndex = 86
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(164, 854)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(150, 20)
        Me.TextBox13.TabIndex = 87
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(320, 854)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(446, 854)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = ""
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(572, 854)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(150, 20)
        Me.TextBox12.TabIndex = 90
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(728, 854)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 91
        Me.Label6.Text = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(8, 880)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(150, 20)
        Me.TextBox11.TabIndex = 92
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(164, 880)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 93
        Me.Label5.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(290, 880)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 94
        Me.Label4.Text = ""
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(416, 880)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(150, 20)
        Me.TextBox25.TabIndex = 95
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(572, 880)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(150, 20)
        Me.TextBox24.TabIndex = 96
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(728, 880)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(150, 20)
        Me.TextBox23.TabIndex = 97
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(8, 906)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(120, 20)
        Me.Label63.TabIndex = 98
        Me.Label63.Text = ""
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(134, 906)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 20)
        Me.Label64.TabIndex = 99
        Me.Label64.Text = ""
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.أوامرToolStripMenuItem, Me.جديدToolStripMenuItem, Me.حفظToolStripMenuItem, Me.حذفToolStripMenuItem, Me.ToolStripLabel3, Me.ToolStripLabel1, Me.ToolStripComboBox2, Me.ToolStripComboBox3, Me.ToolStripLabel5, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(990, 25)
        Me.MenuStrip1.TabIndex = 100
        '
        'أوامرToolStripMenuItem
        '
        Me.أوامرToolStripMenuItem.Name = "أوامرToolStripMenuItem"
        Me.أوامرToolStripMenuItem.Text = "أوامر"
        '
        'جديدToolStripMenuItem
        '
        Me.جديدToolStripMenuItem.Name = "جديدToolStripMenuItem"
        Me.جديدToolStripMenuItem.Text = "جديد"
        '
        'حفظToolStripMenuItem
        '
        Me.حفظToolStripMenuItem.Name = "حفظToolStripMenuItem"
        Me.حفظToolStripMenuItem.Text = "حفظ"
        '
        'حذفToolStripMenuItem
        '
        Me.حذفToolStripMenuItem.Name = "حذفToolStripMenuItem"
        Me.حذفToolStripMenuItem.Text = "حذف"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = ""
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "مجال العمل / الشركة"
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripComboBox3
        '
        Me.ToolStripComboBox3.Name = "ToolStripComboBox3"
        Me.ToolStripComboBox3.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Text = ""
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "ارسال رسائل للجوال"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "طباعة"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "استيراد من Excel"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(260, 906)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(120, 20)
        Me.Label77.TabIndex = 101
        Me.Label77.Text = ""
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(386, 906)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 102
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(252, 83)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(450, 150)
        Me.ListView2.TabIndex = 103
        Me.ListView2.Visible = False
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "الاسم"
        Me.ColumnHeader14.Width = 100
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "رقم الجوال"
        Me.ColumnHeader15.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.Width = 100
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(542, 906)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox12.TabIndex = 104
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(698, 906)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox13.TabIndex = 105
        '
        'ComboBox14
        '
        Me.ComboBox14.Location = New System.Drawing.Point(8, 933)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox14.TabIndex = 106
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(164, 933)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 107
        Me.Label54.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(290, 933)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 108
        Me.Label27.Text = ""
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(416, 933)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(150, 20)
        Me.TextBox17.TabIndex = 109
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(572, 933)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 110
        Me.Label15.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(698, 933)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(150, 20)
        Me.TextBox8.TabIndex = 111
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(854, 933)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(8, 960)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(150, 20)
        Me.TextBox5.TabIndex = 113
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(164, 960)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(290, 960)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 115
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(446, 960)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 116
        Me.Label59.Text = ""
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(572, 960)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(150, 20)
        Me.TextBox33.TabIndex = 117
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(728, 960)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(150, 20)
        Me.TextBox31.TabIndex = 118
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(8, 986)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 119
        Me.Label45.Text = ""
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(134, 986)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(150, 20)
        Me.TextBox29.TabIndex = 120
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(290, 986)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 20)
        Me.Label61.TabIndex = 121
        Me.Label61.Text = ""
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(416, 986)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(150, 20)
        Me.TextBox30.TabIndex = 122
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(572, 986)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(150, 20)
        Me.TextBox32.TabIndex = 123
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(728, 986)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(150, 20)
        Me.TextBox28.TabIndex = 124
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 1012)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 125
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(164, 1012)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 126
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(320, 1012)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(150, 20)
        Me.TextBox10.TabIndex = 127
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(476, 1012)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 128
        Me.Label16.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(602, 1012)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 129
        Me.Label18.Text = ""
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(728, 1012)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 20)
        Me.ProgressBar1.TabIndex = 130
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "SaveFileDialog1"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'ErrorProvider1
        '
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
        'Form138
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 720)
        Me.Controls.Add(Me.Groupbox3)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.TextBox35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.TextBox34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TextBox37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.TextBox36)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.TextBox42)
        Me.Controls.Add(Me.ComboBox10)
        Me.Controls.Add(Me.ComboBox11)
        Me.Controls.Add(Me.TextBox43)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.TextBox40)
        Me.Controls.Add(Me.ComboBox8)
        Me.Controls.Add(Me.ComboBox9)
        Me.Controls.Add(Me.TextBox41)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.TextBox38)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.TextBox39)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.TextBox44)
        Me.Controls.Add(Me.TextBox47)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.TextBox46)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.TextBox45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.TextBox52)
        Me.Controls.Add(Me.TextBox51)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.TextBox50)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.TextBox49)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.TextBox48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.ComboBox12)
        Me.Controls.Add(Me.ComboBox13)
        Me.Controls.Add(Me.ComboBox14)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip4)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form138"
        Me.Text = "دليل عناوين"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Groupbox3.ResumeLayout(False)
        Me.Groupbox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
