Partial Class Form20
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label40 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents ListBox4 As ListBox
    Friend WithEvents ListBox5 As ListBox
    Friend WithEvents ListBox6 As ListBox
    Friend WithEvents ListBox7 As ListBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label47 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents Label77 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents Button19 As Button
    Friend WithEvents Label76 As Label
    Friend WithEvents MainMenu1 As MainMenu
    Friend WithEvents MenuItem1 As MenuItem
    Friend WithEvents MenuItem4 As MenuItem

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DomainUpDown1 = New System.Windows.Forms.DomainUpDown()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox11.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.Items.AddRange(New Object() {"1"})
        Me.DomainUpDown1.Location = New System.Drawing.Point(8, 8)
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.Size = New System.Drawing.Size(120, 20)
        Me.DomainUpDown1.TabIndex = 0
        '
        'Label207
        '
        Me.Label207.Location = New System.Drawing.Point(134, 8)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(120, 20)
        Me.Label207.TabIndex = 1
        Me.Label207.Text = ""
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(260, 8)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 20)
        Me.Label78.TabIndex = 2
        Me.Label78.Text = ""
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(386, 8)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 20)
        Me.Label79.TabIndex = 3
        Me.Label79.Text = ""
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(512, 8)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 20)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = ""
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(638, 8)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 20)
        Me.Label53.TabIndex = 5
        Me.Label53.Text = "حذف"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label56)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(394, 106)
        Me.GroupBox11.TabIndex = 6
        Me.GroupBox11.Text = "حذف السند"
        Me.GroupBox11.Visible = False
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(8, 20)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(378, 20)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(8, 46)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 7
        Me.Label54.Text = "إغلاق"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(134, 46)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 20)
        Me.Label55.TabIndex = 8
        Me.Label55.Text = "حذف"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(260, 46)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 20)
        Me.Label57.TabIndex = 9
        Me.Label57.Text = ""
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(114, 72)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(100, 26)
        Me.Button18.TabIndex = 10
        Me.Button18.Text = "إغلاق"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(8, 72)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 26)
        Me.Button17.TabIndex = 11
        Me.Button17.Text = "حذف"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(472, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "حفظ"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(598, 34)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 13
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(754, 34)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 14
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(8, 60)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.TabIndex = 15
        Me.Label58.Text = ""
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(134, 60)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 16
        Me.Label59.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(260, 60)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.TabIndex = 17
        Me.Label60.Text = ""
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(386, 60)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker2.TabIndex = 18
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(542, 60)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 19
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(698, 60)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(100, 26)
        Me.Button20.TabIndex = 20
        Me.Button20.Text = "بحث"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(804, 60)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 20)
        Me.Label61.TabIndex = 21
        Me.Label61.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(776, 148)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox1.TabIndex = 22
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripSeparator1, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 136)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(114, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(240, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(366, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(492, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = ""
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(8, 118)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid1.TabIndex = 27
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(774, 118)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 324)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "طباعة"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(134, 324)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "حفظ التعديلات"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(260, 324)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 31
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Location = New System.Drawing.Point(150, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(394, 106)
        Me.GroupBox5.TabIndex = 32
        Me.GroupBox5.Text = "إضافة السند"
        Me.GroupBox5.Visible = False
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(378, 20)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Location = New System.Drawing.Point(292, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(394, 138)
        Me.GroupBox6.TabIndex = 33
        Me.GroupBox6.Text = "تخزين التعديلات"
        Me.GroupBox6.Visible = False
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(378, 20)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(134, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "إغلاق"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "دليل الحسابات"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(260, 147)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "إغلاق"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 147)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "اختيار"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(134, 147)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "إضافة"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(134, 416)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Visible = False
        Me.GroupBox3.Size = New System.Drawing.Size(394, 82)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 40
        Me.Label28.Text = "إغلاق"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Location = New System.Drawing.Point(434, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(394, 108)
        Me.GroupBox4.TabIndex = 41
        Me.GroupBox4.Text = "تنبيه"
        Me.GroupBox4.Visible = False
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 46)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 42
        Me.Label31.Text = "إغلاق"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(134, 46)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 20)
        Me.Label35.TabIndex = 43
        Me.Label35.Text = "إغلاق"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 46)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 44
        Me.Label34.Text = "إضافة"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(134, 46)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 45
        Me.Label39.Text = "إلغاء"
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(134, 228)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(250, 120)
        Me.ListBox2.TabIndex = 46
        Me.ListBox2.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(576, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(394, 235)
        Me.GroupBox2.TabIndex = 47
        Me.GroupBox2.Text = "بحث عن حساب"
        Me.GroupBox2.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(8, 20)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(150, 20)
        Me.TextBox5.TabIndex = 0
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(8, 46)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 95)
        Me.ListBox1.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(260, 46)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 48
        Me.Label40.Text = "إغلاق"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 46)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 20)
        Me.Label38.TabIndex = 49
        Me.Label38.Text = "حفظ التعديلات"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 72)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 20)
        Me.Label41.TabIndex = 50
        Me.Label41.Text = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(394, 140)
        Me.GroupBox7.TabIndex = 51
        Me.GroupBox7.Text = "حساب جديد"
        Me.GroupBox7.Visible = False
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(416, 324)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 20)
        Me.Label42.TabIndex = 52
        Me.Label42.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(134, 46)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 53
        Me.Label44.Text = "إغلاق"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(8, 46)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 20)
        Me.Label43.TabIndex = 54
        Me.Label43.Text = "دليل الحسابات"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(260, 46)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 55
        Me.Label45.Text = ""
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(8, 508)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Visible = False
        Me.ListBox3.Size = New System.Drawing.Size(200, 95)
        Me.ListBox3.TabIndex = 56
        '
        'ListBox4
        '
        Me.ListBox4.Location = New System.Drawing.Point(214, 508)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Visible = False
        Me.ListBox4.Size = New System.Drawing.Size(200, 95)
        Me.ListBox4.TabIndex = 57
        '
        'ListBox5
        '
        Me.ListBox5.Location = New System.Drawing.Point(420, 508)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Visible = False
        Me.ListBox5.Size = New System.Drawing.Size(200, 95)
        Me.ListBox5.TabIndex = 58
        '
        'ListBox6
        '
        Me.ListBox6.Location = New System.Drawing.Point(626, 508)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Visible = False
        Me.ListBox6.Size = New System.Drawing.Size(200, 95)
        Me.ListBox6.TabIndex = 59
        '
        'ListBox7
        '
        Me.ListBox7.Location = New System.Drawing.Point(8, 609)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Visible = False
        Me.ListBox7.Size = New System.Drawing.Size(200, 95)
        Me.ListBox7.TabIndex = 60
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button2)
        Me.GroupBox8.Location = New System.Drawing.Point(214, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(394, 82)
        Me.GroupBox8.TabIndex = 61
        Me.GroupBox8.Text = "القيد غير متوازن"
        Me.GroupBox8.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 26)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "إغلاق"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(8, 52)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 62
        Me.Label47.Text = "إغلاق"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(542, 324)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 20)
        Me.Label46.TabIndex = 63
        Me.Label46.Text = ""
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(134, 52)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 20)
        Me.Label48.TabIndex = 64
        Me.Label48.Text = ""
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(336, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(394, 82)
        Me.GroupBox9.TabIndex = 65
        Me.GroupBox9.Text = "إضافة حساب"
        Me.GroupBox9.Visible = False
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 20)
        Me.Label49.TabIndex = 66
        Me.Label49.Text = "إضافة حساب جديد"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(668, 324)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 20)
        Me.Label50.TabIndex = 67
        Me.Label50.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(134, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 20)
        Me.Label51.TabIndex = 68
        Me.Label51.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 46)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 69
        Me.Button1.Text = "إضافة حساب جديد"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 104)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.TabIndex = 70
        Me.Button3.Text = "دليل الحسابات"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(114, 104)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.TabIndex = 71
        Me.Button4.Text = "إغلاق"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(134, 72)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 72
        Me.Button5.Text = "حفظ التعديلات"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(240, 72)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 26)
        Me.Button6.TabIndex = 73
        Me.Button6.Text = "إغلاق"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 104)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 74
        Me.Button7.Text = "إلغاء"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 72)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 26)
        Me.Button8.TabIndex = 75
        Me.Button8.Text = "إضافة"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(114, 72)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 26)
        Me.Button9.TabIndex = 76
        Me.Button9.Text = "إغلاق"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(8, 72)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(100, 26)
        Me.Button10.TabIndex = 77
        Me.Button10.Text = "إغلاق"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(8, 46)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 26)
        Me.Button11.TabIndex = 78
        Me.Button11.Text = "إغلاق"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(8, 199)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(100, 26)
        Me.Button12.TabIndex = 79
        Me.Button12.Text = "اختيار"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(220, 199)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 26)
        Me.Button13.TabIndex = 80
        Me.Button13.Text = "إغلاق"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(114, 199)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(100, 26)
        Me.Button14.TabIndex = 81
        Me.Button14.Text = "إضافة"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(8, 72)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(100, 26)
        Me.Button15.TabIndex = 82
        Me.Button15.Text = "دليل الحسابات"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(114, 72)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(100, 26)
        Me.Button16.TabIndex = 83
        Me.Button16.Text = "إغلاق"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(644, 376)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 20)
        Me.ProgressBar1.TabIndex = 84
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(774, 246)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(208, 72)
        Me.GroupBox10.TabIndex = 85
        Me.GroupBox10.Text = "تنبيه"
        Me.GroupBox10.Visible = False
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(794, 324)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(120, 20)
        Me.Label77.TabIndex = 86
        Me.Label77.Text = ""
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(114, 46)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(88, 20)
        Me.Label75.TabIndex = 87
        Me.Label75.Text = "خيارات الفواتير"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(8, 42)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(100, 26)
        Me.Button19.TabIndex = 88
        Me.Button19.Text = "خيارات الفواتير"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(8, 14)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(192, 28)
        Me.Label76.TabIndex = 89
        Me.Label76.Text = "الرجاء تعريف حساب رأس مال افتراضي للفاتورة"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem3, Me.MenuItem7, Me.MenuItem2, Me.MenuItem5, Me.MenuItem1, Me.MenuItem4})
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "إغلاق"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "دليل الحسابات"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "حفظ"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "حذف"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "طباعة"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = ""
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 6
        Me.MenuItem4.Text = "حفظ التعديلات"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(290, 350)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox2.TabIndex = 90
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(260, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 91
        Me.Label22.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 173)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 92
        Me.Label26.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(134, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 93
        Me.Label29.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(134, 46)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 94
        Me.Label32.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(260, 46)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 95
        Me.Label36.Text = ""
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(134, 350)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 96
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(260, 376)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 97
        Me.Label15.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(416, 350)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 98
        Me.Label16.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(542, 350)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 99
        Me.Label17.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(668, 350)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(794, 350)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 101
        Me.Label19.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 376)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.TabIndex = 102
        Me.Label13.Text = "إغلاق"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(134, 376)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = ""
        '
        'ToolTip1
        '
        '
        'Form20
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 404)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.DomainUpDown1)
        Me.Controls.Add(Me.Label207)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label53)
        Me.GroupBox11.Controls.Add(Me.Label54)
        Me.GroupBox11.Controls.Add(Me.Label55)
        Me.GroupBox11.Controls.Add(Me.Label57)
        Me.GroupBox11.Controls.Add(Me.Button18)
        Me.GroupBox11.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox2)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.GroupBox3)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.ListBox6)
        Me.Controls.Add(Me.ListBox7)
        Me.GroupBox8.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.GroupBox8.Controls.Add(Me.Label48)
        Me.GroupBox9.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label50)
        Me.GroupBox9.Controls.Add(Me.Label51)
        Me.GroupBox9.Controls.Add(Me.Button1)
        Me.GroupBox7.Controls.Add(Me.Button3)
        Me.GroupBox7.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.Button6)
        Me.GroupBox6.Controls.Add(Me.Button7)
        Me.GroupBox5.Controls.Add(Me.Button8)
        Me.GroupBox5.Controls.Add(Me.Button9)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.Button14)
        Me.GroupBox7.Controls.Add(Me.Button15)
        Me.GroupBox7.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label77)
        Me.GroupBox10.Controls.Add(Me.Label75)
        Me.GroupBox10.Controls.Add(Me.Button19)
        Me.GroupBox10.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.PictureBox2)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form20"
        Me.Text = "سند القيد الافتتاحي"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
End Class
