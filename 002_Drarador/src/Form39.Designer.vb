Partial Class Form39
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label32 As Label
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Button4 As Button
    Friend WithEvents Label29 As Label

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.ComboBoxEx1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ListBox11 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.ListBox10 = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.RadioButton10)
        Me.GroupBox1.Controls.Add(Me.RadioButton11)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(322, 74)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "المواد"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(8, 20)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker2.TabIndex = 0
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(164, 20)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(8, 46)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton10.TabIndex = 2
        Me.RadioButton10.Text = "كل المواد"
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(154, 46)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton11.TabIndex = 3
        Me.RadioButton11.Text = "المواد ذات الرصيد فقط"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(336, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 1
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(492, 8)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.Text = "جرد الكميات"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(638, 8)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = "جرد بالقيمة"
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(784, 8)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton12.TabIndex = 4
        Me.RadioButton12.Text = "الأرصدة"
        '
        'ComboBoxEx1
        '
        Me.ComboBoxEx1.Location = New System.Drawing.Point(8, 88)
        Me.ComboBoxEx1.Name = "ComboBoxEx1"
        Me.ComboBoxEx1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxEx1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(164, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "بحث عن مادة"
        '
        'ListBox9
        '
        Me.ListBox9.Location = New System.Drawing.Point(290, 108)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(250, 120)
        Me.ListBox9.TabIndex = 7
        Me.ListBox9.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(290, 88)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 8
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(446, 88)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "المجموعات"
        '
        'ListBox11
        '
        Me.ListBox11.Location = New System.Drawing.Point(290, 108)
        Me.ListBox11.Name = "ListBox11"
        Me.ListBox11.Size = New System.Drawing.Size(250, 120)
        Me.ListBox11.TabIndex = 10
        Me.ListBox11.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(572, 88)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(200, 95)
        Me.ListBox3.TabIndex = 11
        '
        'ListBox4
        '
        Me.ListBox4.Location = New System.Drawing.Point(778, 88)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(200, 95)
        Me.ListBox4.TabIndex = 12
        '
        'ListBox5
        '
        Me.ListBox5.Location = New System.Drawing.Point(8, 189)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(200, 95)
        Me.ListBox5.TabIndex = 13
        '
        'ListBox6
        '
        Me.ListBox6.Location = New System.Drawing.Point(214, 189)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(200, 95)
        Me.ListBox6.TabIndex = 14
        '
        'ListBox7
        '
        Me.ListBox7.Location = New System.Drawing.Point(420, 189)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(200, 95)
        Me.ListBox7.TabIndex = 15
        '
        'ListBox8
        '
        Me.ListBox8.Location = New System.Drawing.Point(626, 189)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(200, 95)
        Me.ListBox8.TabIndex = 16
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(832, 189)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 20)
        Me.ProgressBar1.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 290)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "عرض"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(134, 290)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(260, 290)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(386, 290)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(512, 290)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(638, 290)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(764, 290)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "الإجمالي"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 316)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "القيمة"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(134, 316)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(260, 316)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = ""
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(386, 316)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 28
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(542, 316)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 29
        Me.Label24.Text = ""
        '
        'RadioButton14
        '
        Me.RadioButton14.Location = New System.Drawing.Point(668, 316)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton14.TabIndex = 30
        Me.RadioButton14.Text = "بدون تفصيل"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(814, 316)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox2.TabIndex = 31
        Me.CheckBox2.Text = "الكميات حسب المستودعات"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 342)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox1.TabIndex = 32
        Me.CheckBox1.Text = "إظهار الكمية بالوحدات"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(154, 342)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = ""
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(280, 342)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 34
        Me.Label30.Text = "الكمية"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(406, 342)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(532, 342)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "إغلاق"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.RadioButton7)
        Me.GroupBox2.Controls.Add(Me.RadioButton8)
        Me.GroupBox2.Controls.Add(Me.RadioButton9)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 368)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(594, 74)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.Text = "السعر"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.Text = "التكلفة"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(154, 20)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "الجملة"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(300, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.Text = "1/2 الجملة"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(446, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton6.TabIndex = 3
        Me.RadioButton6.Text = "الموزع"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(8, 46)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton7.TabIndex = 4
        Me.RadioButton7.Text = "التصدير"
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(154, 46)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton8.TabIndex = 5
        Me.RadioButton8.Text = "المفرق"
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(300, 46)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton9.TabIndex = 6
        Me.RadioButton9.Text = "المستهلك"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(608, 368)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox1.TabIndex = 38
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(714, 368)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 39
        Me.Label32.Text = "القيمة"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(840, 368)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox3.TabIndex = 40
        Me.CheckBox3.Text = "إظهار عمود الرصيد الإجمالي"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(8, 454)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.TabIndex = 41
        Me.Button4.Text = "فاتورة إدخال بالزيادة"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(114, 454)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "الزيادة"
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(8, 486)
        Me.DataGrid1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid1.TabIndex = 43
        '
        'ListBox10
        '
        Me.ListBox10.Location = New System.Drawing.Point(774, 486)
        Me.ListBox10.Name = "ListBox10"
        Me.ListBox10.Size = New System.Drawing.Size(200, 95)
        Me.ListBox10.TabIndex = 44
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 26)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "إظهار حركة المادة"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 692)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.TabIndex = 45
        Me.Button3.Text = "فاتورة إخراج بالنقص"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(114, 692)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "النقص"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(240, 692)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "إخفاء القائمة"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(366, 692)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 48
        Me.Label23.Text = "إخفاء القائمة"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(492, 692)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 49
        Me.Label28.Text = "الحسابات"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton13)
        Me.Panel1.Controls.Add(Me.RadioButton15)
        Me.Panel1.Location = New System.Drawing.Point(618, 692)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(298, 32)
        Me.Panel1.TabIndex = 50
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton13.TabIndex = 0
        Me.RadioButton13.Text = "حسب الوحدات"
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton15.TabIndex = 1
        Me.RadioButton15.Text = "حسب المستودعات"
        '
        'Form39
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 720)
        Me.Controls.Add(Me.ListBox9)
        Me.Controls.Add(Me.ListBox11)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton12)
        Me.Controls.Add(Me.ComboBoxEx1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.ListBox6)
        Me.Controls.Add(Me.ListBox7)
        Me.Controls.Add(Me.ListBox8)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.RadioButton14)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.ListBox10)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form39"
        Me.Text = "تقرير جرد مادة"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
