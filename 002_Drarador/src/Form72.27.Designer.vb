Partial Class Form72
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.TextBox167.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox167.Location = New System.Drawing.Point(404, 153)
        Me.TextBox167.Name = "TextBox167"
        Me.TextBox167.Size = New System.Drawing.Size(46, 22)
        Me.TextBox167.TabIndex = 244
        '
        'CheckBox200
        '
        Me.CheckBox200.AutoSize = True
        Me.CheckBox200.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox200.Location = New System.Drawing.Point(522, 154)
        Me.CheckBox200.Name = "CheckBox200"
        Me.CheckBox200.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox200.Size = New System.Drawing.Size(120, 20)
        Me.CheckBox200.TabIndex = 243
        Me.CheckBox200.Text = "إظهار عمود الأوصاف"
        '
        'Label176
        '
        Me.Label176.BackColor = System.Drawing.Color.Lavender
        Me.Label176.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label176.ForeColor = System.Drawing.Color.Red
        Me.Label176.Location = New System.Drawing.Point(29, 181)
        Me.Label176.Name = "Label176"
        Me.Label176.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label176.Size = New System.Drawing.Size(241, 27)
        Me.Label176.TabIndex = 242
        Me.Label176.Text = "نافذة البحث"
        Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckedListBox2
        '
        Me.CheckedListBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox2.FormattingEnabled = True
        Me.CheckedListBox2.Items.AddRange(New Object() {"اسم المادة", "اللون ", "المصدر ", "الاوصاف", "الوحدة", "باركود 2", "وحدة 2", "باركود 3", "وحدة 3", "الكمية الحالية ", "سعر الجملة ", "سعر 1/2 الجملة", "سعر الموزع", "سعر التصدير", "سعر المفرق", "سعر المستهلك", "الوسطي", "اخر شراء", "اخر بيع "})
        Me.CheckedListBox2.Location = New System.Drawing.Point(31, 209)
        Me.CheckedListBox2.Name = "CheckedListBox2"
        Me.CheckedListBox2.Size = New System.Drawing.Size(237, 142)
        Me.CheckedListBox2.TabIndex = 241
        '
        'CheckBox136
        '
        Me.CheckBox136.AutoSize = True
        Me.CheckBox136.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox136.Location = New System.Drawing.Point(478, 129)
        Me.CheckBox136.Name = "CheckBox136"
        Me.CheckBox136.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox136.Size = New System.Drawing.Size(164, 20)
        Me.CheckBox136.TabIndex = 240
        Me.CheckBox136.Text = "إظهار عمود اسم المادة بالاجنبي"
        '
        'TextBox78
        '
        Me.TextBox78.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox78.Location = New System.Drawing.Point(404, 128)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(46, 22)
        Me.TextBox78.TabIndex = 239
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.Color.Lavender
        Me.Label117.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.Red
        Me.Label117.Location = New System.Drawing.Point(390, 6)
        Me.Label117.Name = "Label117"
        Me.Label117.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label117.Size = New System.Drawing.Size(255, 27)
        Me.Label117.TabIndex = 169
        Me.Label117.Text = "خيارات الإظهار"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(106, 121)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox6.Size = New System.Drawing.Size(154, 20)
        Me.CheckBox6.TabIndex = 238
        Me.CheckBox6.Text = "التحقق من حدود كميات المواد"
        '
        'TextBox49
        '
        Me.TextBox49.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(404, 403)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(46, 22)
        Me.TextBox49.TabIndex = 195
        '
        'TextBox50
        '
        Me.TextBox50.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox50.Location = New System.Drawing.Point(466, 203)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(88, 22)
        Me.TextBox50.TabIndex = 194
        Me.TextBox50.Text = "القياس"
        '
        'TextBox51
        '
        Me.TextBox51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox51.Location = New System.Drawing.Point(466, 178)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(88, 22)
        Me.TextBox51.TabIndex = 193
        Me.TextBox51.Text = "البيـان"
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox44.Location = New System.Drawing.Point(493, 404)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox44.Size = New System.Drawing.Size(149, 20)
        Me.CheckBox44.TabIndex = 192
        Me.CheckBox44.Text = "إظهار عمود تاريخ الصلاحية"
        '
        'CheckBox71
        '
        Me.CheckBox71.AutoSize = True
        Me.CheckBox71.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox71.Location = New System.Drawing.Point(564, 104)
        Me.CheckBox71.Name = "CheckBox71"
        Me.CheckBox71.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox71.Size = New System.Drawing.Size(78, 20)
        Me.CheckBox71.TabIndex = 191
        Me.CheckBox71.Text = "إظهار عمود"
        '
        'TextBox52
        '
        Me.TextBox52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.Location = New System.Drawing.Point(404, 103)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(46, 22)
        Me.TextBox52.TabIndex = 190
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.Black
        Me.Label115.Location = New System.Drawing.Point(397, 34)
        Me.Label115.Name = "Label115"
        Me.Label115.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label115.Size = New System.Drawing.Size(65, 16)
        Me.Label115.TabIndex = 189
        Me.Label115.Text = "عرض العمود"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox53
        '
        Me.TextBox53.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox53.Location = New System.Drawing.Point(404, 378)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(46, 22)
        Me.TextBox53.TabIndex = 188
        '
        'TextBox54
        '
        Me.TextBox54.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox54.Location = New System.Drawing.Point(404, 353)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(46, 22)
        Me.TextBox54.TabIndex = 187
        '
        'TextBox55
        '
        Me.TextBox55.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox55.Location = New System.Drawing.Point(404, 328)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(46, 22)
        Me.TextBox55.TabIndex = 186
        '
        'TextBox56
        '
        Me.TextBox56.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox56.Location = New System.Drawing.Point(404, 303)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(46, 22)
        Me.TextBox56.TabIndex = 185
        '
        'TextBox57
        '
        Me.TextBox57.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox57.Location = New System.Drawing.Point(404, 278)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(46, 22)
        Me.TextBox57.TabIndex = 184
        '
        'TextBox58
        '
        Me.TextBox58.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox58.Location = New System.Drawing.Point(404, 203)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(46, 22)
        Me.TextBox58.TabIndex = 183
        '
        'TextBox59
        '
        Me.TextBox59.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox59.Location = New System.Drawing.Point(404, 178)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(46, 22)
        Me.TextBox59.TabIndex = 182
        '
        'TextBox60
        '
        Me.TextBox60.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox60.Location = New System.Drawing.Point(404, 78)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(46, 22)
        Me.TextBox60.TabIndex = 181
        '
        'CheckBox110
        '
        Me.CheckBox110.AutoSize = True
        Me.CheckBox110.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox110.Location = New System.Drawing.Point(510, 431)
        Me.CheckBox110.Name = "CheckBox110"
        Me.CheckBox110.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox110.Size = New System.Drawing.Size(132, 20)
        Me.CheckBox110.TabIndex = 179
        Me.CheckBox110.Text = "إظهار حسابات المتاجرة "
        '
        'CheckBox111
        '
        Me.CheckBox111.AutoSize = True
        Me.CheckBox111.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox111.Location = New System.Drawing.Point(564, 79)
        Me.CheckBox111.Name = "CheckBox111"
        Me.CheckBox111.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox111.Size = New System.Drawing.Size(78, 20)
        Me.CheckBox111.TabIndex = 178
        Me.CheckBox111.Text = "إظهار عمود"
        '
        'CheckBox112
        '
        Me.CheckBox112.AutoSize = True
        Me.CheckBox112.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox112.Location = New System.Drawing.Point(520, 379)
        Me.CheckBox112.Name = "CheckBox112"
        Me.CheckBox112.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox112.Size = New System.Drawing.Size(122, 20)
        Me.CheckBox112.TabIndex = 177
        Me.CheckBox112.Text = "إظهار عمود المستودع"
        '
        'CheckBox113
        '
        Me.CheckBox113.AutoSize = True
        Me.CheckBox113.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox113.Location = New System.Drawing.Point(471, 329)
        Me.CheckBox113.Name = "CheckBox113"
        Me.CheckBox113.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox113.Size = New System.Drawing.Size(171, 20)
        Me.CheckBox113.TabIndex = 176
        Me.CheckBox113.Text = "إظهار عمود الوحدة الثانية العددية"
        '
        'CheckBox114
        '
        Me.CheckBox114.AutoSize = True
        Me.CheckBox114.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox114.Location = New System.Drawing.Point(463, 304)
        Me.CheckBox114.Name = "CheckBox114"
        Me.CheckBox114.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox114.Size = New System.Drawing.Size(179, 20)
        Me.CheckBox114.TabIndex = 175
        Me.CheckBox114.Text = "إظهار عمود الوحدة الأولى الحسابية"
        '
        'CheckBox115
        '
        Me.CheckBox115.AutoSize = True
        Me.CheckBox115.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox115.Location = New System.Drawing.Point(532, 354)
        Me.CheckBox115.Name = "CheckBox115"
        Me.CheckBox115.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox115.Size = New System.Drawing.Size(110, 20)
        Me.CheckBox115.TabIndex = 174
        Me.CheckBox115.Text = "إظهار عمود الخصم"
        '
        'CheckBox116
        '
        Me.CheckBox116.AutoSize = True
        Me.CheckBox116.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox116.Location = New System.Drawing.Point(535, 279)
        Me.CheckBox116.Name = "CheckBox116"
        Me.CheckBox116.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox116.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox116.TabIndex = 173
        Me.CheckBox116.Text = "إظهار عمود الهدية"
        '
        'CheckBox117
        '
        Me.CheckBox117.AutoSize = True
        Me.CheckBox117.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox117.Location = New System.Drawing.Point(560, 204)
        Me.CheckBox117.Name = "CheckBox117"
        Me.CheckBox117.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox117.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox117.TabIndex = 172
        Me.CheckBox117.Text = "إظهار عمود "
        '
        'CheckBox118
        '
        Me.CheckBox118.AutoSize = True
        Me.CheckBox118.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox118.Location = New System.Drawing.Point(560, 179)
        Me.CheckBox118.Name = "CheckBox118"
        Me.CheckBox118.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox118.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox118.TabIndex = 171
        Me.CheckBox118.Text = "إظهار عمود "
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.Color.Lavender
        Me.Label116.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label116.ForeColor = System.Drawing.Color.Red
        Me.Label116.Location = New System.Drawing.Point(36, 6)
        Me.Label116.Name = "Label116"
        Me.Label116.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label116.Size = New System.Drawing.Size(241, 27)
        Me.Label116.TabIndex = 170
        Me.Label116.Text = "خيارات العمل"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.Black
        Me.Label118.Location = New System.Drawing.Point(262, 363)
        Me.Label118.Name = "Label118"
        Me.Label118.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label118.Size = New System.Drawing.Size(76, 16)
        Me.Label118.TabIndex = 138
        Me.Label118.Text = "اللغة الأفتراضية"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.Black
        Me.Label119.Location = New System.Drawing.Point(262, 406)
        Me.Label119.Name = "Label119"
        Me.Label119.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label119.Size = New System.Drawing.Size(57, 16)
        Me.Label119.TabIndex = 142
        Me.Label119.Text = "نوع الخصم"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.CheckBox11)
        Me.TabPage5.Controls.Add(Me.Panel26)
        Me.TabPage5.Controls.Add(Me.CheckBox23)
        Me.TabPage5.Controls.Add(Me.Label120)
        Me.TabPage5.Controls.Add(Me.CheckBox26)
        Me.TabPage5.Controls.Add(Me.TextBox61)
        Me.TabPage5.Controls.Add(Me.CheckBox25)
        Me.TabPage5.Controls.Add(Me.Label121)
        Me.TabPage5.Controls.Add(Me.CheckBox28)
        Me.TabPage5.Controls.Add(Me.TextBox62)
        Me.TabPage5.Controls.Add(Me.CheckBox125)
        Me.TabPage5.Controls.Add(Me.CheckBox130)
        Me.TabPage5.Location = New System.Drawing.Point(4, 28)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(665, 483)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "خيارات طباعة الفاتورة"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.RadioButton46)
        Me.Panel26.Controls.Add(Me.RadioButton45)
        Me.Panel26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel26.Location = New System.Drawing.Point(185, 287)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(312, 77)
        Me.Panel26.TabIndex = 175
        '
        'RadioButton46
        '
        Me.RadioButton46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton46.AutoSize = True
        Me.RadioButton46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton46.Location = New System.Drawing.Point(104, 12)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton46.Size = New System.Drawing.Size(201, 23)
        Me.RadioButton46.TabIndex = 176
        Me.RadioButton46.Text = "عدم طباعة فاتورة كبيرة مع الحفظ"
        Me.RadioButton46.UseVisualStyleBackColor = True
        '
        'RadioButton45
        '
        Me.RadioButton45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton45.AutoSize = True
        Me.RadioButton45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton45.Location = New System.Drawing.Point(128, 41)
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton45.Size = New System.Drawing.Size(177, 23)
        Me.RadioButton45.TabIndex = 175
        Me.RadioButton45.Text = "طباعة فاتورة كبيرة مع الحفظ"
        Me.RadioButton45.UseVisualStyleBackColor = True
        '
        'Label120
        '
        Me.Label120.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.Black
        Me.Label120.Location = New System.Drawing.Point(269, 225)
        Me.Label120.Name = "Label120"
        Me.Label120.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label120.Size = New System.Drawing.Size(24, 27)
        Me.Label120.TabIndex = 173
        Me.Label120.Text = "%"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox61
        '
        Me.TextBox61.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox61.Location = New System.Drawing.Point(297, 225)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(35, 22)
        Me.TextBox61.TabIndex = 172
        Me.TextBox61.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.Black
        Me.Label121.Location = New System.Drawing.Point(313, 57)
        Me.Label121.Name = "Label121"
        Me.Label121.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label121.Size = New System.Drawing.Size(69, 27)
        Me.Label121.TabIndex = 171
        Me.Label121.Text = "اسم الفاتورة"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox62
        '
        Me.TextBox62.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox62.Location = New System.Drawing.Point(265, 95)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(167, 22)
        Me.TextBox62.TabIndex = 86
        Me.TextBox62.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox125
        '
        Me.CheckBox125.AutoSize = True
        Me.CheckBox125.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox125.Location = New System.Drawing.Point(350, 193)
        Me.CheckBox125.Name = "CheckBox125"
        Me.CheckBox125.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox125.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox125.TabIndex = 79
        Me.CheckBox125.Text = "إظهار تاريخ ووقت الطباعة"
        '
        'CheckBox130
        '
        Me.CheckBox130.AutoSize = True
        Me.CheckBox130.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox130.Location = New System.Drawing.Point(350, 224)
        Me.CheckBox130.Name = "CheckBox130"
        Me.CheckBox130.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox130.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox130.TabIndex = 82
        Me.CheckBox130.Text = "إظهار عمود سعر المستهلك"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TextBox216)
        Me.TabPage6.Controls.Add(Me.Label261)
        Me.TabPage6.Controls.Add(Me.Label262)
        Me.TabPage6.Controls.Add(Me.ListBox9)
        Me.TabPage6.Controls.Add(Me.ComboBox14)
        Me.TabPage6.Controls.Add(Me.Label49)
        Me.TabPage6.Controls.Add(Me.ComboBox24)
        Me.TabPage6.Controls.Add(Me.Label122)
        Me.TabPage6.Controls.Add(Me.TextBox7)
        Me.TabPage6.Controls.Add(Me.Label139)
        Me.TabPage6.Controls.Add(Me.ListBox7)
        Me.TabPage6.Controls.Add(Me.TextBox8)
        Me.TabPage6.Controls.Add(Me.TextBox9)
        Me.TabPage6.Controls.Add(Me.TextBox21)
        Me.TabPage6.Controls.Add(Me.ComboBox5)
        Me.TabPage6.Controls.Add(Me.ComboBox17)
        Me.TabPage6.Controls.Add(Me.ComboBox6)
        Me.TabPage6.Controls.Add(Me.Label128)
        Me.TabPage6.Controls.Add(Me.ComboBox26)
        Me.TabPage6.Controls.Add(Me.Label131)
        Me.TabPage6.Controls.Add(Me.Label132)
        Me.TabPage6.Controls.Add(Me.Label133)
        Me.TabPage6.Controls.Add(Me.Label136)
        Me.TabPage6.Controls.Add(Me.Label137)
        Me.TabPage6.Controls.Add(Me.Label140)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.Label67)
        Me.TabPage6.Controls.Add(Me.Label30)
        Me.TabPage6.Controls.Add(Me.ListBox11)
        Me.TabPage6.Controls.Add(Me.ListBox12)
        Me.TabPage6.Controls.Add(Me.ListBox13)
        Me.TabPage6.Location = New System.Drawing.Point(4, 28)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(665, 483)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TextBox216
        '
        Me.TextBox216.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox216.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox216.Location = New System.Drawing.Point(46, 240)
        Me.TextBox216.Name = "TextBox216"
        Me.TextBox216.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox216.Size = New System.Drawing.Size(257, 25)
        Me.TextBox216.TabIndex = 511
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label261.ForeColor = System.Drawing.Color.Black
        Me.Label261.Location = New System.Drawing.Point(307, 237)
        Me.Label261.Name = "Label261"
        Me.Label261.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label261.Size = New System.Drawing.Size(82, 36)
        Me.Label261.TabIndex = 509
        Me.Label261.Text = "حـ ضريبة" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "القيمة المضافة"
        Me.Label261.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label262
        '
        Me.Label262.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label262.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label262.Image = CType(resources.GetObject("Label262.Image"), System.Drawing.Image)
        Me.Label262.Location = New System.Drawing.Point(9, 237)
        Me.Label262.Name = "Label262"
        Me.Label262.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label262.Size = New System.Drawing.Size(32, 32)
        Me.Label262.TabIndex = 512
        Me.Label262.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox9
        '
        Me.ListBox9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox9.ItemHeight = 18
        Me.ListBox9.Location = New System.Drawing.Point(10, 269)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox9.Size = New System.Drawing.Size(293, 166)
        Me.ListBox9.TabIndex = 510
        Me.ListBox9.Visible = False
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(405, 20)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox14.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox14.TabIndex = 508
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(552, 24)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label49.Size = New System.Drawing.Size(90, 18)
        Me.Label49.TabIndex = 507
        Me.Label49.Text = "الفرع الافتراضي"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox24
        '
        Me.ComboBox24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox24.Location = New System.Drawing.Point(47, 197)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox24.Size = New System.Drawing.Size(256, 26)
        Me.ComboBox24.TabIndex = 505
        '
        'Label122
        '
        Me.Label122.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label122.Location = New System.Drawing.Point(307, 201)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(87, 18)
        Me.Label122.TabIndex = 506
        Me.Label122.Text = "حـ ادخال الهدايا"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label139.ForeColor = System.Drawing.Color.Black
        Me.Label139.Location = New System.Drawing.Point(307, 159)
        Me.Label139.Name = "Label139"
        Me.Label139.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label139.Size = New System.Drawing.Size(59, 18)
        Me.Label139.TabIndex = 160
        Me.Label139.Text = "حـ النقدية "
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Black
        Me.Label128.Location = New System.Drawing.Point(552, 203)
        Me.Label128.Name = "Label128"
        Me.Label128.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label128.Size = New System.Drawing.Size(93, 18)
        Me.Label128.TabIndex = 166
        Me.Label128.Text = "العملة الافتراضية"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox26
        '
        Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox26.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Location = New System.Drawing.Point(405, 199)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox26.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox26.TabIndex = 167
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label131.ForeColor = System.Drawing.Color.Black
        Me.Label131.Location = New System.Drawing.Point(307, 114)
        Me.Label131.Name = "Label131"
        Me.Label131.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label131.Size = New System.Drawing.Size(94, 18)
        Me.Label131.TabIndex = 154
        Me.Label131.Text = "حـ مصاريف النقل"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label132.ForeColor = System.Drawing.Color.Black
        Me.Label132.Location = New System.Drawing.Point(307, 69)
        Me.Label132.Name = "Label132"
        Me.Label132.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label132.Size = New System.Drawing.Size(75, 18)
        Me.Label132.TabIndex = 129
        Me.Label132.Text = "حـ الخصميات"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label133.ForeColor = System.Drawing.Color.Black
        Me.Label133.Location = New System.Drawing.Point(552, 70)
        Me.Label133.Name = "Label133"
        Me.Label133.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label133.Size = New System.Drawing.Size(110, 18)
        Me.Label133.TabIndex = 131
        Me.Label133.Text = "المستودع الأفتراضي"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.Black
        Me.Label136.Location = New System.Drawing.Point(307, 24)
        Me.Label136.Name = "Label136"
        Me.Label136.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label136.Size = New System.Drawing.Size(66, 18)
        Me.Label136.TabIndex = 125
        Me.Label136.Text = "حـ مشتريات"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.Black
        Me.Label137.Location = New System.Drawing.Point(552, 158)
        Me.Label137.Name = "Label137"
        Me.Label137.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label137.Size = New System.Drawing.Size(91, 18)
        Me.Label137.TabIndex = 136
        Me.Label137.Text = "السعر الأفتراضي"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label140.ForeColor = System.Drawing.Color.Black
        Me.Label140.Location = New System.Drawing.Point(552, 116)
        Me.Label140.Name = "Label140"
        Me.Label140.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label140.Size = New System.Drawing.Size(66, 18)
        Me.Label140.TabIndex = 150
        Me.Label140.Text = "طريقة الدفع"
        Me.Label140.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label19.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.Location = New System.Drawing.Point(8, 152)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(32, 32)
        Me.Label19.TabIndex = 235
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label23.Image = CType(resources.GetObject("Label23.Image"), System.Drawing.Image)
        Me.Label23.Location = New System.Drawing.Point(8, 107)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(32, 32)
        Me.Label23.TabIndex = 229
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label67.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label67.Image = CType(resources.GetObject("Label67.Image"), System.Drawing.Image)
        Me.Label67.Location = New System.Drawing.Point(8, 62)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label67.Size = New System.Drawing.Size(32, 32)
        Me.Label67.TabIndex = 210
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label30.Image = CType(resources.GetObject("Label30.Image"), System.Drawing.Image)
        Me.Label30.Location = New System.Drawing.Point(8, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(32, 32)
        Me.Label30.TabIndex = 206
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl3)
        Me.Panel3.Location = New System.Drawing.Point(5, 50)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(680, 524)
        Me.Panel3.TabIndex = 73
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Controls.Add(Me.TabPage8)
        Me.TabControl3.Controls.Add(Me.TabPage9)
        Me.TabControl3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.Location = New System.Drawing.Point(5, 5)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl3.RightToLeftLayout = True
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(673, 497)
        Me.TabControl3.TabIndex = 175
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.CheckBox33)
        Me.TabPage7.Controls.Add(Me.TextBox75)
        Me.TabPage7.Controls.Add(Me.TextBox63)
        Me.TabPage7.Controls.Add(Me.TextBox64)
        Me.TabPage7.Controls.Add(Me.TextBox65)
        Me.TabPage7.Controls.Add(Me.Panel24)
        Me.TabPage7.Controls.Add(Me.CheckBox10)
        Me.TabPage7.Controls.Add(Me.Panel25)
        Me.TabPage7.Controls.Add(Me.CheckBox24)
        Me.TabPage7.Controls.Add(Me.TextBox66)
        Me.TabPage7.Controls.Add(Me.Label22)
        Me.TabPage7.Controls.Add(Me.TextBox67)
        Me.TabPage7.Controls.Add(Me.TextBox68)
        Me.TabPage7.Controls.Add(Me.TextBox69)
        Me.TabPage7.Controls.Add(Me.TextBox70)
        Me.TabPage7.Controls.Add(Me.TextBox71)
        Me.TabPage7.Controls.Add(Me.TextBox72)
        Me.TabPage7.Controls.Add(Me.CheckBox27)
        Me.TabPage7.Controls.Add(Me.TextBox73)
        Me.TabPage7.Controls.Add(Me.CheckBox29)
        Me.TabPage7.Controls.Add(Me.TextBox74)
        Me.TabPage7.Controls.Add(Me.CheckBox30)
        Me.TabPage7.Controls.Add(Me.CheckBox119)
        Me.TabPage7.Controls.Add(Me.CheckBox120)
        Me.TabPage7.Controls.Add(Me.CheckBox121)
        Me.TabPage7.Controls.Add(Me.CheckBox122)
        Me.TabPage7.Controls.Add(Me.CheckBox123)
        Me.TabPage7.Controls.Add(Me.CheckBox124)
        Me.TabPage7.Controls.Add(Me.CheckBox126)
        Me.TabPage7.Controls.Add(Me.CheckBox127)
        Me.TabPage7.Controls.Add(Me.Label24)
        Me.TabPage7.Controls.Add(Me.Label26)
        Me.TabPage7.Controls.Add(Me.Label27)
        Me.TabPage7.Controls.Add(Me.CheckBox128)
        Me.TabPage7.Controls.Add(Me.Label28)
        Me.TabPage7.Location = New System.Drawing.Point(4, 28)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(665, 465)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox33.Location = New System.Drawing.Point(462, 129)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox33.Size = New System.Drawing.Size(184, 22)
        Me.CheckBox33.TabIndex = 240
        Me.CheckBox33.Text = "إظهار عمود اسم المادة بالاجنبي" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox75
        '
        Me.TextBox75.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox75.Location = New System.Drawing.Point(396, 130)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(46, 25)
        Me.TextBox75.TabIndex = 239
        '
        'TextBox63
        '
        Me.TextBox63.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox63.Location = New System.Drawing.Point(396, 385)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(46, 25)
        Me.TextBox63.TabIndex = 195
        Me.TextBox63.Visible = False
        '
        'TextBox64
        '
        Me.TextBox64.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox64.Location = New System.Drawing.Point(462, 190)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(88, 25)
        Me.TextBox64.TabIndex = 194
        Me.TextBox64.Text = "القياس"
        '
        'TextBox65
        '
        Me.TextBox65.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox65.Location = New System.Drawing.Point(462, 159)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(88, 25)
        Me.TextBox65.TabIndex = 193
        Me.TextBox65.Text = "البيـان"
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.RadioButton40)
        Me.Panel24.Controls.Add(Me.RadioButton41)
        Me.Panel24.Controls.Add(Me.RadioButton42)
        Me.Panel24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel24.Location = New System.Drawing.Point(27, 311)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(218, 37)
        Me.Panel24.TabIndex = 231
        '
        'RadioButton40
        '
        Me.RadioButton40.AutoSize = True
        Me.RadioButton40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton40.Location = New System.Drawing.Point(5, 2)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton40.Size = New System.Drawing.Size(56, 23)
        Me.RadioButton40.TabIndex = 145
        Me.RadioButton40.Text = "تقسيم"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'RadioButton41
        '
        Me.RadioButton41.AutoSize = True
        Me.RadioButton41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton41.Location = New System.Drawing.Point(159, 2)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton41.Size = New System.Drawing.Size(50, 23)
        Me.RadioButton41.TabIndex = 143
        Me.RadioButton41.Text = "قيمة"
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'RadioButton42
        '
        Me.RadioButton42.AutoSize = True
        Me.RadioButton42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton42.Location = New System.Drawing.Point(84, 2)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton42.Size = New System.Drawing.Size(56, 23)
        Me.RadioButton42.TabIndex = 144
        Me.RadioButton42.Text = "ضرب"
        Me.RadioButton42.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(510, 388)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox10.Size = New System.Drawing.Size(136, 22)
        Me.CheckBox10.TabIndex = 192
        Me.CheckBox10.Text = "إظهار عمود الصلاحية"
        Me.CheckBox10.Visible = False
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.RadioButton43)
        Me.Panel25.Controls.Add(Me.RadioButton44)
        Me.Panel25.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel25.Location = New System.Drawing.Point(28, 238)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(217, 39)
        Me.Panel25.TabIndex = 230
        '
        'RadioButton43
        '
        Me.RadioButton43.AutoSize = True
        Me.RadioButton43.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton43.Location = New System.Drawing.Point(1, 4)
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton43.Size = New System.Drawing.Size(104, 23)
        Me.RadioButton43.TabIndex = 142
        Me.RadioButton43.Text = "اللغة الأنكليزية"
        Me.RadioButton43.UseVisualStyleBackColor = True
        '
        'RadioButton44
        '
        Me.RadioButton44.AutoSize = True
        Me.RadioButton44.Checked = True
        Me.RadioButton44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton44.Location = New System.Drawing.Point(117, 4)
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton44.Size = New System.Drawing.Size(92, 23)
        Me.RadioButton44.TabIndex = 141
        Me.RadioButton44.TabStop = True
        Me.RadioButton44.Text = "اللغة العربية"
        Me.RadioButton44.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox24.Location = New System.Drawing.Point(506, 98)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox24.Size = New System.Drawing.Size(140, 22)
        Me.CheckBox24.TabIndex = 191
        Me.CheckBox24.Text = "إظهار عمود اسم المادة"
        '
        'TextBox66
        '
        Me.TextBox66.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox66.Location = New System.Drawing.Point(396, 99)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(46, 25)
        Me.TextBox66.TabIndex = 190
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(397, 39)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label22.Size = New System.Drawing.Size(73, 18)
        Me.Label22.TabIndex = 189
        Me.Label22.Text = "عرض العمود"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox67
        '
        Me.TextBox67.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox67.Location = New System.Drawing.Point(396, 352)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(46, 25)
        Me.TextBox67.TabIndex = 188
        '
        'TextBox68
        '
        Me.TextBox68.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox68.Location = New System.Drawing.Point(396, 320)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(46, 25)
        Me.TextBox68.TabIndex = 187
        '
        'TextBox69
        '
        Me.TextBox69.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox69.Location = New System.Drawing.Point(396, 288)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(46, 25)
        Me.TextBox69.TabIndex = 186
        '
        'TextBox70
        '
        Me.TextBox70.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox70.Location = New System.Drawing.Point(396, 256)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(46, 25)
        Me.TextBox70.TabIndex = 185
        '
        'TextBox71
        '
        Me.TextBox71.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox71.Location = New System.Drawing.Point(396, 224)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(46, 25)
        Me.TextBox71.TabIndex = 184
        '
        'TextBox72
        '
        Me.TextBox72.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox72.Location = New System.Drawing.Point(396, 192)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(46, 25)
        Me.TextBox72.TabIndex = 183
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox27.Location = New System.Drawing.Point(146, 117)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox27.Size = New System.Drawing.Size(124, 22)
        Me.CheckBox27.TabIndex = 221
        Me.CheckBox27.Text = "إظهار رسائل التنبيه"
        '
        'TextBox73
        '
        Me.TextBox73.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox73.Location = New System.Drawing.Point(396, 160)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(46, 25)
        Me.TextBox73.TabIndex = 182
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox29.Location = New System.Drawing.Point(116, 88)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox29.Size = New System.Drawing.Size(154, 22)
        Me.CheckBox29.TabIndex = 224
        Me.CheckBox29.Text = "حفظ رقم الكشف مع البيان"
        '
        'TextBox74
        '
        Me.TextBox74.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox74.Location = New System.Drawing.Point(396, 67)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(46, 25)
        Me.TextBox74.TabIndex = 181
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox30.Location = New System.Drawing.Point(549, 421)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox30.Size = New System.Drawing.Size(97, 22)
        Me.CheckBox30.TabIndex = 180
        Me.CheckBox30.Text = "إظهار العملات"
        '
        'CheckBox119
        '
        Me.CheckBox119.AutoSize = True
        Me.CheckBox119.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox119.Location = New System.Drawing.Point(506, 65)
        Me.CheckBox119.Name = "CheckBox119"
        Me.CheckBox119.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox119.Size = New System.Drawing.Size(140, 22)
        Me.CheckBox119.TabIndex = 178
        Me.CheckBox119.Text = "إظهار عمود رمز المادة"
        '
        'CheckBox120
        '
        Me.CheckBox120.AutoSize = True
        Me.CheckBox120.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox120.Location = New System.Drawing.Point(509, 358)
        Me.CheckBox120.Name = "CheckBox120"
        Me.CheckBox120.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox120.Size = New System.Drawing.Size(137, 22)
        Me.CheckBox120.TabIndex = 177
        Me.CheckBox120.Text = "إظهار عمود المستودع"
        '
        'CheckBox121
        '
        Me.CheckBox121.AutoSize = True
        Me.CheckBox121.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox121.Location = New System.Drawing.Point(452, 292)
        Me.CheckBox121.Name = "CheckBox121"
        Me.CheckBox121.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox121.Size = New System.Drawing.Size(194, 22)
        Me.CheckBox121.TabIndex = 176
        Me.CheckBox121.Text = "إظهار عمود الوحدة الثانية العددية"
        '
        'CheckBox122
        '
        Me.CheckBox122.AutoSize = True
        Me.CheckBox122.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox122.Location = New System.Drawing.Point(442, 259)
        Me.CheckBox122.Name = "CheckBox122"
        Me.CheckBox122.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox122.Size = New System.Drawing.Size(204, 22)
        Me.CheckBox122.TabIndex = 175
        Me.CheckBox122.Text = "إظهار عمود الوحدة الأولى الحسابية"
        '
        'CheckBox123
        '
        Me.CheckBox123.AutoSize = True
        Me.CheckBox123.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox123.Location = New System.Drawing.Point(526, 325)
        Me.CheckBox123.Name = "CheckBox123"
        Me.CheckBox123.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox123.Size = New System.Drawing.Size(120, 22)
        Me.CheckBox123.TabIndex = 174
        Me.CheckBox123.Text = "إظهار عمود الحسم"
        '
        'CheckBox124
        '
        Me.CheckBox124.AutoSize = True
        Me.CheckBox124.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox124.Location = New System.Drawing.Point(526, 226)
        Me.CheckBox124.Name = "CheckBox124"
        Me.CheckBox124.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox124.Size = New System.Drawing.Size(120, 22)
        Me.CheckBox124.TabIndex = 173
        Me.CheckBox124.Text = "إظهار عمود الهدية"
        '
        'CheckBox126
        '
        Me.CheckBox126.AutoSize = True
        Me.CheckBox126.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox126.Location = New System.Drawing.Point(556, 192)
        Me.CheckBox126.Name = "CheckBox126"
        Me.CheckBox126.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox126.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox126.TabIndex = 172
        Me.CheckBox126.Text = "إظهار عمود "
        '
        'CheckBox127
        '
        Me.CheckBox127.AutoSize = True
        Me.CheckBox127.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox127.Location = New System.Drawing.Point(556, 159)
        Me.CheckBox127.Name = "CheckBox127"
        Me.CheckBox127.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox127.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox127.TabIndex = 171
        Me.CheckBox127.Text = "إظهار عمود "
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Lavender
        Me.Label24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(36, 13)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(241, 27)
        Me.Label24.TabIndex = 170
        Me.Label24.Text = "خيارات العمل"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Lavender
        Me.Label26.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(390, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label26.Size = New System.Drawing.Size(255, 27)
        Me.Label26.TabIndex = 169
        Me.Label26.Text = "خيارات الإظهار"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(192, 211)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(87, 18)
        Me.Label27.TabIndex = 138
        Me.Label27.Text = "اللغة الأفتراضية"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox128
        '
        Me.CheckBox128.AutoSize = True
        Me.CheckBox128.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox128.Location = New System.Drawing.Point(169, 59)
        Me.CheckBox128.Name = "CheckBox128"
        Me.CheckBox128.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox128.Size = New System.Drawing.Size(101, 22)
    End Sub

End Class
