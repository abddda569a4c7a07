<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form98
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label75 = New System.Windows.Forms.Label()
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
        Me.Label61 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(134, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(260, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(386, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = ""
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(8, 34)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid1.TabIndex = 4
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(774, 34)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 240)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "طباعة"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(134, 240)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "إغلاق"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(260, 240)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "حفظ التعديلات"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(394, 235)
        Me.GroupBox2.TabIndex = 9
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Location = New System.Drawing.Point(230, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(394, 108)
        Me.GroupBox4.TabIndex = 10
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Location = New System.Drawing.Point(372, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(394, 108)
        Me.GroupBox5.TabIndex = 11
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
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(386, 240)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Visible = False
        Me.ListBox3.Size = New System.Drawing.Size(200, 95)
        Me.ListBox3.TabIndex = 12
        '
        'ListBox4
        '
        Me.ListBox4.Location = New System.Drawing.Point(592, 240)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Visible = False
        Me.ListBox4.Size = New System.Drawing.Size(200, 95)
        Me.ListBox4.TabIndex = 13
        '
        'ListBox5
        '
        Me.ListBox5.Location = New System.Drawing.Point(8, 341)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Visible = False
        Me.ListBox5.Size = New System.Drawing.Size(200, 95)
        Me.ListBox5.TabIndex = 14
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 72)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 26)
        Me.Button8.TabIndex = 15
        Me.Button8.Text = "إضافة"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(8, 72)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(100, 26)
        Me.Button10.TabIndex = 16
        Me.Button10.Text = "إغلاق"
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(774, 146)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(208, 88)
        Me.GroupBox10.TabIndex = 17
        Me.GroupBox10.Text = "تنبيه"
        Me.GroupBox10.Visible = False
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(8, 54)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(100, 26)
        Me.Button19.TabIndex = 18
        Me.Button19.Text = "خيارات الفواتير"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(532, 240)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 19
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Location = New System.Drawing.Point(588, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(394, 134)
        Me.GroupBox6.TabIndex = 20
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
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button2)
        Me.GroupBox8.Location = New System.Drawing.Point(588, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(394, 82)
        Me.GroupBox8.TabIndex = 21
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
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 98)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 22
        Me.Button5.Text = "حفظ"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(794, 266)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 20)
        Me.ProgressBar1.TabIndex = 23
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(8, 223)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(250, 120)
        Me.ListBox2.TabIndex = 24
        Me.ListBox2.Visible = False
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(114, 58)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(88, 20)
        Me.Label75.TabIndex = 25
        Me.Label75.Text = "خيارات الفواتير"
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.Location = New System.Drawing.Point(134, 266)
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.Size = New System.Drawing.Size(120, 20)
        Me.DomainUpDown1.TabIndex = 26
        '
        'Label207
        '
        Me.Label207.Location = New System.Drawing.Point(260, 266)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(120, 20)
        Me.Label207.TabIndex = 27
        Me.Label207.Text = ""
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(386, 266)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 20)
        Me.Label78.TabIndex = 28
        Me.Label78.Text = ""
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(512, 266)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 20)
        Me.Label79.TabIndex = 29
        Me.Label79.Text = ""
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(638, 266)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 20)
        Me.Label52.TabIndex = 30
        Me.Label52.Text = ""
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(764, 266)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 20)
        Me.Label53.TabIndex = 31
        Me.Label53.Text = "حذف"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label56)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(394, 108)
        Me.GroupBox11.TabIndex = 32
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
        Me.Label54.Location = New System.Drawing.Point(134, 46)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 33
        Me.Label54.Text = "إغلاق"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(8, 46)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 20)
        Me.Label55.TabIndex = 34
        Me.Label55.Text = "حذف"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(260, 46)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 20)
        Me.Label57.TabIndex = 35
        Me.Label57.Text = ""
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(114, 72)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(100, 26)
        Me.Button18.TabIndex = 36
        Me.Button18.Text = "إغلاق"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(8, 72)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 26)
        Me.Button17.TabIndex = 37
        Me.Button17.Text = "حذف"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(386, 240)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "حفظ"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(724, 240)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 39
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(8, 292)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 40
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(164, 292)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.TabIndex = 41
        Me.Label58.Text = ""
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(290, 292)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 42
        Me.Label59.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(416, 292)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.TabIndex = 43
        Me.Label60.Text = ""
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(542, 292)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker2.TabIndex = 44
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(698, 292)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 45
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(854, 292)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 20)
        Me.Label61.TabIndex = 46
        Me.Label61.Text = ""
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(8, 318)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.TabIndex = 47
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(164, 318)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 20)
        Me.Label62.TabIndex = 48
        Me.Label62.Text = ""
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.ListBox9)
        Me.GroupBox13.Location = New System.Drawing.Point(150, 8)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(216, 123)
        Me.GroupBox13.TabIndex = 49
        Me.GroupBox13.Text = "اختيار العملة"
        Me.GroupBox13.Visible = False
        '
        'ListBox9
        '
        Me.ListBox9.Location = New System.Drawing.Point(8, 20)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(200, 95)
        Me.ListBox9.TabIndex = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem3, Me.MenuItem7, Me.MenuItem2, Me.MenuItem8, Me.MenuItem5, Me.MenuItem6})
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "حفظ التعديلات"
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
        'MenuItem8
        '
        Me.MenuItem8.Index = 4
        Me.MenuItem8.Text = "اختيار العملة"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.Text = "طباعة"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 6
        Me.MenuItem6.Text = "إغلاق"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(290, 318)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(260, 147)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = "إغلاق"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 46)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 52
        Me.Label34.Text = "إضافة"
        '
        'ListBox6
        '
        Me.ListBox6.Location = New System.Drawing.Point(668, 526)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Visible = False
        Me.ListBox6.Size = New System.Drawing.Size(200, 95)
        Me.ListBox6.TabIndex = 53
        '
        'ListBox7
        '
        Me.ListBox7.Location = New System.Drawing.Point(8, 627)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Visible = False
        Me.ListBox7.Size = New System.Drawing.Size(200, 95)
        Me.ListBox7.TabIndex = 54
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(164, 345)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox2.TabIndex = 55
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 46)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 56
        Me.Label31.Text = "إغلاق"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 57
        Me.Label28.Text = "إغلاق"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(572, 627)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Visible = False
        Me.GroupBox3.Size = New System.Drawing.Size(394, 82)
        Me.GroupBox3.TabIndex = 58
        Me.GroupBox3.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(134, 46)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 20)
        Me.Label35.TabIndex = 59
        Me.Label35.Text = "إغلاق"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(260, 46)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 60
        Me.Label40.Text = "إغلاق"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(134, 46)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 61
        Me.Label44.Text = "إغلاق"
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(372, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(394, 140)
        Me.GroupBox7.TabIndex = 62
        Me.GroupBox7.Text = "حساب جديد"
        Me.GroupBox7.Visible = False
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "دليل الحسابات"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(134, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 64
        Me.Label21.Text = "إغلاق"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(260, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 147)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 66
        Me.Label23.Text = "اختيار"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(134, 147)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "إضافة"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 173)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 68
        Me.Label26.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(134, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(134, 46)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 70
        Me.Label32.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(260, 46)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 71
        Me.Label36.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 46)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 20)
        Me.Label38.TabIndex = 72
        Me.Label38.Text = "حفظ"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(134, 46)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 73
        Me.Label39.Text = "إلغاء"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 72)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 20)
        Me.Label41.TabIndex = 74
        Me.Label41.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(8, 46)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 20)
        Me.Label43.TabIndex = 75
        Me.Label43.Text = "دليل الحسابات"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(260, 46)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 76
        Me.Label45.Text = ""
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(578, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(394, 82)
        Me.GroupBox9.TabIndex = 77
        Me.GroupBox9.Text = "إضافة حساب"
        Me.GroupBox9.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 46)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 78
        Me.Button1.Text = "إضافة حساب جديد"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(8, 52)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 79
        Me.Label47.Text = "إغلاق"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(134, 52)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 20)
        Me.Label48.TabIndex = 80
        Me.Label48.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 20)
        Me.Label49.TabIndex = 81
        Me.Label49.Text = "إضافة حساب جديد"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(134, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 20)
        Me.Label51.TabIndex = 82
        Me.Label51.Text = ""
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 104)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.TabIndex = 83
        Me.Button3.Text = "دليل الحسابات"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(114, 104)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.TabIndex = 84
        Me.Button4.Text = "إغلاق"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(220, 98)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 26)
        Me.Button6.TabIndex = 85
        Me.Button6.Text = "إغلاق"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(114, 98)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 86
        Me.Button7.Text = "إلغاء"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(114, 72)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 26)
        Me.Button9.TabIndex = 87
        Me.Button9.Text = "إغلاق"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(8, 46)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 26)
        Me.Button11.TabIndex = 88
        Me.Button11.Text = "إغلاق"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(8, 199)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(100, 26)
        Me.Button12.TabIndex = 89
        Me.Button12.Text = "اختيار"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(220, 199)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 26)
        Me.Button13.TabIndex = 90
        Me.Button13.Text = "إغلاق"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(114, 199)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(100, 26)
        Me.Button14.TabIndex = 91
        Me.Button14.Text = "إضافة"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(8, 72)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(100, 26)
        Me.Button15.TabIndex = 92
        Me.Button15.Text = "دليل الحسابات"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(114, 72)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(100, 26)
        Me.Button16.TabIndex = 93
        Me.Button16.Text = "إغلاق"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(8, 16)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(192, 34)
        Me.Label76.TabIndex = 94
        Me.Label76.Text = "الرجاء تعريف حساب رأس مال افتراضي للفاتورة"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(240, 345)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 95
        Me.Label15.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(366, 345)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 96
        Me.Label16.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(492, 345)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 97
        Me.Label17.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(618, 345)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 98
        Me.Label18.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(744, 345)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 99
        Me.Label19.Text = ""
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(8, 345)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 100
        '
        'ToolTip1
        '
        '
        'Form98
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 373)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox5)
        Me.GroupBox5.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox10.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.TextBox2)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ProgressBar1)
        Me.GroupBox10.Controls.Add(Me.Label75)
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
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.ListBox6)
        Me.Controls.Add(Me.ListBox7)
        Me.Controls.Add(Me.PictureBox2)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.GroupBox3)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.Label45)
        Me.GroupBox9.Controls.Add(Me.Button1)
        Me.GroupBox8.Controls.Add(Me.Label47)
        Me.GroupBox8.Controls.Add(Me.Label48)
        Me.GroupBox9.Controls.Add(Me.Label49)
        Me.GroupBox9.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.Button3)
        Me.GroupBox7.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.Button6)
        Me.GroupBox6.Controls.Add(Me.Button7)
        Me.GroupBox5.Controls.Add(Me.Button9)
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.Button14)
        Me.GroupBox7.Controls.Add(Me.Button15)
        Me.GroupBox7.Controls.Add(Me.Button16)
        Me.GroupBox10.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBox4)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form98"
        Me.Text = "سند القيد الافتتاحي"
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox

End Class
