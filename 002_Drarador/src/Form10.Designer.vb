Partial Class Form10
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents DateTimePicker5 As DateTimePicker
    Friend WithEvents DateTimePicker6 As DateTimePicker
    Friend WithEvents Button2 As Button
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents DateTimePicker7 As DateTimePicker
    Friend WithEvents DateTimePicker8 As DateTimePicker
    Friend WithEvents Button3 As Button
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents DateTimePicker9 As DateTimePicker
    Friend WithEvents DateTimePicker10 As DateTimePicker
    Friend WithEvents Button4 As Button
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents Label23 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents ListBox5 As ListBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents ListBox6 As ListBox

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
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DateTimePicker9 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker10 = New System.Windows.Forms.DateTimePicker()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(438, 313)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(250, 120)
        Me.ListBox2.TabIndex = 0
        Me.ListBox2.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.Location = New System.Drawing.Point(134, 351)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(250, 120)
        Me.ListBox4.TabIndex = 1
        Me.ListBox4.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(572, 351)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(250, 120)
        Me.ListBox1.TabIndex = 2
        Me.ListBox1.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "الإقرار الثاني"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(134, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "نهاية الإقرار الثاني"
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.Location = New System.Drawing.Point(260, 33)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker5.TabIndex = 5
        '
        'DateTimePicker6
        '
        Me.DateTimePicker6.Location = New System.Drawing.Point(416, 33)
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker6.TabIndex = 6
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(572, 33)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 26)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "تطبيق الإقرار 2"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(678, 33)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(150, 20)
        Me.TextBox9.TabIndex = 8
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(834, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "نسبة الضريبة %"
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.Location = New System.Drawing.Point(8, 65)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker7.TabIndex = 10
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.Location = New System.Drawing.Point(164, 65)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker8.TabIndex = 11
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(320, 65)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "تطبيق الإقرار 3"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(426, 65)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(150, 20)
        Me.TextBox10.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(582, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "الإقرار الثالث"
        '
        'DateTimePicker9
        '
        Me.DateTimePicker9.Location = New System.Drawing.Point(708, 65)
        Me.DateTimePicker9.Name = "DateTimePicker9"
        Me.DateTimePicker9.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker9.TabIndex = 15
        '
        'DateTimePicker10
        '
        Me.DateTimePicker10.Location = New System.Drawing.Point(8, 97)
        Me.DateTimePicker10.Name = "DateTimePicker10"
        Me.DateTimePicker10.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker10.TabIndex = 16
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(164, 97)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "تطبيق الإقرار 4"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(270, 97)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(150, 20)
        Me.TextBox11.TabIndex = 18
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(426, 97)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(150, 20)
        Me.TextBox12.TabIndex = 19
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(582, 97)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "الإقرار الرابع"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.RadioButton1)
        Me.Panel3.Controls.Add(Me.RadioButton2)
        Me.Panel3.Location = New System.Drawing.Point(8, 129)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(298, 32)
        Me.Panel3.TabIndex = 21
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "السعر حسب الوحدة الأولى"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "السعر حسب كل وحدة"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(312, 129)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton7.TabIndex = 22
        Me.RadioButton7.Text = "الخصم على إجمالي الفاتورة"
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(458, 129)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton8.TabIndex = 23
        Me.RadioButton8.Text = "الخصم من أسطر الفاتورة"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(604, 129)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(150, 20)
        Me.TextBox13.TabIndex = 24
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(760, 129)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "حساب ضريبة خصم المنبع"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 167)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "عرض الحسابات"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(134, 167)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox11.TabIndex = 27
        Me.CheckBox11.Text = "نموذج فاتورة المبيعات الثالث"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(280, 167)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(150, 20)
        Me.TextBox14.TabIndex = 28
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(436, 167)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "نسبة ضريبة خصم المنبع %"
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(604, 149)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(250, 120)
        Me.ListBox3.TabIndex = 30
        Me.ListBox3.Visible = False
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(562, 167)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 31
        Me.Label23.Text = "حساب ضريبة التبغ"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(688, 167)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(150, 20)
        Me.TextBox15.TabIndex = 32
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(8, 193)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(150, 20)
        Me.TextBox16.TabIndex = 33
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(164, 193)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "اسم ضريبة خصم المنبع"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(290, 193)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(150, 20)
        Me.TextBox17.TabIndex = 35
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(446, 193)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 36
        Me.Label26.Text = "حساب بضاعة آخر المدة للمواد"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(572, 193)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 37
        Me.Label27.Text = "عرض الحسابات"
        '
        'ListBox5
        '
        Me.ListBox5.Location = New System.Drawing.Point(290, 213)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(250, 120)
        Me.ListBox5.TabIndex = 38
        Me.ListBox5.Visible = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(164, 497)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 39
        Me.Label28.Text = "اسم العملة"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(824, 193)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 40
        Me.Button5.Text = "تعديل الكل"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(446, 497)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 41
        Me.Label33.Text = "الاجنبي"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(134, 225)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(150, 20)
        Me.TextBox20.TabIndex = 42
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(290, 225)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 43
        Me.Label32.Text = "أول رقم لسندات القبض"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(416, 225)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(150, 20)
        Me.TextBox19.TabIndex = 44
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(572, 225)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 45
        Me.Label31.Text = "أول رقم لسندات القيد"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(698, 225)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(150, 20)
        Me.TextBox18.TabIndex = 46
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(854, 225)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "أول رقم لفواتير المشتريات"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 251)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 48
        Me.Label34.Text = "أول رقم لسندات الدفع"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(134, 251)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(150, 20)
        Me.TextBox21.TabIndex = 49
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RadioButton9)
        Me.Panel4.Controls.Add(Me.RadioButton10)
        Me.Panel4.Location = New System.Drawing.Point(290, 251)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(328, 32)
        Me.Panel4.TabIndex = 50
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(210, 20)
        Me.RadioButton9.TabIndex = 0
        Me.RadioButton9.Text = "استثناء فواتير الاستيراد من المبيعات"
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(222, 6)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(100, 20)
        Me.RadioButton10.TabIndex = 1
        Me.RadioButton10.Text = "كل الفواتير"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(624, 251)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(150, 20)
        Me.TextBox22.TabIndex = 51
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(780, 251)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 52
        Me.Label36.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(594, 433)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(250, 20)
        Me.Label37.TabIndex = 53
        Me.Label37.Text = "حساب البضاعة والمخزون طرف الميزانية"
        '
        'ListBox6
        '
        Me.ListBox6.Location = New System.Drawing.Point(624, 271)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(250, 120)
        Me.ListBox6.TabIndex = 54
        Me.ListBox6.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(134, 289)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox1.TabIndex = 55
        Me.CheckBox1.Text = "تفعيل العملات"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(280, 289)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox2.TabIndex = 56
        Me.CheckBox2.Text = "التحقق من الصلاحية"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(426, 289)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 57
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(270, 395)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 58
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(738, 289)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox4.TabIndex = 59
        Me.CheckBox4.Text = "تفعيل الوحدات المتعددة"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(8, 315)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox3.TabIndex = 60
        Me.CheckBox3.Text = "إغلاق الملف أمام المستخدمين"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(154, 315)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(200, 20)
        Me.CheckBox5.TabIndex = 61
        Me.CheckBox5.Text = "طباعة اسم البرنامج بدل اسم المنشأة"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(360, 315)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox6.TabIndex = 62
        Me.CheckBox6.Text = "السماح بتكرار اسم المادة"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripButton2, Me.ToolStripButton5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 63
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = ""
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "حفظ"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "إغلاق"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(8, 497)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.TabIndex = 64
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(506, 315)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 65
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(818, 315)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox7.TabIndex = 66
        Me.CheckBox7.Text = "تنسيق الأرقام"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(438, 433)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 67
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(134, 471)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 68
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(290, 497)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 69
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(320, 342)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(150, 20)
        Me.TextBox5.TabIndex = 70
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(476, 342)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 71
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(788, 342)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox8.TabIndex = 72
        Me.CheckBox8.Text = "تفعيل ضريبة القيمة المضافة"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(8, 369)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox9.TabIndex = 73
        Me.CheckBox9.Text = ""
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(154, 369)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker2.TabIndex = 74
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(310, 369)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox10.TabIndex = 75
        Me.CheckBox10.Text = "تفعيل ضريبة التبغ"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(456, 369)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 76
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(572, 471)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(150, 20)
        Me.TextBox8.TabIndex = 77
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Location = New System.Drawing.Point(768, 369)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker3.TabIndex = 78
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.Location = New System.Drawing.Point(8, 395)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker4.TabIndex = 79
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(164, 395)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 80
        Me.Button1.Text = "تطبيق الإقرار 1"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 471)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "عرض الحسابات"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(290, 471)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 120
        Me.Label1.Text = "حساب بضاعة اول المدة"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(728, 471)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "حساب دائن رسوم مبيعات التبغ"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(662, 315)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "أول رقم لفواتير المبيعات"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(632, 342)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "نسبة ضريبة القيمة المضافة %"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(612, 369)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "نسبة ضريبة التبغ %"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(582, 289)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.TabIndex = 125
        Me.Label7.Text = "عدد الخانات العشرية"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(426, 395)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 126
        Me.Label8.Text = "بداية السنة"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(312, 433)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "عرض الحسابات"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(446, 471)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 83
        Me.Label11.Text = "عرض الحسابات"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadioButton4)
        Me.Panel5.Controls.Add(Me.RadioButton3)
        Me.Panel5.Location = New System.Drawing.Point(648, 395)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(298, 32)
        Me.Panel5.TabIndex = 84
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.Text = "منع تعديل فرع الفاتورة"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.Text = "السماح بتعديل فرع الفاتورة"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.RadioButton5)
        Me.Panel6.Controls.Add(Me.RadioButton6)
        Me.Panel6.Location = New System.Drawing.Point(8, 433)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(298, 32)
        Me.Panel6.TabIndex = 85
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.Text = "الأسعار لا تشمل الضريبة"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.Text = "الأسعار تشمل الضريبة"
        '
        'Form10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 525)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.ListBox6)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.DateTimePicker5)
        Me.Controls.Add(Me.DateTimePicker6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.DateTimePicker7)
        Me.Controls.Add(Me.DateTimePicker8)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.DateTimePicker9)
        Me.Controls.Add(Me.DateTimePicker10)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.RadioButton7)
        Me.Controls.Add(Me.RadioButton8)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.DateTimePicker3)
        Me.Controls.Add(Me.DateTimePicker4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Form10"
        Me.Text = "خيارات الملف"
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
End Class
