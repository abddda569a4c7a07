Partial Class Form72
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.RadioButton5.UseVisualStyleBackColor = True
        Me.Panel14.Controls.Add(Me.RadioButton6)
        Me.Panel14.Controls.Add(Me.RadioButton7)
        Me.Panel14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel14.Location = New System.Drawing.Point(31, 356)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(225, 31)
        Me.Panel14.TabIndex = 230
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton6.Location = New System.Drawing.Point(1, 4)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton6.Size = New System.Drawing.Size(97, 22)
        Me.RadioButton6.TabIndex = 142
        Me.RadioButton6.Text = "اللغة الانكليزية"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Checked = True
        Me.RadioButton7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton7.Location = New System.Drawing.Point(133, 4)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton7.Size = New System.Drawing.Size(86, 22)
        Me.RadioButton7.TabIndex = 141
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "اللغة العربية"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'ListBox11
        '
        Me.ListBox11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox11.ItemHeight = 18
        Me.ListBox11.Location = New System.Drawing.Point(10, 138)
        Me.ListBox11.Name = "ListBox11"
        Me.ListBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox11.Size = New System.Drawing.Size(293, 166)
        Me.ListBox11.TabIndex = 215
        Me.ListBox11.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(48, 110)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox8.Size = New System.Drawing.Size(255, 25)
        Me.TextBox8.TabIndex = 227
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"آجل", "نقدي"})
        Me.ComboBox5.Location = New System.Drawing.Point(405, 111)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox5.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox5.TabIndex = 226
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(118, 65)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox7.Size = New System.Drawing.Size(142, 20)
        Me.CheckBox7.TabIndex = 224
        Me.CheckBox7.Text = "حفظ رقم المستند مع البيان"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(405, 66)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox6.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox6.TabIndex = 223
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(146, 93)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox9.Size = New System.Drawing.Size(114, 20)
        Me.CheckBox9.TabIndex = 221
        Me.CheckBox9.Text = "إظهار رسائل التنبيه"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(200, 194)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox11.Size = New System.Drawing.Size(122, 20)
        Me.CheckBox11.TabIndex = 84
        Me.CheckBox11.Text = "إظهار عمود المستودع"
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox23.Location = New System.Drawing.Point(213, 165)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox23.Size = New System.Drawing.Size(109, 20)
        Me.CheckBox23.TabIndex = 83
        Me.CheckBox23.Text = "إظهار عمود الوحدة"
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox25.Location = New System.Drawing.Point(379, 135)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox25.Size = New System.Drawing.Size(115, 20)
        Me.CheckBox25.TabIndex = 81
        Me.CheckBox25.Text = "إظهار اسم المستخدم"
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox26.Location = New System.Drawing.Point(225, 137)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox26.Size = New System.Drawing.Size(97, 20)
        Me.CheckBox26.TabIndex = 80
        Me.CheckBox26.Text = "إظهار الحسميات"
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox28.Location = New System.Drawing.Point(354, 163)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox28.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox28.TabIndex = 78
        Me.CheckBox28.Text = "إظهار الرصيد بعد الفاتورة"
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Items.AddRange(New Object() {"مستهلك", "مفرق", "تصدير", "موزع", "1/2جملة", "جملة", "آخر بيع", "السعر الوسطي", "آخر شراء", "سعرآخر بيع للزبون", "سعر البونص"})
        Me.ComboBox17.Location = New System.Drawing.Point(405, 155)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox17.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox17.TabIndex = 217
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(48, 22)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox9.Size = New System.Drawing.Size(255, 25)
        Me.TextBox9.TabIndex = 204
        '
        'CheckBox73
        '
        Me.CheckBox73.AutoSize = True
        Me.CheckBox73.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox73.Location = New System.Drawing.Point(167, 37)
        Me.CheckBox73.Name = "CheckBox73"
        Me.CheckBox73.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox73.Size = New System.Drawing.Size(93, 20)
        Me.CheckBox73.TabIndex = 212
        Me.CheckBox73.Text = "استخدام باركود"
        '
        'TextBox21
        '
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(48, 66)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox21.Size = New System.Drawing.Size(255, 25)
        Me.TextBox21.TabIndex = 208
        '
        'ListBox12
        '
        Me.ListBox12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox12.ItemHeight = 18
        Me.ListBox12.Location = New System.Drawing.Point(10, 94)
        Me.ListBox12.Name = "ListBox12"
        Me.ListBox12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox12.Size = New System.Drawing.Size(293, 166)
        Me.ListBox12.TabIndex = 207
        Me.ListBox12.Visible = False
        '
        'ListBox13
        '
        Me.ListBox13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox13.ItemHeight = 18
        Me.ListBox13.Location = New System.Drawing.Point(9, 51)
        Me.ListBox13.Name = "ListBox13"
        Me.ListBox13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox13.Size = New System.Drawing.Size(294, 166)
        Me.ListBox13.TabIndex = 214
        Me.ListBox13.Visible = False
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.Controls.Add(Me.TabControl12)
        Me.Panel4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Location = New System.Drawing.Point(5, 50)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(680, 524)
        Me.Panel4.TabIndex = 64
        '
        'TabControl12
        '
        Me.TabControl12.Controls.Add(Me.TabPage32)
        Me.TabControl12.Controls.Add(Me.TabPage33)
        Me.TabControl12.Controls.Add(Me.TabPage34)
        Me.TabControl12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl12.Location = New System.Drawing.Point(4, 4)
        Me.TabControl12.Name = "TabControl12"
        Me.TabControl12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl12.RightToLeftLayout = True
        Me.TabControl12.SelectedIndex = 0
        Me.TabControl12.Size = New System.Drawing.Size(673, 515)
        Me.TabControl12.TabIndex = 519
        '
        'TabPage32
        '
        Me.TabPage32.Controls.Add(Me.TextBox253)
        Me.TabPage32.Controls.Add(Me.CheckBox34)
        Me.TabPage32.Controls.Add(Me.CheckBox5)
        Me.TabPage32.Controls.Add(Me.CheckBox35)
        Me.TabPage32.Controls.Add(Me.CheckBox20)
        Me.TabPage32.Controls.Add(Me.Panel11)
        Me.TabPage32.Controls.Add(Me.TextBox254)
        Me.TabPage32.Controls.Add(Me.Panel12)
        Me.TabPage32.Controls.Add(Me.TextBox255)
        Me.TabPage32.Controls.Add(Me.CheckBox72)
        Me.TabPage32.Controls.Add(Me.TextBox256)
        Me.TabPage32.Controls.Add(Me.CheckBox277)
        Me.TabPage32.Controls.Add(Me.CheckBox38)
        Me.TabPage32.Controls.Add(Me.Label35)
        Me.TabPage32.Controls.Add(Me.TextBox257)
        Me.TabPage32.Controls.Add(Me.Label36)
        Me.TabPage32.Controls.Add(Me.TextBox258)
        Me.TabPage32.Controls.Add(Me.CheckBox278)
        Me.TabPage32.Controls.Add(Me.TextBox259)
        Me.TabPage32.Controls.Add(Me.CheckBox279)
        Me.TabPage32.Controls.Add(Me.Label277)
        Me.TabPage32.Controls.Add(Me.Panel62)
        Me.TabPage32.Controls.Add(Me.TextBox260)
        Me.TabPage32.Controls.Add(Me.CheckBox281)
        Me.TabPage32.Controls.Add(Me.Label278)
        Me.TabPage32.Controls.Add(Me.CheckedListBox9)
        Me.TabPage32.Controls.Add(Me.CheckBox282)
        Me.TabPage32.Controls.Add(Me.TextBox261)
        Me.TabPage32.Controls.Add(Me.Label279)
        Me.TabPage32.Controls.Add(Me.CheckBox283)
        Me.TabPage32.Controls.Add(Me.TextBox262)
        Me.TabPage32.Controls.Add(Me.TextBox263)
        Me.TabPage32.Controls.Add(Me.TextBox264)
        Me.TabPage32.Controls.Add(Me.CheckBox284)
        Me.TabPage32.Controls.Add(Me.CheckBox285)
        Me.TabPage32.Controls.Add(Me.TextBox265)
        Me.TabPage32.Controls.Add(Me.Label280)
        Me.TabPage32.Controls.Add(Me.TextBox266)
        Me.TabPage32.Controls.Add(Me.TextBox267)
        Me.TabPage32.Controls.Add(Me.TextBox268)
        Me.TabPage32.Controls.Add(Me.TextBox269)
        Me.TabPage32.Controls.Add(Me.TextBox270)
        Me.TabPage32.Controls.Add(Me.TextBox271)
        Me.TabPage32.Controls.Add(Me.TextBox272)
        Me.TabPage32.Controls.Add(Me.TextBox273)
        Me.TabPage32.Controls.Add(Me.CheckBox289)
        Me.TabPage32.Controls.Add(Me.CheckBox290)
        Me.TabPage32.Controls.Add(Me.CheckBox292)
        Me.TabPage32.Controls.Add(Me.CheckBox295)
        Me.TabPage32.Controls.Add(Me.CheckBox296)
        Me.TabPage32.Controls.Add(Me.CheckBox297)
        Me.TabPage32.Controls.Add(Me.Label281)
        Me.TabPage32.Location = New System.Drawing.Point(4, 28)
        Me.TabPage32.Name = "TabPage32"
        Me.TabPage32.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage32.Size = New System.Drawing.Size(665, 483)
        Me.TabPage32.TabIndex = 1
        Me.TabPage32.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage32.UseVisualStyleBackColor = True
        '
        'TextBox253
        '
        Me.TextBox253.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox253.Location = New System.Drawing.Point(466, 103)
        Me.TextBox253.Name = "TextBox253"
        Me.TextBox253.Size = New System.Drawing.Size(88, 22)
        Me.TextBox253.TabIndex = 257
        Me.TextBox253.Text = "اسم المادة"
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox34.Location = New System.Drawing.Point(505, 379)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox34.Size = New System.Drawing.Size(137, 22)
        Me.CheckBox34.TabIndex = 84
        Me.CheckBox34.Text = "إظهار عمود المستودع"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(117, 59)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox5.Size = New System.Drawing.Size(142, 20)
        Me.CheckBox5.TabIndex = 187
        Me.CheckBox5.Text = "حفظ رقم المستند مع البيان"
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox35.Location = New System.Drawing.Point(459, 304)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox35.Size = New System.Drawing.Size(183, 20)
        Me.CheckBox35.TabIndex = 83
        Me.CheckBox35.Text = "إظهار عمود الوحدة الاولى الحسابية "
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox20.Location = New System.Drawing.Point(145, 81)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox20.Size = New System.Drawing.Size(114, 20)
        Me.CheckBox20.TabIndex = 184
        Me.CheckBox20.Text = "إظهار رسائل التنبيه"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.RadioButton2)
        Me.Panel11.Controls.Add(Me.RadioButton8)
        Me.Panel11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel11.Location = New System.Drawing.Point(30, 400)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(227, 31)
        Me.Panel11.TabIndex = 194
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(168, 4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton2.Size = New System.Drawing.Size(47, 22)
        Me.RadioButton2.TabIndex = 143
        Me.RadioButton2.Text = "قيمة"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton8.Location = New System.Drawing.Point(43, 3)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton8.Size = New System.Drawing.Size(54, 22)
        Me.RadioButton8.TabIndex = 144
        Me.RadioButton8.Text = "ضرب"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'TextBox254
        '
        Me.TextBox254.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox254.Location = New System.Drawing.Point(466, 78)
        Me.TextBox254.Name = "TextBox254"
        Me.TextBox254.Size = New System.Drawing.Size(88, 22)
        Me.TextBox254.TabIndex = 256
        Me.TextBox254.Text = "رمز المادة"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.RadioButton9)
        Me.Panel12.Controls.Add(Me.RadioButton10)
        Me.Panel12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel12.Location = New System.Drawing.Point(31, 359)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(226, 30)
        Me.Panel12.TabIndex = 193
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton9.Location = New System.Drawing.Point(1, 4)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton9.Size = New System.Drawing.Size(97, 22)
        Me.RadioButton9.TabIndex = 142
        Me.RadioButton9.Text = "اللغة الأنكليزية"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Checked = True
        Me.RadioButton10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton10.Location = New System.Drawing.Point(130, 4)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton10.Size = New System.Drawing.Size(86, 22)
        Me.RadioButton10.TabIndex = 141
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "اللغة العربية"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'TextBox255
        '
        Me.TextBox255.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox255.Location = New System.Drawing.Point(466, 253)
        Me.TextBox255.Name = "TextBox255"
        Me.TextBox255.Size = New System.Drawing.Size(88, 22)
        Me.TextBox255.TabIndex = 255
        Me.TextBox255.Text = "الرقم التسلسلي"
        '
        'CheckBox72
        '
        Me.CheckBox72.AutoSize = True
        Me.CheckBox72.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox72.Location = New System.Drawing.Point(166, 37)
        Me.CheckBox72.Name = "CheckBox72"
        Me.CheckBox72.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox72.Size = New System.Drawing.Size(93, 20)
        Me.CheckBox72.TabIndex = 175
        Me.CheckBox72.Text = "استخدام باركود"
        '
        'TextBox256
        '
        Me.TextBox256.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox256.Location = New System.Drawing.Point(404, 253)
        Me.TextBox256.Name = "TextBox256"
        Me.TextBox256.Size = New System.Drawing.Size(46, 22)
        Me.TextBox256.TabIndex = 254
        '
        'CheckBox277
        '
        Me.CheckBox277.AutoSize = True
        Me.CheckBox277.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox277.Location = New System.Drawing.Point(560, 254)
        Me.CheckBox277.Name = "CheckBox277"
        Me.CheckBox277.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox277.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox277.TabIndex = 253
        Me.CheckBox277.Text = "إظهار عمود "
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox38.Location = New System.Drawing.Point(519, 352)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox38.Size = New System.Drawing.Size(123, 22)
        Me.CheckBox38.TabIndex = 80
        Me.CheckBox38.Text = "إظهار عمود الخصم"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(262, 406)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label35.Size = New System.Drawing.Size(64, 18)
        Me.Label35.TabIndex = 183
        Me.Label35.Text = "نوع الخصم"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox257
        '
        Me.TextBox257.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox257.Location = New System.Drawing.Point(466, 228)
        Me.TextBox257.Name = "TextBox257"
        Me.TextBox257.Size = New System.Drawing.Size(88, 22)
        Me.TextBox257.TabIndex = 252
        Me.TextBox257.Text = "اللون"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(262, 365)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label36.Size = New System.Drawing.Size(87, 18)
        Me.Label36.TabIndex = 181
        Me.Label36.Text = "اللغة الأفتراضية"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox258
        '
        Me.TextBox258.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox258.Location = New System.Drawing.Point(404, 228)
        Me.TextBox258.Name = "TextBox258"
        Me.TextBox258.Size = New System.Drawing.Size(46, 22)
        Me.TextBox258.TabIndex = 251
        '
        'CheckBox278
        '
        Me.CheckBox278.AutoSize = True
        Me.CheckBox278.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox278.Location = New System.Drawing.Point(560, 229)
        Me.CheckBox278.Name = "CheckBox278"
        Me.CheckBox278.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox278.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox278.TabIndex = 250
        Me.CheckBox278.Text = "إظهار عمود "
        '
        'TextBox259
        '
        Me.TextBox259.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox259.Location = New System.Drawing.Point(404, 53)
        Me.TextBox259.Name = "TextBox259"
        Me.TextBox259.Size = New System.Drawing.Size(46, 22)
        Me.TextBox259.TabIndex = 249
        '
        'CheckBox279
        '
        Me.CheckBox279.AutoSize = True
        Me.CheckBox279.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox279.Location = New System.Drawing.Point(512, 54)
        Me.CheckBox279.Name = "CheckBox279"
        Me.CheckBox279.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox279.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox279.TabIndex = 248
        Me.CheckBox279.Text = "إظهار عمود رمز المورد"
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label277.ForeColor = System.Drawing.Color.Black
        Me.Label277.Location = New System.Drawing.Point(260, 448)
        Me.Label277.Name = "Label277"
        Me.Label277.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label277.Size = New System.Drawing.Size(63, 18)
        Me.Label277.TabIndex = 245
        Me.Label277.Text = "مركز الكلفة"
        Me.Label277.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel62
        '
        Me.Panel62.Controls.Add(Me.RadioButton133)
        Me.Panel62.Controls.Add(Me.RadioButton134)
        Me.Panel62.Controls.Add(Me.RadioButton135)
        Me.Panel62.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel62.Location = New System.Drawing.Point(31, 442)
        Me.Panel62.Name = "Panel62"
        Me.Panel62.Size = New System.Drawing.Size(225, 30)
        Me.Panel62.TabIndex = 246
        '
        'RadioButton133
        '
        Me.RadioButton133.AutoSize = True
        Me.RadioButton133.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton133.Location = New System.Drawing.Point(5, 2)
        Me.RadioButton133.Name = "RadioButton133"
        Me.RadioButton133.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton133.Size = New System.Drawing.Size(56, 22)
        Me.RadioButton133.TabIndex = 145
        Me.RadioButton133.Text = "كلاهما"
        Me.RadioButton133.UseVisualStyleBackColor = True
        '
        'RadioButton134
        '
        Me.RadioButton134.AutoSize = True
        Me.RadioButton134.Checked = True
        Me.RadioButton134.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton134.Location = New System.Drawing.Point(169, 2)
        Me.RadioButton134.Name = "RadioButton134"
        Me.RadioButton134.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton134.Size = New System.Drawing.Size(49, 22)
        Me.RadioButton134.TabIndex = 143
        Me.RadioButton134.TabStop = True
        Me.RadioButton134.Text = "مدين"
        Me.RadioButton134.UseVisualStyleBackColor = True
        '
        'RadioButton135
        '
        Me.RadioButton135.AutoSize = True
        Me.RadioButton135.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton135.Location = New System.Drawing.Point(94, 2)
        Me.RadioButton135.Name = "RadioButton135"
        Me.RadioButton135.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton135.Size = New System.Drawing.Size(47, 22)
        Me.RadioButton135.TabIndex = 144
        Me.RadioButton135.Text = "دائن"
        Me.RadioButton135.UseVisualStyleBackColor = True
        '
        'TextBox260
        '
        Me.TextBox260.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox260.Location = New System.Drawing.Point(404, 153)
        Me.TextBox260.Name = "TextBox260"
        Me.TextBox260.Size = New System.Drawing.Size(46, 22)
        Me.TextBox260.TabIndex = 244
        '
        'CheckBox281
        '
        Me.CheckBox281.AutoSize = True
        Me.CheckBox281.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox281.Location = New System.Drawing.Point(522, 154)
        Me.CheckBox281.Name = "CheckBox281"
        Me.CheckBox281.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox281.Size = New System.Drawing.Size(120, 20)
        Me.CheckBox281.TabIndex = 243
        Me.CheckBox281.Text = "إظهار عمود الأوصاف"
        '
        'Label278
        '
        Me.Label278.BackColor = System.Drawing.Color.Lavender
        Me.Label278.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label278.ForeColor = System.Drawing.Color.Red
        Me.Label278.Location = New System.Drawing.Point(29, 181)
        Me.Label278.Name = "Label278"
        Me.Label278.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label278.Size = New System.Drawing.Size(241, 27)
        Me.Label278.TabIndex = 242
        Me.Label278.Text = "نافذة البحث"
        Me.Label278.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckedListBox9
        '
        Me.CheckedListBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox9.FormattingEnabled = True
        Me.CheckedListBox9.Items.AddRange(New Object() {"اسم المادة", "اللون ", "المصدر ", "الاوصاف", "الوحدة", "باركود 2", "وحدة 2", "باركود 3", "وحدة 3", "الكمية الحالية ", "سعر الجملة ", "سعر 1/2 الجملة", "سعر الموزع", "سعر التصدير", "سعر المفرق", "سعر المستهلك", "الوسطي", "اخر شراء", "اخر بيع "})
        Me.CheckedListBox9.Location = New System.Drawing.Point(31, 209)
        Me.CheckedListBox9.Name = "CheckedListBox9"
        Me.CheckedListBox9.Size = New System.Drawing.Size(237, 142)
        Me.CheckedListBox9.TabIndex = 241
        '
        'CheckBox282
        '
        Me.CheckBox282.AutoSize = True
        Me.CheckBox282.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox282.Location = New System.Drawing.Point(478, 129)
        Me.CheckBox282.Name = "CheckBox282"
        Me.CheckBox282.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox282.Size = New System.Drawing.Size(164, 20)
        Me.CheckBox282.TabIndex = 240
        Me.CheckBox282.Text = "إظهار عمود اسم المادة بالاجنبي"
        '
        'TextBox261
        '
        Me.TextBox261.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox261.Location = New System.Drawing.Point(404, 128)
        Me.TextBox261.Name = "TextBox261"
        Me.TextBox261.Size = New System.Drawing.Size(46, 22)
        Me.TextBox261.TabIndex = 239
        '
        'Label279
        '
        Me.Label279.BackColor = System.Drawing.Color.Lavender
        Me.Label279.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label279.ForeColor = System.Drawing.Color.Red
        Me.Label279.Location = New System.Drawing.Point(390, 6)
        Me.Label279.Name = "Label279"
        Me.Label279.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label279.Size = New System.Drawing.Size(255, 27)
        Me.Label279.TabIndex = 169
        Me.Label279.Text = "خيارات الإظهار"
        Me.Label279.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox283
        '
        Me.CheckBox283.AutoSize = True
        Me.CheckBox283.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox283.Location = New System.Drawing.Point(105, 103)
        Me.CheckBox283.Name = "CheckBox283"
        Me.CheckBox283.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox283.Size = New System.Drawing.Size(154, 20)
        Me.CheckBox283.TabIndex = 238
        Me.CheckBox283.Text = "التحقق من حدود كميات المواد"
        '
        'TextBox262
        '
        Me.TextBox262.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox262.Location = New System.Drawing.Point(404, 403)
        Me.TextBox262.Name = "TextBox262"
        Me.TextBox262.Size = New System.Drawing.Size(46, 22)
        Me.TextBox262.TabIndex = 195
        '
        'TextBox263
        '
        Me.TextBox263.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox263.Location = New System.Drawing.Point(466, 203)
        Me.TextBox263.Name = "TextBox263"
        Me.TextBox263.Size = New System.Drawing.Size(88, 22)
        Me.TextBox263.TabIndex = 194
        Me.TextBox263.Text = "القياس"
        '
        'TextBox264
        '
        Me.TextBox264.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox264.Location = New System.Drawing.Point(466, 178)
        Me.TextBox264.Name = "TextBox264"
        Me.TextBox264.Size = New System.Drawing.Size(88, 22)
        Me.TextBox264.TabIndex = 193
        Me.TextBox264.Text = "البيـان"
        '
        'CheckBox284
        '
        Me.CheckBox284.AutoSize = True
        Me.CheckBox284.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox284.Location = New System.Drawing.Point(493, 404)
        Me.CheckBox284.Name = "CheckBox284"
        Me.CheckBox284.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox284.Size = New System.Drawing.Size(149, 20)
        Me.CheckBox284.TabIndex = 192
        Me.CheckBox284.Text = "إظهار عمود تاريخ الصلاحية"
        '
        'CheckBox285
        '
        Me.CheckBox285.AutoSize = True
        Me.CheckBox285.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox285.Location = New System.Drawing.Point(564, 104)
        Me.CheckBox285.Name = "CheckBox285"
        Me.CheckBox285.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox285.Size = New System.Drawing.Size(78, 20)
        Me.CheckBox285.TabIndex = 191
        Me.CheckBox285.Text = "إظهار عمود"
        '
        'TextBox265
        '
        Me.TextBox265.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox265.Location = New System.Drawing.Point(404, 103)
        Me.TextBox265.Name = "TextBox265"
        Me.TextBox265.Size = New System.Drawing.Size(46, 22)
        Me.TextBox265.TabIndex = 190
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.ForeColor = System.Drawing.Color.Black
        Me.Label280.Location = New System.Drawing.Point(397, 34)
        Me.Label280.Name = "Label280"
        Me.Label280.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label280.Size = New System.Drawing.Size(65, 16)
        Me.Label280.TabIndex = 189
        Me.Label280.Text = "عرض العمود"
        Me.Label280.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox266
        '
        Me.TextBox266.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox266.Location = New System.Drawing.Point(404, 378)
        Me.TextBox266.Name = "TextBox266"
        Me.TextBox266.Size = New System.Drawing.Size(46, 22)
        Me.TextBox266.TabIndex = 188
        '
        'TextBox267
        '
        Me.TextBox267.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox267.Location = New System.Drawing.Point(404, 353)
        Me.TextBox267.Name = "TextBox267"
        Me.TextBox267.Size = New System.Drawing.Size(46, 22)
        Me.TextBox267.TabIndex = 187
        '
        'TextBox268
        '
        Me.TextBox268.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox268.Location = New System.Drawing.Point(404, 328)
        Me.TextBox268.Name = "TextBox268"
        Me.TextBox268.Size = New System.Drawing.Size(46, 22)
        Me.TextBox268.TabIndex = 186
        '
        'TextBox269
        '
        Me.TextBox269.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox269.Location = New System.Drawing.Point(404, 303)
        Me.TextBox269.Name = "TextBox269"
        Me.TextBox269.Size = New System.Drawing.Size(46, 22)
        Me.TextBox269.TabIndex = 185
        '
        'TextBox270
        '
        Me.TextBox270.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox270.Location = New System.Drawing.Point(404, 278)
        Me.TextBox270.Name = "TextBox270"
        Me.TextBox270.Size = New System.Drawing.Size(46, 22)
        Me.TextBox270.TabIndex = 184
        '
        'TextBox271
        '
        Me.TextBox271.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox271.Location = New System.Drawing.Point(404, 203)
        Me.TextBox271.Name = "TextBox271"
        Me.TextBox271.Size = New System.Drawing.Size(46, 22)
        Me.TextBox271.TabIndex = 183
        '
        'TextBox272
        '
        Me.TextBox272.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox272.Location = New System.Drawing.Point(404, 178)
        Me.TextBox272.Name = "TextBox272"
        Me.TextBox272.Size = New System.Drawing.Size(46, 22)
        Me.TextBox272.TabIndex = 182
        '
        'TextBox273
        '
        Me.TextBox273.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox273.Location = New System.Drawing.Point(404, 78)
        Me.TextBox273.Name = "TextBox273"
        Me.TextBox273.Size = New System.Drawing.Size(46, 22)
        Me.TextBox273.TabIndex = 181
        '
        'CheckBox289
        '
        Me.CheckBox289.AutoSize = True
        Me.CheckBox289.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox289.Location = New System.Drawing.Point(127, 125)
        Me.CheckBox289.Name = "CheckBox289"
        Me.CheckBox289.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox289.Size = New System.Drawing.Size(132, 20)
        Me.CheckBox289.TabIndex = 179
        Me.CheckBox289.Text = "إظهار حسابات المتاجرة "
        '
        'CheckBox290
        '
        Me.CheckBox290.AutoSize = True
        Me.CheckBox290.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox290.Location = New System.Drawing.Point(564, 79)
        Me.CheckBox290.Name = "CheckBox290"
        Me.CheckBox290.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox290.Size = New System.Drawing.Size(78, 20)
        Me.CheckBox290.TabIndex = 178
        Me.CheckBox290.Text = "إظهار عمود"
        '
        'CheckBox292
        '
        Me.CheckBox292.AutoSize = True
        Me.CheckBox292.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox292.Location = New System.Drawing.Point(467, 329)
        Me.CheckBox292.Name = "CheckBox292"
        Me.CheckBox292.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox292.Size = New System.Drawing.Size(175, 20)
        Me.CheckBox292.TabIndex = 176
        Me.CheckBox292.Text = "إظهار عمود الوحدة الثانية العددية "
        '
        'CheckBox295
        '
        Me.CheckBox295.AutoSize = True
        Me.CheckBox295.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox295.Location = New System.Drawing.Point(535, 279)
        Me.CheckBox295.Name = "CheckBox295"
        Me.CheckBox295.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox295.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox295.TabIndex = 173
        Me.CheckBox295.Text = "إظهار عمود الهدية"
        '
        'CheckBox296
        '
        Me.CheckBox296.AutoSize = True
        Me.CheckBox296.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox296.Location = New System.Drawing.Point(560, 204)
        Me.CheckBox296.Name = "CheckBox296"
        Me.CheckBox296.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox296.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox296.TabIndex = 172
        Me.CheckBox296.Text = "إظهار عمود "
        '
        'CheckBox297
        '
        Me.CheckBox297.AutoSize = True
        Me.CheckBox297.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox297.Location = New System.Drawing.Point(560, 179)
        Me.CheckBox297.Name = "CheckBox297"
        Me.CheckBox297.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox297.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox297.TabIndex = 171
        Me.CheckBox297.Text = "إظهار عمود "
        '
        'Label281
        '
        Me.Label281.BackColor = System.Drawing.Color.Lavender
        Me.Label281.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label281.ForeColor = System.Drawing.Color.Red
        Me.Label281.Location = New System.Drawing.Point(36, 6)
        Me.Label281.Name = "Label281"
        Me.Label281.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label281.Size = New System.Drawing.Size(241, 27)
        Me.Label281.TabIndex = 170
        Me.Label281.Text = "خيارات العمل"
        Me.Label281.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage33
        '
        Me.TabPage33.Controls.Add(Me.CheckBox15)
        Me.TabPage33.Controls.Add(Me.Label285)
        Me.TabPage33.Controls.Add(Me.TextBox275)
        Me.TabPage33.Controls.Add(Me.CheckBox36)
        Me.TabPage33.Controls.Add(Me.CheckBox37)
        Me.TabPage33.Controls.Add(Me.CheckBox40)
        Me.TabPage33.Controls.Add(Me.CheckBox39)
        Me.TabPage33.Location = New System.Drawing.Point(4, 28)
        Me.TabPage33.Name = "TabPage33"
        Me.TabPage33.Size = New System.Drawing.Size(665, 483)
        Me.TabPage33.TabIndex = 2
        Me.TabPage33.Text = "خيارات طباعة الفاتورة"
        Me.TabPage33.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(281, 292)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox15.Size = New System.Drawing.Size(150, 22)
        Me.CheckBox15.TabIndex = 185
        Me.CheckBox15.Text = "طباعة الفاتورة مع الحفظ"
        '
        'Label285
        '
        Me.Label285.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label285.ForeColor = System.Drawing.Color.Black
        Me.Label285.Location = New System.Drawing.Point(313, 57)
        Me.Label285.Name = "Label285"
        Me.Label285.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label285.Size = New System.Drawing.Size(69, 27)
        Me.Label285.TabIndex = 171
        Me.Label285.Text = "اسم الفاتورة"
        Me.Label285.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox275
        '
        Me.TextBox275.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox275.Location = New System.Drawing.Point(265, 95)
        Me.TextBox275.Name = "TextBox275"
        Me.TextBox275.Size = New System.Drawing.Size(167, 22)
        Me.TextBox275.TabIndex = 86
        Me.TextBox275.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox36.Location = New System.Drawing.Point(275, 231)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox36.Size = New System.Drawing.Size(157, 22)
        Me.CheckBox36.TabIndex = 82
        Me.CheckBox36.Text = "إظهار عدد الأسطر والمواد"
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox37.Location = New System.Drawing.Point(305, 150)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox37.Size = New System.Drawing.Size(127, 22)
        Me.CheckBox37.TabIndex = 81
        Me.CheckBox37.Text = "إظهار اسم المستخدم"
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox40.Location = New System.Drawing.Point(276, 177)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox40.Size = New System.Drawing.Size(156, 22)
        Me.CheckBox40.TabIndex = 78
        Me.CheckBox40.Text = "إظهار الرصيد بعد الفاتورة"
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox39.Location = New System.Drawing.Point(314, 203)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox39.Size = New System.Drawing.Size(118, 22)
        Me.CheckBox39.TabIndex = 79
        Me.CheckBox39.Text = "إظهار طريقة الدفع"
        '
        'TabPage34
        '
        Me.TabPage34.Controls.Add(Me.TextBox276)
        Me.TabPage34.Controls.Add(Me.ComboBox52)
        Me.TabPage34.Controls.Add(Me.Label53)
        Me.TabPage34.Controls.Add(Me.Label286)
        Me.TabPage34.Controls.Add(Me.Label287)
        Me.TabPage34.Controls.Add(Me.ListBox38)
        Me.TabPage34.Controls.Add(Me.ComboBox8)
        Me.TabPage34.Controls.Add(Me.Label21)
        Me.TabPage34.Controls.Add(Me.Label34)
        Me.TabPage34.Controls.Add(Me.TextBox10)
        Me.TabPage34.Controls.Add(Me.ComboBox65)
        Me.TabPage34.Controls.Add(Me.ComboBox10)
        Me.TabPage34.Controls.Add(Me.Label29)
        Me.TabPage34.Controls.Add(Me.Label289)
        Me.TabPage34.Controls.Add(Me.ListBox15)
        Me.TabPage34.Controls.Add(Me.Label33)
        Me.TabPage34.Controls.Add(Me.Label291)
        Me.TabPage34.Controls.Add(Me.ComboBox16)
        Me.TabPage34.Controls.Add(Me.TextBox18)
        Me.TabPage34.Controls.Add(Me.Label37)
        Me.TabPage34.Controls.Add(Me.ComboBox69)
        Me.TabPage34.Controls.Add(Me.Label61)
        Me.TabPage34.Controls.Add(Me.Label64)
        Me.TabPage34.Controls.Add(Me.Label66)
        Me.TabPage34.Controls.Add(Me.Label65)
        Me.TabPage34.Controls.Add(Me.ListBox24)
        Me.TabPage34.Controls.Add(Me.TextBox20)
        Me.TabPage34.Controls.Add(Me.Label63)
        Me.TabPage34.Controls.Add(Me.TextBox19)
        Me.TabPage34.Controls.Add(Me.Label62)
        Me.TabPage34.Controls.Add(Me.ListBox25)
        Me.TabPage34.Controls.Add(Me.ListBox14)
        Me.TabPage34.Location = New System.Drawing.Point(4, 28)
        Me.TabPage34.Name = "TabPage34"
        Me.TabPage34.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage34.Size = New System.Drawing.Size(665, 483)
        Me.TabPage34.TabIndex = 0
        Me.TabPage34.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage34.UseVisualStyleBackColor = True
        '
        'TextBox276
        '
        Me.TextBox276.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox276.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox276.Location = New System.Drawing.Point(40, 223)
        Me.TextBox276.Name = "TextBox276"
        Me.TextBox276.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox276.Size = New System.Drawing.Size(257, 25)
        Me.TextBox276.TabIndex = 511
        '
        'ComboBox52
        '
        Me.ComboBox52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox52.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox52.FormattingEnabled = True
        Me.ComboBox52.Location = New System.Drawing.Point(403, 35)
        Me.ComboBox52.Name = "ComboBox52"
        Me.ComboBox52.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox52.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox52.TabIndex = 205
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(555, 39)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label53.Size = New System.Drawing.Size(90, 18)
        Me.Label53.TabIndex = 204
        Me.Label53.Text = "الفرع الافتراضي"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label286.ForeColor = System.Drawing.Color.Black
        Me.Label286.Location = New System.Drawing.Point(301, 220)
        Me.Label286.Name = "Label286"
        Me.Label286.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label286.Size = New System.Drawing.Size(82, 36)
        Me.Label286.TabIndex = 509
        Me.Label286.Text = "حـ ضريبة" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "القيمة المضافة"
        Me.Label286.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label287
        '
        Me.Label287.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label287.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label287.Image = CType(resources.GetObject("Label287.Image"), System.Drawing.Image)
        Me.Label287.Location = New System.Drawing.Point(3, 220)
        Me.Label287.Name = "Label287"
        Me.Label287.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label287.Size = New System.Drawing.Size(32, 32)
        Me.Label287.TabIndex = 512
        Me.Label287.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox38
        '
        Me.ListBox38.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox38.ItemHeight = 18
        Me.ListBox38.Location = New System.Drawing.Point(4, 252)
        Me.ListBox38.Name = "ListBox38"
        Me.ListBox38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox38.Size = New System.Drawing.Size(293, 166)
        Me.ListBox38.TabIndex = 510
        Me.ListBox38.Visible = False
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"آجل", "نقدي"})
        Me.ComboBox8.Location = New System.Drawing.Point(403, 119)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox8.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox8.TabIndex = 189
        '
        'Label21
        '
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.Location = New System.Drawing.Point(5, 133)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(32, 32)
        Me.Label21.TabIndex = 198
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(555, 123)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label34.Size = New System.Drawing.Size(66, 18)
        Me.Label34.TabIndex = 188
        Me.Label34.Text = "طريقة الدفع"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(37, 137)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox10.Size = New System.Drawing.Size(260, 25)
        Me.TextBox10.TabIndex = 196
        '
        'ComboBox65
        '
        Me.ComboBox65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox65.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox65.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox65.Location = New System.Drawing.Point(41, 180)
        Me.ComboBox65.Name = "ComboBox65"
        Me.ComboBox65.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox65.Size = New System.Drawing.Size(256, 26)
        Me.ComboBox65.TabIndex = 505
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(403, 76)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox10.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox10.TabIndex = 186
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(302, 140)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(55, 18)
        Me.Label29.TabIndex = 197
        Me.Label29.Text = "حـ النقدية"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label289
        '
        Me.Label289.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label289.AutoSize = True
        Me.Label289.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label289.Location = New System.Drawing.Point(301, 184)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(90, 18)
        Me.Label289.TabIndex = 506
        Me.Label289.Text = "حـ اخراج الهدايا"
        Me.Label289.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListBox15
        '
        Me.ListBox15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox15.ItemHeight = 18
        Me.ListBox15.Location = New System.Drawing.Point(7, 119)
        Me.ListBox15.Name = "ListBox15"
        Me.ListBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox15.Size = New System.Drawing.Size(290, 238)
        Me.ListBox15.TabIndex = 178
        Me.ListBox15.Visible = False
        '
        'Label33
        '
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub
#End Region
End Class
