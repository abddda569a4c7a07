Partial Class Form12
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label71 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents ListBox7 As ListBox
    Friend WithEvents ListBox8 As ListBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Label77 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents Button19 As Button
    Friend WithEvents Label76 As Label
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label73 As Label
    Friend WithEvents ListBox9 As ListBox
    Friend WithEvents DomainUpDown1 As DomainUpDown
    Friend WithEvents Label207 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents ListBox10 As ListBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label74 As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Label80 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label82 As Label
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents Label84 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Button20 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents ListBox11 As ListBox
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents Label87 As Label
    Friend WithEvents Label88 As Label
    Friend WithEvents Label89 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label91 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents TextBox14 As TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.ListBox12 = New System.Windows.Forms.ListBox()
        Me.ListBox13 = New System.Windows.Forms.ListBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.ListBox69 = New System.Windows.Forms.ListBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.DomainUpDown1 = New System.Windows.Forms.DomainUpDown()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.ListBox11 = New System.Windows.Forms.ListBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.ListBox10 = New System.Windows.Forms.ListBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox23.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(8, 8)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(120, 20)
        Me.Label93.TabIndex = 0
        Me.Label93.Text = "إخفاء القائمة"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(134, 8)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(150, 20)
        Me.TextBox15.TabIndex = 1
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(290, 8)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(120, 20)
        Me.Label94.TabIndex = 2
        Me.Label94.Text = "إخفاء القائمة"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(416, 8)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(100, 26)
        Me.Button22.TabIndex = 3
        Me.Button22.Text = "إضافة"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(522, 8)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(100, 26)
        Me.Button23.TabIndex = 4
        Me.Button23.Text = "إلغاء"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.MenuItem9, Me.MenuItem10})
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 0
        Me.MenuItem8.Text = "مستهلك"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "مفرق"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 2
        Me.MenuItem10.Text = "تصدير"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19, Me.MenuItem22, Me.MenuItem23, Me.MenuItem24, Me.MenuItem25, Me.MenuItem26, Me.MenuItem27, Me.MenuItem28, Me.MenuItem29, Me.MenuItem30, Me.MenuItem31, Me.MenuItem21, Me.MenuItem32, Me.MenuItem33, Me.MenuItem34, Me.MenuItem35, Me.MenuItem36, Me.MenuItem20})
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 0
        Me.MenuItem11.Text = "موزع"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "1/2 جملة"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 2
        Me.MenuItem13.Text = "جملة"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 3
        Me.MenuItem14.Text = "-"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 4
        Me.MenuItem15.Text = "رصيد الكمية"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 5
        Me.MenuItem16.Text = "سعر آخر بيع"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 6
        Me.MenuItem17.Text = "السعر الوسطي"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 7
        Me.MenuItem18.Text = "سعر آخر شراء"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 8
        Me.MenuItem19.Text = "ربح المادة"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 9
        Me.MenuItem22.Text = "مستهلك"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 10
        Me.MenuItem23.Text = "جملة"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 11
        Me.MenuItem24.Text = "موزع"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 12
        Me.MenuItem25.Text = "-"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 13
        Me.MenuItem26.Text = "رصيد الكمية"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 14
        Me.MenuItem27.Text = "سعر آخر بيع"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 15
        Me.MenuItem28.Text = "السعر الوسطي"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 16
        Me.MenuItem29.Text = "سعر آخر شراء"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 17
        Me.MenuItem30.Text = "الربح"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 18
        Me.MenuItem31.Text = "إجمالي الربح"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 19
        Me.MenuItem21.Text = "-"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 20
        Me.MenuItem32.Text = "-"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 21
        Me.MenuItem33.Text = "-"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 22
        Me.MenuItem34.Text = "-"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 23
        Me.MenuItem35.Text = "بحث عن مادة"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 24
        Me.MenuItem36.Text = "إجمالي ربح المادة"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 25
        Me.MenuItem20.Text = "طباعة"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.ListBox12)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(216, 123)
        Me.GroupBox14.TabIndex = 5
        Me.GroupBox14.Text = "الوحدات والمستودعات"
        Me.GroupBox14.Visible = False
        '
        'ListBox12
        '
        Me.ListBox12.Location = New System.Drawing.Point(8, 20)
        Me.ListBox12.Name = "ListBox12"
        Me.ListBox12.Size = New System.Drawing.Size(200, 95)
        Me.ListBox12.TabIndex = 0
        '
        'ListBox13
        '
        Me.ListBox13.Location = New System.Drawing.Point(628, 8)
        Me.ListBox13.Name = "ListBox13"
        Me.ListBox13.Size = New System.Drawing.Size(200, 95)
        Me.ListBox13.TabIndex = 6
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(834, 8)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(120, 20)
        Me.Label96.TabIndex = 7
        Me.Label96.Text = "إخفاء القائمة"
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(8, 109)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(120, 20)
        Me.Label97.TabIndex = 8
        Me.Label97.Text = "إخفاء القائمة"
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(134, 109)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox8.TabIndex = 9
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(290, 109)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(120, 20)
        Me.Label99.TabIndex = 10
        Me.Label99.Text = ""
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(416, 109)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox9.TabIndex = 11
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(572, 109)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(120, 20)
        Me.Label100.TabIndex = 12
        Me.Label100.Text = ""
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(698, 109)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox7.TabIndex = 13
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(8, 136)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox10.TabIndex = 14
        '
        'Label139
        '
        Me.Label139.Location = New System.Drawing.Point(164, 136)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(120, 20)
        Me.Label139.TabIndex = 15
        Me.Label139.Text = ""
        '
        'ListBox69
        '
        Me.ListBox69.Location = New System.Drawing.Point(290, 136)
        Me.ListBox69.Name = "ListBox69"
        Me.ListBox69.Size = New System.Drawing.Size(200, 95)
        Me.ListBox69.TabIndex = 16
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(496, 136)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton3.TabIndex = 17
        Me.RadioButton3.Text = "الخصم نسبة"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(642, 136)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton4.TabIndex = 18
        Me.RadioButton4.Text = "بدون خصم"
        '
        'Label115
        '
        Me.Label115.Location = New System.Drawing.Point(788, 136)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(120, 20)
        Me.Label115.TabIndex = 19
        Me.Label115.Text = "لا توجد فاتورة بهذا الرقم"
        '
        'Label116
        '
        Me.Label116.Location = New System.Drawing.Point(8, 237)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(120, 20)
        Me.Label116.TabIndex = 20
        Me.Label116.Text = "لا تملك صلاحية عرض هذه الفاتورة"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(134, 237)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(120, 20)
        Me.Label71.TabIndex = 21
        Me.Label71.Text = ""
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(260, 237)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.TabIndex = 22
        Me.Button4.Text = "حفظ التعديلات"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(366, 237)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "حفظ"
        '
        'ListBox7
        '
        Me.ListBox7.Location = New System.Drawing.Point(472, 237)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(200, 95)
        Me.ListBox7.TabIndex = 24
        '
        'ListBox8
        '
        Me.ListBox8.Location = New System.Drawing.Point(678, 237)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(200, 95)
        Me.ListBox8.TabIndex = 25
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 338)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 20)
        Me.ProgressBar1.TabIndex = 26
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label77)
        Me.GroupBox9.Location = New System.Drawing.Point(230, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(136, 48)
        Me.GroupBox9.TabIndex = 27
        Me.GroupBox9.Text = "تنبيه"
        Me.GroupBox9.Visible = False
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(8, 20)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(120, 20)
        Me.Label77.TabIndex = 0
        Me.Label77.Text = ""
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(164, 338)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(120, 20)
        Me.Label75.TabIndex = 28
        Me.Label75.Text = "خيارات الفواتير"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(290, 338)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(100, 26)
        Me.Button19.TabIndex = 29
        Me.Button19.Text = "خيارات الفواتير"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(396, 338)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(120, 20)
        Me.Label76.TabIndex = 30
        Me.Label76.Text = ""
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(372, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox10.TabIndex = 31
        Me.GroupBox10.Text = "تنبيه"
        Me.GroupBox10.Visible = False
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(522, 338)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.TabIndex = 32
        Me.Label25.Text = ""
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(648, 338)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 20)
        Me.Label72.TabIndex = 33
        Me.Label72.Text = "دليل المواد"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(774, 338)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "دليل المواد"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(8, 370)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(120, 20)
        Me.Label73.TabIndex = 35
        Me.Label73.Text = ""
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.Items.AddRange(New Object() {"1"})
        Me.DomainUpDown1.Location = New System.Drawing.Point(134, 370)
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.Size = New System.Drawing.Size(120, 20)
        Me.DomainUpDown1.TabIndex = 36
        '
        'Label207
        '
        Me.Label207.Location = New System.Drawing.Point(260, 370)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(120, 20)
        Me.Label207.TabIndex = 37
        Me.Label207.Text = "إخفاء القائمة"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(386, 370)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 20)
        Me.Label78.TabIndex = 38
        Me.Label78.Text = ""
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(512, 370)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 20)
        Me.Label79.TabIndex = 39
        Me.Label79.Text = "إخفاء القائمة"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(638, 370)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.TabIndex = 40
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(794, 370)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(120, 20)
        Me.Label74.TabIndex = 41
        Me.Label74.Text = ""
        '
        'GroupBox11
        '
        Me.GroupBox11.Location = New System.Drawing.Point(8, 397)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox11.TabIndex = 42
        Me.GroupBox11.Text = ""
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(214, 397)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(120, 20)
        Me.Label80.TabIndex = 43
        Me.Label80.Text = "إخفاء القائمة"
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(340, 397)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(120, 20)
        Me.Label81.TabIndex = 44
        Me.Label81.Text = "إغلاق"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(466, 397)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 26)
        Me.Button2.TabIndex = 45
        Me.Button2.Text = "إغلاق"
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(572, 397)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(120, 20)
        Me.Label82.TabIndex = 46
        Me.Label82.Text = ""
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(578, 8)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox12.TabIndex = 47
        Me.GroupBox12.Text = "حساب غير موجود"
        Me.GroupBox12.Visible = False
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(698, 397)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(120, 20)
        Me.Label84.TabIndex = 48
        Me.Label84.Text = "إضافة"
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(824, 397)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(120, 20)
        Me.Label85.TabIndex = 49
        Me.Label85.Text = "إغلاق"
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(8, 463)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(120, 20)
        Me.Label83.TabIndex = 50
        Me.Label83.Text = ""
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(134, 463)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(120, 20)
        Me.Label86.TabIndex = 51
        Me.Label86.Text = ""
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(260, 463)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(100, 26)
        Me.Button20.TabIndex = 52
        Me.Button20.Text = "إضافة"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(366, 463)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(100, 26)
        Me.Button21.TabIndex = 53
        Me.Button21.Text = "إغلاق"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TextBox14)
        Me.GroupBox13.Location = New System.Drawing.Point(784, 8)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(166, 48)
        Me.GroupBox13.TabIndex = 54
        Me.GroupBox13.Text = "حساب جديد"
        Me.GroupBox13.Visible = False
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(8, 20)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(150, 20)
        Me.TextBox14.TabIndex = 0
        '
        'ListBox11
        '
        Me.ListBox11.Location = New System.Drawing.Point(648, 515)
        Me.ListBox11.Name = "ListBox11"
        Me.ListBox11.Size = New System.Drawing.Size(250, 120)
        Me.ListBox11.TabIndex = 55
        Me.ListBox11.Visible = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(472, 463)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker2.TabIndex = 56
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(628, 463)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(120, 20)
        Me.Label87.TabIndex = 57
        Me.Label87.Text = "إخفاء القائمة"
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(754, 463)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(120, 20)
        Me.Label88.TabIndex = 58
        Me.Label88.Text = "إلغاء"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(8, 495)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(120, 20)
        Me.Label89.TabIndex = 59
        Me.Label89.Text = "إضافة"
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(134, 495)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(120, 20)
        Me.Label90.TabIndex = 60
        Me.Label90.Text = "إخفاء القائمة"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(260, 495)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox2.TabIndex = 61
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(366, 495)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.TabIndex = 62
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(522, 495)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(120, 20)
        Me.Label91.TabIndex = 63
        Me.Label91.Text = "إخفاء القائمة"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(648, 495)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(150, 20)
        Me.TextBox13.TabIndex = 64
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(804, 495)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(120, 20)
        Me.Label92.TabIndex = 65
        Me.Label92.Text = "إخفاء القائمة"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(8, 581)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 66
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Button52)
        Me.GroupBox23.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(116, 54)
        Me.GroupBox23.TabIndex = 67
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
        Me.Button51.Location = New System.Drawing.Point(164, 581)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(100, 26)
        Me.Button51.TabIndex = 68
        Me.Button51.Text = "اتصل بنا"
        '
        'Label218
        '
        Me.Label218.Location = New System.Drawing.Point(270, 581)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(120, 20)
        Me.Label218.TabIndex = 69
        Me.Label218.Text = ""
        '
        'Label186
        '
        Me.Label186.Location = New System.Drawing.Point(396, 581)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(120, 20)
        Me.Label186.TabIndex = 70
        Me.Label186.Text = ""
        '
        'Label185
        '
        Me.Label185.Location = New System.Drawing.Point(522, 581)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(120, 20)
        Me.Label185.TabIndex = 71
        Me.Label185.Text = ""
        '
        'Label191
        '
        Me.Label191.Location = New System.Drawing.Point(648, 581)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(120, 20)
        Me.Label191.TabIndex = 72
        Me.Label191.Text = ""
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(774, 581)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton1.TabIndex = 73
        Me.RadioButton1.Text = "الخصم مبلغ"
        '
        'ComboBox19
        '
        Me.ComboBox19.Location = New System.Drawing.Point(8, 613)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox19.TabIndex = 74
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(164, 613)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 75
        Me.Label47.Text = ""
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(290, 613)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 20)
        Me.Label46.TabIndex = 76
        Me.Label46.Text = ""
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(416, 613)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(120, 20)
        Me.Label98.TabIndex = 77
        Me.Label98.Text = "تكبير النافذة"
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(542, 613)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(120, 20)
        Me.Label95.TabIndex = 78
        Me.Label95.Text = ""
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(668, 613)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(120, 20)
        Me.Label101.TabIndex = 79
        Me.Label101.Text = ""
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(794, 613)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(120, 20)
        Me.Label102.TabIndex = 80
        Me.Label102.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"آجل", "نقدي"})
        Me.ComboBox1.Location = New System.Drawing.Point(8, 640)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 81
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(698, 971)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(250, 120)
        Me.ListBox2.TabIndex = 82
        Me.ListBox2.Visible = False
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(164, 640)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 83
        Me.Label29.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(290, 640)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 84
        Me.Label28.Text = "إخفاء القائمة"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(416, 640)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 85
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(572, 640)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 86
        Me.Label27.Text = "إخفاء القائمة"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(698, 640)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 87
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(854, 640)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 88
        Me.Label26.Text = "إخفاء القائمة"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 667)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 89
        Me.Label24.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(134, 667)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 90
        Me.Label23.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(260, 667)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 91
        Me.Label22.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(386, 667)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 92
        Me.Label21.Text = "إخفاء القائمة"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(512, 667)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 93
        Me.Label20.Text = "إخفاء القائمة"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(638, 667)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 94
        Me.Label19.Text = "إخفاء القائمة"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(764, 667)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 95
        Me.Label17.Text = "حفظ وإغلاق"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 693)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 96
        Me.Label16.Text = "جديد"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(134, 693)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 97
        Me.Label15.Text = "حفظ التعديلات"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(260, 693)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 98
        Me.Label14.Text = "حذف"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(386, 693)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.TabIndex = 99
        Me.Label13.Text = "حفظ"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(512, 693)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(638, 693)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.TabIndex = 101
        Me.Label12.Text = "الأخير"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(764, 693)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 102
        Me.Label11.Text = "التالي"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 719)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 103
        Me.Label10.Text = "السابق"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(134, 719)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 104
        Me.Label9.Text = "الأول"
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(8, 745)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid1.TabIndex = 105
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(774, 745)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = "إخفاء القائمة"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 951)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "إخفاء القائمة"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(134, 951)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 108
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(290, 951)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "إخفاء القائمة"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(416, 951)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 110
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(572, 951)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "إخفاء القائمة"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(698, 951)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 112
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(854, 951)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "إخفاء القائمة"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 977)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 114
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(164, 977)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "إخفاء القائمة"
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(290, 977)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(200, 95)
        Me.ListBox3.TabIndex = 116
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(496, 977)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(150, 20)
        Me.TextBox5.TabIndex = 117
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(652, 977)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(150, 20)
        Me.TextBox8.TabIndex = 118
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(808, 977)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 119
        Me.Label30.Text = "إخفاء القائمة"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(8, 1078)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.TabIndex = 120
        '
        'ListBox4
        '
        Me.ListBox4.Location = New System.Drawing.Point(164, 1078)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(200, 95)
        Me.ListBox4.TabIndex = 121
        '
        'ListBox6
        '
        Me.ListBox6.Location = New System.Drawing.Point(370, 1078)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(200, 95)
        Me.ListBox6.TabIndex = 122
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem3, Me.MenuItem7, Me.MenuItem37})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = ""
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "حذف"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "تعديل"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = ""
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = ""
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.Text = ""
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 6
        Me.MenuItem7.Text = "إضافة"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 7
        Me.MenuItem37.Text = "إعادة حفظ جميع الفواتير"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(576, 1078)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 123
        Me.Label44.Text = "طباعة"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(702, 1078)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = ""
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(828, 1078)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 20)
        Me.Label48.TabIndex = 125
        Me.Label48.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 1179)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 20)
        Me.Label49.TabIndex = 126
        Me.Label49.Text = "إخفاء القائمة"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(134, 1179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(260, 1179)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 128
        Me.Label45.Text = "إخفاء القائمة"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(386, 1179)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox1.TabIndex = 129
        Me.GroupBox1.Text = ""
        '
        'ListBox5
        '
        Me.ListBox5.Location = New System.Drawing.Point(592, 1179)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(200, 95)
        Me.ListBox5.TabIndex = 130
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(798, 1179)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.TabIndex = 131
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 1280)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 132
        Me.Label34.Text = "إخفاء القائمة"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(134, 1280)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(150, 20)
        Me.TextBox9.TabIndex = 133
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(290, 1280)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 20)
        Me.Label51.TabIndex = 134
        Me.Label51.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(416, 1280)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 135
        Me.Label36.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(542, 1280)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 20)
        Me.Label35.TabIndex = 136
        Me.Label35.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(668, 1280)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 20)
        Me.Label56.TabIndex = 137
        Me.Label56.Text = "إخفاء القائمة"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(794, 1280)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(150, 20)
        Me.TextBox11.TabIndex = 138
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(8, 1306)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 20)
        Me.Label57.TabIndex = 139
        Me.Label57.Text = "إخفاء القائمة"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(134, 1306)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(150, 20)
        Me.TextBox12.TabIndex = 140
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(290, 1306)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.TabIndex = 141
        Me.Label58.Text = "إخفاء القائمة"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(416, 1306)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 142
        Me.Label59.Text = "إخفاء القائمة"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(542, 1306)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(100, 26)
        Me.Button16.TabIndex = 143
        Me.Button16.Text = ""
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(648, 1306)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(100, 26)
        Me.Button15.TabIndex = 144
        Me.Button15.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Button17)
        Me.GroupBox2.Controls.Add(Me.Button18)
        Me.GroupBox2.Location = New System.Drawing.Point(130, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(262, 106)
        Me.GroupBox2.TabIndex = 145
        Me.GroupBox2.Text = "تأكيد الحذف"
        Me.GroupBox2.Visible = False
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(134, 46)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "إغلاق"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(8, 46)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "حذف"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(246, 20)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = ""
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(260, 1338)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 20)
        Me.Label50.TabIndex = 149
        Me.Label50.Text = ""
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(134, 72)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(100, 26)
        Me.Button18.TabIndex = 4
        Me.Button18.Text = "إغلاق"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(8, 72)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 26)
        Me.Button17.TabIndex = 3
        Me.Button17.Text = "حذف"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ListBox1)
        Me.GroupBox3.Controls.Add(Me.ComboBox6)
        Me.GroupBox3.Controls.Add(Me.ListBox9)
        Me.GroupBox3.Controls.Add(Me.ListBox10)
        Me.GroupBox3.Controls.Add(Me.TextBox10)
        Me.GroupBox3.Location = New System.Drawing.Point(336, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(216, 277)
        Me.GroupBox3.TabIndex = 152
        Me.GroupBox3.Text = "بحث عن مادة"
        Me.GroupBox3.Visible = False
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(8, 20)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox6.TabIndex = 0
        '
        'ListBox9
        '
        Me.ListBox9.Location = New System.Drawing.Point(8, 47)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(200, 95)
        Me.ListBox9.TabIndex = 1
        '
        'ListBox10
        '
        Me.ListBox10.Location = New System.Drawing.Point(8, 148)
        Me.ListBox10.Name = "ListBox10"
        Me.ListBox10.Size = New System.Drawing.Size(200, 95)
        Me.ListBox10.TabIndex = 2
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(8, 249)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(150, 20)
        Me.TextBox10.TabIndex = 3
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(8, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 95)
        Me.ListBox1.TabIndex = 4
        Me.ListBox1.Visible = False
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(598, 1338)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 20)
        Me.Label43.TabIndex = 153
        Me.Label43.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(724, 1338)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 20)
        Me.Label41.TabIndex = 154
        Me.Label41.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(850, 1338)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 20)
        Me.Label42.TabIndex = 155
        Me.Label42.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 1370)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 156
        Me.Label31.Text = ""
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(134, 1370)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(100, 26)
        Me.Button14.TabIndex = 157
        Me.Button14.Text = ""
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(240, 1370)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 26)
        Me.Button13.TabIndex = 158
        Me.Button13.Text = ""
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(346, 1370)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(100, 26)
        Me.Button12.TabIndex = 159
        Me.Button12.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(452, 1370)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox4.TabIndex = 160
        Me.GroupBox4.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(658, 1370)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 161
        Me.Label32.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(784, 1370)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 162
        Me.Label33.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 1436)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 20)
        Me.Label37.TabIndex = 163
        Me.Label37.Text = ""
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(134, 1436)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 26)
        Me.Button11.TabIndex = 164
        Me.Button11.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label53)
        Me.GroupBox5.Controls.Add(Me.Button10)
        Me.GroupBox5.Location = New System.Drawing.Point(558, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(242, 54)
        Me.GroupBox5.TabIndex = 165
        Me.GroupBox5.Text = "تنبيه"
        Me.GroupBox5.Visible = False
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(8, 20)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 20)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = ""
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(134, 20)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(100, 26)
        Me.Button10.TabIndex = 1
        Me.Button10.Text = ""
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(240, 1436)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 20)
        Me.Label52.TabIndex = 166
        Me.Label52.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(366, 1436)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 167
        Me.Label54.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label55)
        Me.GroupBox6.Controls.Add(Me.Button8)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(242, 54)
        Me.GroupBox6.TabIndex = 168
        Me.GroupBox6.Text = "تأكيد الإضافة"
        Me.GroupBox6.Visible = False
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(8, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 20)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "متابعة"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(134, 20)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 26)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "حفظ"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(492, 1436)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.TabIndex = 169
        Me.Label60.Text = ""
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(618, 1436)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 20)
        Me.Label61.TabIndex = 170
        Me.Label61.Text = ""
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(744, 1436)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 20)
        Me.Label62.TabIndex = 171
        Me.Label62.Text = ""
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(870, 1436)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 26)
        Me.Button9.TabIndex = 172
        Me.Button9.Text = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label64)
        Me.GroupBox7.Controls.Add(Me.Label65)
        Me.GroupBox7.Controls.Add(Me.Button5)
        Me.GroupBox7.Location = New System.Drawing.Point(256, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(262, 80)
        Me.GroupBox7.TabIndex = 173
        Me.GroupBox7.Text = "تأكيد التعديل"
        Me.GroupBox7.Visible = False
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(8, 20)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 20)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "إغلاق"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(134, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(120, 20)
        Me.Label65.TabIndex = 1
        Me.Label65.Text = "إغلاق"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 46)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "حفظ التعديلات"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(8, 1468)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(120, 20)
        Me.Label63.TabIndex = 174
        Me.Label63.Text = ""
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(134, 1468)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(120, 20)
        Me.Label66.TabIndex = 175
        Me.Label66.Text = ""
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(260, 1468)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 20)
        Me.Label67.TabIndex = 176
        Me.Label67.Text = ""
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(386, 1468)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 177
        Me.Button7.Text = ""
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(492, 1468)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 26)
        Me.Button6.TabIndex = 178
        Me.Button6.Text = ""
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(598, 1468)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox8.TabIndex = 179
        Me.GroupBox8.Text = ""
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(804, 1468)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 20)
        Me.Label68.TabIndex = 180
        Me.Label68.Text = ""
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(8, 1534)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(120, 20)
        Me.Label69.TabIndex = 181
        Me.Label69.Text = ""
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(134, 1534)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(120, 20)
        Me.Label70.TabIndex = 182
        Me.Label70.Text = ""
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
        'Form12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 720)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.ListBox11)
        Me.Controls.Add(Me.GroupBox23)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.ListBox13)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.Label97)
        Me.Controls.Add(Me.ComboBox8)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.ComboBox9)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.ComboBox10)
        Me.Controls.Add(Me.Label139)
        Me.Controls.Add(Me.ListBox69)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.Label115)
        Me.Controls.Add(Me.Label116)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ListBox7)
        Me.Controls.Add(Me.ListBox8)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.DomainUpDown1)
        Me.Controls.Add(Me.Label207)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Button51)
        Me.Controls.Add(Me.Label218)
        Me.Controls.Add(Me.Label186)
        Me.Controls.Add(Me.Label185)
        Me.Controls.Add(Me.Label191)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.ComboBox19)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox6)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label70)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form12"
        Me.Text = "مرتجع مشتريات"
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
