Partial Class Form72
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.RadioButton72.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton72.Size = New System.Drawing.Size(171, 23)
        Me.RadioButton72.TabIndex = 174
        Me.RadioButton72.TabStop = True
        Me.RadioButton72.Text = "عدم طباعة فاتورة مع الحفظ"
        Me.RadioButton72.UseVisualStyleBackColor = True
        '
        'RadioButton73
        '
        Me.RadioButton73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton73.AutoSize = True
        Me.RadioButton73.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton73.Location = New System.Drawing.Point(14, 155)
        Me.RadioButton73.Name = "RadioButton73"
        Me.RadioButton73.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton73.Size = New System.Drawing.Size(333, 23)
        Me.RadioButton73.TabIndex = 173
        Me.RadioButton73.Text = "طباعة فاتورة صغيرة مع بيان وقياس بدون اسم ورمز المادة"
        Me.RadioButton73.UseVisualStyleBackColor = True
        '
        'RadioButton74
        '
        Me.RadioButton74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton74.AutoSize = True
        Me.RadioButton74.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton74.Location = New System.Drawing.Point(129, 129)
        Me.RadioButton74.Name = "RadioButton74"
        Me.RadioButton74.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton74.Size = New System.Drawing.Size(218, 23)
        Me.RadioButton74.TabIndex = 144
        Me.RadioButton74.Text = "طباعة فاتورة صغيرة مع عامود خصم"
        Me.RadioButton74.UseVisualStyleBackColor = True
        '
        'RadioButton75
        '
        Me.RadioButton75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton75.AutoSize = True
        Me.RadioButton75.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton75.Location = New System.Drawing.Point(119, 103)
        Me.RadioButton75.Name = "RadioButton75"
        Me.RadioButton75.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton75.Size = New System.Drawing.Size(228, 23)
        Me.RadioButton75.TabIndex = 143
        Me.RadioButton75.Text = "طباعة فاتورة صغيرة بدون عامود خصم"
        Me.RadioButton75.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.RadioButton76)
        Me.GroupBox2.Controls.Add(Me.RadioButton77)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 84)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(95, 69)
        Me.GroupBox2.TabIndex = 172
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "عرض الورق"
        '
        'RadioButton76
        '
        Me.RadioButton76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton76.AutoSize = True
        Me.RadioButton76.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton76.Location = New System.Drawing.Point(8, 42)
        Me.RadioButton76.Name = "RadioButton76"
        Me.RadioButton76.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton76.Size = New System.Drawing.Size(81, 20)
        Me.RadioButton76.TabIndex = 170
        Me.RadioButton76.Text = "عرض 8 سم"
        Me.RadioButton76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton76.UseVisualStyleBackColor = True
        '
        'RadioButton77
        '
        Me.RadioButton77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton77.AutoSize = True
        Me.RadioButton77.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton77.Location = New System.Drawing.Point(8, 16)
        Me.RadioButton77.Name = "RadioButton77"
        Me.RadioButton77.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton77.Size = New System.Drawing.Size(81, 20)
        Me.RadioButton77.TabIndex = 171
        Me.RadioButton77.Text = "عرض 5 سم"
        Me.RadioButton77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton77.UseVisualStyleBackColor = True
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.ForeColor = System.Drawing.Color.Black
        Me.Label194.Location = New System.Drawing.Point(116, 175)
        Me.Label194.Name = "Label194"
        Me.Label194.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label194.Size = New System.Drawing.Size(25, 19)
        Me.Label194.TabIndex = 173
        Me.Label194.Text = "%"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox165
        '
        Me.TextBox165.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox165.Location = New System.Drawing.Point(144, 174)
        Me.TextBox165.Name = "TextBox165"
        Me.TextBox165.Size = New System.Drawing.Size(35, 26)
        Me.TextBox165.TabIndex = 172
        Me.TextBox165.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox205
        '
        Me.CheckBox205.AutoSize = True
        Me.CheckBox205.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox205.Location = New System.Drawing.Point(420, 116)
        Me.CheckBox205.Name = "CheckBox205"
        Me.CheckBox205.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox205.Size = New System.Drawing.Size(114, 23)
        Me.CheckBox205.TabIndex = 85
        Me.CheckBox205.Text = "إظهار اسم البائع"
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label195.ForeColor = System.Drawing.Color.Black
        Me.Label195.Location = New System.Drawing.Point(302, 9)
        Me.Label195.Name = "Label195"
        Me.Label195.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label195.Size = New System.Drawing.Size(73, 19)
        Me.Label195.TabIndex = 171
        Me.Label195.Text = "اسم الفاتورة"
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox206
        '
        Me.CheckBox206.AutoSize = True
        Me.CheckBox206.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox206.Location = New System.Drawing.Point(373, 150)
        Me.CheckBox206.Name = "CheckBox206"
        Me.CheckBox206.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox206.Size = New System.Drawing.Size(161, 23)
        Me.CheckBox206.TabIndex = 78
        Me.CheckBox206.Text = "إظهار الرصيد بعد الفاتورة"
        '
        'TextBox166
        '
        Me.TextBox166.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox166.Location = New System.Drawing.Point(249, 39)
        Me.TextBox166.Name = "TextBox166"
        Me.TextBox166.Size = New System.Drawing.Size(167, 26)
        Me.TextBox166.TabIndex = 86
        Me.TextBox166.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox207
        '
        Me.CheckBox207.AutoSize = True
        Me.CheckBox207.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox207.Location = New System.Drawing.Point(367, 181)
        Me.CheckBox207.Name = "CheckBox207"
        Me.CheckBox207.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox207.Size = New System.Drawing.Size(167, 23)
        Me.CheckBox207.TabIndex = 79
        Me.CheckBox207.Text = "إظهار تاريخ ووقت الطباعة"
        '
        'CheckBox208
        '
        Me.CheckBox208.AutoSize = True
        Me.CheckBox208.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox208.Location = New System.Drawing.Point(240, 82)
        Me.CheckBox208.Name = "CheckBox208"
        Me.CheckBox208.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox208.Size = New System.Drawing.Size(115, 23)
        Me.CheckBox208.TabIndex = 80
        Me.CheckBox208.Text = "إظهار الخصميات"
        '
        'CheckBox209
        '
        Me.CheckBox209.AutoSize = True
        Me.CheckBox209.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox209.Location = New System.Drawing.Point(211, 146)
        Me.CheckBox209.Name = "CheckBox209"
        Me.CheckBox209.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox209.Size = New System.Drawing.Size(144, 23)
        Me.CheckBox209.TabIndex = 84
        Me.CheckBox209.Text = "إظهار عمود المستودع"
        '
        'CheckBox210
        '
        Me.CheckBox210.AutoSize = True
        Me.CheckBox210.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox210.Location = New System.Drawing.Point(400, 82)
        Me.CheckBox210.Name = "CheckBox210"
        Me.CheckBox210.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox210.Size = New System.Drawing.Size(134, 23)
        Me.CheckBox210.TabIndex = 81
        Me.CheckBox210.Text = "إظهار اسم المستخدم"
        '
        'CheckBox211
        '
        Me.CheckBox211.AutoSize = True
        Me.CheckBox211.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox211.Location = New System.Drawing.Point(228, 114)
        Me.CheckBox211.Name = "CheckBox211"
        Me.CheckBox211.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox211.Size = New System.Drawing.Size(127, 23)
        Me.CheckBox211.TabIndex = 83
        Me.CheckBox211.Text = "إظهار عمود الوحدة"
        '
        'CheckBox212
        '
        Me.CheckBox212.AutoSize = True
        Me.CheckBox212.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox212.Location = New System.Drawing.Point(185, 178)
        Me.CheckBox212.Name = "CheckBox212"
        Me.CheckBox212.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox212.Size = New System.Drawing.Size(170, 23)
        Me.CheckBox212.TabIndex = 82
        Me.CheckBox212.Text = "إظهار عمود سعر المستهلك"
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.Label105)
        Me.TabPage19.Controls.Add(Me.ComboBox47)
        Me.TabPage19.Controls.Add(Me.Label198)
        Me.TabPage19.Controls.Add(Me.ComboBox39)
        Me.TabPage19.Controls.Add(Me.Label201)
        Me.TabPage19.Controls.Add(Me.ComboBox44)
        Me.TabPage19.Controls.Add(Me.ComboBox45)
        Me.TabPage19.Controls.Add(Me.Label203)
        Me.TabPage19.Controls.Add(Me.TextBox169)
        Me.TabPage19.Controls.Add(Me.Label211)
        Me.TabPage19.Controls.Add(Me.ComboBox46)
        Me.TabPage19.Controls.Add(Me.Label214)
        Me.TabPage19.Controls.Add(Me.Label215)
        Me.TabPage19.Controls.Add(Me.Label216)
        Me.TabPage19.Controls.Add(Me.TextBox171)
        Me.TabPage19.Controls.Add(Me.Label219)
        Me.TabPage19.Controls.Add(Me.TextBox173)
        Me.TabPage19.Controls.Add(Me.Label220)
        Me.TabPage19.Controls.Add(Me.TextBox174)
        Me.TabPage19.Controls.Add(Me.ComboBox48)
        Me.TabPage19.Controls.Add(Me.Label222)
        Me.TabPage19.Controls.Add(Me.Label223)
        Me.TabPage19.Controls.Add(Me.ComboBox49)
        Me.TabPage19.Controls.Add(Me.TextBox175)
        Me.TabPage19.Controls.Add(Me.Label205)
        Me.TabPage19.Controls.Add(Me.Label212)
        Me.TabPage19.Controls.Add(Me.Label217)
        Me.TabPage19.Controls.Add(Me.Label221)
        Me.TabPage19.Controls.Add(Me.Label224)
        Me.TabPage19.Controls.Add(Me.ListBox46)
        Me.TabPage19.Controls.Add(Me.ListBox47)
        Me.TabPage19.Controls.Add(Me.ListBox45)
        Me.TabPage19.Controls.Add(Me.ListBox44)
        Me.TabPage19.Controls.Add(Me.ListBox21)
        Me.TabPage19.Location = New System.Drawing.Point(4, 28)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(665, 484)
        Me.TabPage19.TabIndex = 0
        Me.TabPage19.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.Location = New System.Drawing.Point(299, 231)
        Me.Label105.Name = "Label105"
        Me.Label105.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label105.Size = New System.Drawing.Size(82, 36)
        Me.Label105.TabIndex = 515
        Me.Label105.Text = "حـ ضريبة" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "القيمة المضافة"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox47
        '
        Me.ComboBox47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox47.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox47.FormattingEnabled = True
        Me.ComboBox47.Items.AddRange(New Object() {"مستهلك", "مفرق", "تصدير", "موزع", "1/2جملة", "جملة", "آخر بيع", "سعرآخر بيع للزبون", "السعر الوسطي", "آخر شراء", ""})
        Me.ComboBox47.Location = New System.Drawing.Point(407, 179)
        Me.ComboBox47.Name = "ComboBox47"
        Me.ComboBox47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox47.Size = New System.Drawing.Size(148, 26)
        Me.ComboBox47.TabIndex = 137
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label198.ForeColor = System.Drawing.Color.Black
        Me.Label198.Location = New System.Drawing.Point(558, 103)
        Me.Label198.Name = "Label198"
        Me.Label198.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label198.Size = New System.Drawing.Size(64, 18)
        Me.Label198.TabIndex = 513
        Me.Label198.Text = "طريقة البيع"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox39
        '
        Me.ComboBox39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox39.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox39.FormattingEnabled = True
        Me.ComboBox39.Items.AddRange(New Object() {"مباشر", "أمر تسليم"})
        Me.ComboBox39.Location = New System.Drawing.Point(407, 99)
        Me.ComboBox39.Name = "ComboBox39"
        Me.ComboBox39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox39.Size = New System.Drawing.Size(148, 26)
        Me.ComboBox39.TabIndex = 514
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label201.ForeColor = System.Drawing.Color.Black
        Me.Label201.Location = New System.Drawing.Point(558, 21)
        Me.Label201.Name = "Label201"
        Me.Label201.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label201.Size = New System.Drawing.Size(90, 18)
        Me.Label201.TabIndex = 507
        Me.Label201.Text = "الفرع الافتراضي"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox44
        '
        Me.ComboBox44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox44.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox44.FormattingEnabled = True
        Me.ComboBox44.Location = New System.Drawing.Point(407, 17)
        Me.ComboBox44.Name = "ComboBox44"
        Me.ComboBox44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox44.Size = New System.Drawing.Size(148, 26)
        Me.ComboBox44.TabIndex = 508
        '
        'ComboBox45
        '
        Me.ComboBox45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox45.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox45.Location = New System.Drawing.Point(38, 192)
        Me.ComboBox45.Name = "ComboBox45"
        Me.ComboBox45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox45.Size = New System.Drawing.Size(257, 26)
        Me.ComboBox45.TabIndex = 505
        '
        'Label203
        '
        Me.Label203.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label203.AutoSize = True
        Me.Label203.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label203.Location = New System.Drawing.Point(299, 198)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(107, 18)
        Me.Label203.TabIndex = 506
        Me.Label203.Text = "حساب ادخال الهدايا"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox169
        '
        Me.TextBox169.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox169.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox169.Location = New System.Drawing.Point(38, 233)
        Me.TextBox169.Name = "TextBox169"
        Me.TextBox169.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox169.Size = New System.Drawing.Size(257, 25)
        Me.TextBox169.TabIndex = 187
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label211.ForeColor = System.Drawing.Color.Black
        Me.Label211.Location = New System.Drawing.Point(558, 226)
        Me.Label211.Name = "Label211"
        Me.Label211.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label211.Size = New System.Drawing.Size(93, 18)
        Me.Label211.TabIndex = 166
        Me.Label211.Text = "العملة الافتراضية"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox46
        '
        Me.ComboBox46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox46.FormattingEnabled = True
        Me.ComboBox46.Location = New System.Drawing.Point(407, 222)
        Me.ComboBox46.Name = "ComboBox46"
        Me.ComboBox46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox46.Size = New System.Drawing.Size(148, 26)
        Me.ComboBox46.TabIndex = 167
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label214.ForeColor = System.Drawing.Color.Black
        Me.Label214.Location = New System.Drawing.Point(299, 111)
        Me.Label214.Name = "Label214"
        Me.Label214.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label214.Size = New System.Drawing.Size(94, 18)
        Me.Label214.TabIndex = 154
        Me.Label214.Text = "حـ مصاريف النقل"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label215.ForeColor = System.Drawing.Color.Black
        Me.Label215.Location = New System.Drawing.Point(299, 69)
        Me.Label215.Name = "Label215"
        Me.Label215.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label215.Size = New System.Drawing.Size(75, 18)
        Me.Label215.TabIndex = 129
        Me.Label215.Text = "حـ الخصميات"
        Me.Label215.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label216.ForeColor = System.Drawing.Color.Black
        Me.Label216.Location = New System.Drawing.Point(557, 62)
        Me.Label216.Name = "Label216"
        Me.Label216.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label216.Size = New System.Drawing.Size(110, 18)
        Me.Label216.TabIndex = 131
        Me.Label216.Text = "المستودع الأفتراضي"
        Me.Label216.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox171
        '
        Me.TextBox171.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox171.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox171.Location = New System.Drawing.Point(38, 63)
        Me.TextBox171.Name = "TextBox171"
        Me.TextBox171.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox171.Size = New System.Drawing.Size(257, 25)
        Me.TextBox171.TabIndex = 128
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label219.ForeColor = System.Drawing.Color.Black
        Me.Label219.Location = New System.Drawing.Point(299, 26)
        Me.Label219.Name = "Label219"
        Me.Label219.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label219.Size = New System.Drawing.Size(91, 18)
        Me.Label219.TabIndex = 125
        Me.Label219.Text = "حـ مرتجع مبيعات"
        Me.Label219.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox173
        '
        Me.TextBox173.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox173.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox173.Location = New System.Drawing.Point(38, 21)
        Me.TextBox173.Name = "TextBox173"
        Me.TextBox173.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox173.Size = New System.Drawing.Size(257, 25)
        Me.TextBox173.TabIndex = 124
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label220.ForeColor = System.Drawing.Color.Black
        Me.Label220.Location = New System.Drawing.Point(558, 183)
        Me.Label220.Name = "Label220"
        Me.Label220.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label220.Size = New System.Drawing.Size(91, 18)
        Me.Label220.TabIndex = 136
        Me.Label220.Text = "السعر الأفتراضي"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox174
        '
        Me.TextBox174.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox174.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox174.Location = New System.Drawing.Point(38, 152)
        Me.TextBox174.Name = "TextBox174"
        Me.TextBox174.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox174.Size = New System.Drawing.Size(257, 25)
        Me.TextBox174.TabIndex = 159
        '
        'ComboBox48
        '
        Me.ComboBox48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox48.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox48.FormattingEnabled = True
        Me.ComboBox48.Location = New System.Drawing.Point(406, 58)
        Me.ComboBox48.Name = "ComboBox48"
        Me.ComboBox48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox48.Size = New System.Drawing.Size(148, 26)
        Me.ComboBox48.TabIndex = 148
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label222.ForeColor = System.Drawing.Color.Black
        Me.Label222.Location = New System.Drawing.Point(299, 156)
        Me.Label222.Name = "Label222"
        Me.Label222.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label222.Size = New System.Drawing.Size(59, 18)
        Me.Label222.TabIndex = 160
        Me.Label222.Text = "حـ النقدية "
        Me.Label222.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label223.ForeColor = System.Drawing.Color.Black
        Me.Label223.Location = New System.Drawing.Point(558, 144)
        Me.Label223.Name = "Label223"
        Me.Label223.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label223.Size = New System.Drawing.Size(66, 18)
        Me.Label223.TabIndex = 150
        Me.Label223.Text = "طريقة الدفع"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox49
        '
        Me.ComboBox49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox49.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox49.FormattingEnabled = True
        Me.ComboBox49.Items.AddRange(New Object() {"آجل", "نقدي"})
        Me.ComboBox49.Location = New System.Drawing.Point(407, 140)
        Me.ComboBox49.Name = "ComboBox49"
        Me.ComboBox49.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox49.Size = New System.Drawing.Size(148, 26)
        Me.ComboBox49.TabIndex = 151
        '
        'TextBox175
        '
        Me.TextBox175.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox175.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox175.Location = New System.Drawing.Point(38, 107)
        Me.TextBox175.Name = "TextBox175"
        Me.TextBox175.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox175.Size = New System.Drawing.Size(257, 25)
        Me.TextBox175.TabIndex = 153
        '
        'Label205
        '
        Me.Label205.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label205.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label205.Image = CType(resources.GetObject("Label205.Image"), System.Drawing.Image)
        Me.Label205.Location = New System.Drawing.Point(5, 226)
        Me.Label205.Name = "Label205"
        Me.Label205.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label205.Size = New System.Drawing.Size(35, 32)
        Me.Label205.TabIndex = 189
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label212
        '
        Me.Label212.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label212.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label212.Image = CType(resources.GetObject("Label212.Image"), System.Drawing.Image)
        Me.Label212.Location = New System.Drawing.Point(5, 19)
        Me.Label212.Name = "Label212"
        Me.Label212.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label212.Size = New System.Drawing.Size(28, 32)
        Me.Label212.TabIndex = 126
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label217
        '
        Me.Label217.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label217.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label217.Image = CType(resources.GetObject("Label217.Image"), System.Drawing.Image)
        Me.Label217.Location = New System.Drawing.Point(6, 63)
        Me.Label217.Name = "Label217"
        Me.Label217.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label217.Size = New System.Drawing.Size(28, 32)
        Me.Label217.TabIndex = 130
        Me.Label217.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label221
        '
        Me.Label221.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label221.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label221.Image = CType(resources.GetObject("Label221.Image"), System.Drawing.Image)
        Me.Label221.Location = New System.Drawing.Point(6, 151)
        Me.Label221.Name = "Label221"
        Me.Label221.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label221.Size = New System.Drawing.Size(28, 32)
        Me.Label221.TabIndex = 161
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label224
        '
        Me.Label224.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label224.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label224.Image = CType(resources.GetObject("Label224.Image"), System.Drawing.Image)
        Me.Label224.Location = New System.Drawing.Point(6, 107)
        Me.Label224.Name = "Label224"
        Me.Label224.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label224.Size = New System.Drawing.Size(28, 32)
        Me.Label224.TabIndex = 155
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox46
        '
        Me.ListBox46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox46.ItemHeight = 18
        Me.ListBox46.Location = New System.Drawing.Point(9, 49)
        Me.ListBox46.Name = "ListBox46"
        Me.ListBox46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox46.Size = New System.Drawing.Size(287, 166)
        Me.ListBox46.TabIndex = 134
        Me.ListBox46.Visible = False
        '
        'ListBox47
        '
        Me.ListBox47.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox47.ItemHeight = 18
        Me.ListBox47.Location = New System.Drawing.Point(9, 90)
        Me.ListBox47.Name = "ListBox47"
        Me.ListBox47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox47.Size = New System.Drawing.Size(287, 166)
        Me.ListBox47.TabIndex = 127
        Me.ListBox47.Visible = False
        '
        'ListBox45
        '
        Me.ListBox45.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox45.ItemHeight = 18
        Me.ListBox45.Location = New System.Drawing.Point(8, 133)
        Me.ListBox45.Name = "ListBox45"
        Me.ListBox45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox45.Size = New System.Drawing.Size(287, 166)
        Me.ListBox45.TabIndex = 135
        Me.ListBox45.Visible = False
        '
        'ListBox44
        '
        Me.ListBox44.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox44.ItemHeight = 18
        Me.ListBox44.Location = New System.Drawing.Point(7, 179)
        Me.ListBox44.Name = "ListBox44"
        Me.ListBox44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox44.Size = New System.Drawing.Size(287, 166)
        Me.ListBox44.TabIndex = 158
        Me.ListBox44.Visible = False
        '
        'ListBox21
        '
        Me.ListBox21.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox21.ItemHeight = 18
        Me.ListBox21.Location = New System.Drawing.Point(8, 266)
        Me.ListBox21.Name = "ListBox21"
        Me.ListBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox21.Size = New System.Drawing.Size(287, 148)
        Me.ListBox21.TabIndex = 190
        Me.ListBox21.Visible = False
        '
        'TabControl8
        '
        Me.TabControl8.Controls.Add(Me.TabPage20)
        Me.TabControl8.Controls.Add(Me.TabPage21)
        Me.TabControl8.Controls.Add(Me.TabPage22)
        Me.TabControl8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl8.Location = New System.Drawing.Point(5, 5)
        Me.TabControl8.Name = "TabControl8"
        Me.TabControl8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl8.RightToLeftLayout = True
        Me.TabControl8.SelectedIndex = 0
        Me.TabControl8.Size = New System.Drawing.Size(673, 516)
        Me.TabControl8.TabIndex = 175
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.Label196)
        Me.TabPage20.Controls.Add(Me.CheckedListBox5)
        Me.TabPage20.Controls.Add(Me.Label199)
        Me.TabPage20.Controls.Add(Me.Panel40)
        Me.TabPage20.Controls.Add(Me.CheckBox220)
        Me.TabPage20.Controls.Add(Me.TextBox184)
        Me.TabPage20.Controls.Add(Me.Label200)
        Me.TabPage20.Controls.Add(Me.TextBox188)
        Me.TabPage20.Controls.Add(Me.TextBox192)
        Me.TabPage20.Controls.Add(Me.CheckBox223)
        Me.TabPage20.Controls.Add(Me.CheckBox226)
        Me.TabPage20.Controls.Add(Me.Label213)
        Me.TabPage20.Controls.Add(Me.Label226)
        Me.TabPage20.Location = New System.Drawing.Point(4, 28)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.Size = New System.Drawing.Size(665, 484)
        Me.TabPage20.TabIndex = 1
        Me.TabPage20.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.Lavender
        Me.Label196.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.ForeColor = System.Drawing.Color.Red
        Me.Label196.Location = New System.Drawing.Point(36, 90)
        Me.Label196.Name = "Label196"
        Me.Label196.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label196.Size = New System.Drawing.Size(241, 27)
        Me.Label196.TabIndex = 211
        Me.Label196.Text = "نافذة البحث"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckedListBox5
        '
        Me.CheckedListBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox5.FormattingEnabled = True
        Me.CheckedListBox5.Items.AddRange(New Object() {"اسم المادة", "اللون ", "المصدر ", "الاوصاف", "الوحدة", "باركود 2", "وحدة 2", "باركود 3", "وحدة 3", "الكمية الحالية ", "سعر الجملة ", "سعر 1/2 الجملة", "سعر الموزع", "سعر التصدير", "سعر المفرق", "سعر المستهلك", "الوسطي", "اخر شراء", "اخر بيع"})
        Me.CheckedListBox5.Location = New System.Drawing.Point(36, 118)
        Me.CheckedListBox5.Name = "CheckedListBox5"
        Me.CheckedListBox5.Size = New System.Drawing.Size(237, 128)
        Me.CheckedListBox5.TabIndex = 210
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label199.ForeColor = System.Drawing.Color.Black
        Me.Label199.Location = New System.Drawing.Point(279, 314)
        Me.Label199.Name = "Label199"
        Me.Label199.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label199.Size = New System.Drawing.Size(70, 19)
        Me.Label199.TabIndex = 208
        Me.Label199.Text = "مركز الكلفة"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel40
        '
        Me.Panel40.Controls.Add(Me.RadioButton78)
        Me.Panel40.Controls.Add(Me.RadioButton79)
        Me.Panel40.Controls.Add(Me.RadioButton80)
        Me.Panel40.Location = New System.Drawing.Point(36, 304)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(237, 37)
        Me.Panel40.TabIndex = 209
        '
        'RadioButton78
        '
        Me.RadioButton78.AutoSize = True
        Me.RadioButton78.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton78.Location = New System.Drawing.Point(11, 7)
        Me.RadioButton78.Name = "RadioButton78"
        Me.RadioButton78.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton78.Size = New System.Drawing.Size(61, 23)
        Me.RadioButton78.TabIndex = 145
        Me.RadioButton78.Text = "كلاهما"
        Me.RadioButton78.UseVisualStyleBackColor = True
        '
        'RadioButton79
        '
        Me.RadioButton79.AutoSize = True
        Me.RadioButton79.Checked = True
        Me.RadioButton79.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton79.Location = New System.Drawing.Point(173, 7)
        Me.RadioButton79.Name = "RadioButton79"
        Me.RadioButton79.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton79.Size = New System.Drawing.Size(52, 23)
        Me.RadioButton79.TabIndex = 143
        Me.RadioButton79.TabStop = True
        Me.RadioButton79.Text = "مدين"
        Me.RadioButton79.UseVisualStyleBackColor = True
        '
        'RadioButton80
        '
        Me.RadioButton80.AutoSize = True
        Me.RadioButton80.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton80.Location = New System.Drawing.Point(101, 7)
        Me.RadioButton80.Name = "RadioButton80"
        Me.RadioButton80.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton80.Size = New System.Drawing.Size(49, 23)
        Me.RadioButton80.TabIndex = 144
        Me.RadioButton80.Text = "دائن"
        Me.RadioButton80.UseVisualStyleBackColor = True
        '
        'CheckBox220
        '
        Me.CheckBox220.AutoSize = True
        Me.CheckBox220.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox220.Location = New System.Drawing.Point(485, 118)
        Me.CheckBox220.Name = "CheckBox220"
        Me.CheckBox220.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox220.Size = New System.Drawing.Size(147, 23)
        Me.CheckBox220.TabIndex = 191
        Me.CheckBox220.Text = "إظهار عمود اسم المادة"
        '
        'TextBox184
        '
        Me.TextBox184.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox184.Location = New System.Drawing.Point(407, 116)
        Me.TextBox184.Name = "TextBox184"
        Me.TextBox184.Size = New System.Drawing.Size(46, 26)
        Me.TextBox184.TabIndex = 190
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.BackColor = System.Drawing.Color.Lavender
        Me.Label200.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.ForeColor = System.Drawing.Color.Black
        Me.Label200.Location = New System.Drawing.Point(390, 10)
        Me.Label200.Name = "Label200"
        Me.Label200.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label200.Size = New System.Drawing.Size(79, 19)
        Me.Label200.TabIndex = 189
        Me.Label200.Text = "عرض العمود"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox188
        '
        Me.TextBox188.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox188.Location = New System.Drawing.Point(407, 146)
        Me.TextBox188.Name = "TextBox188"
        Me.TextBox188.Size = New System.Drawing.Size(46, 26)
        Me.TextBox188.TabIndex = 185
        '
        'TextBox192
        '
        Me.TextBox192.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox192.Location = New System.Drawing.Point(407, 84)
        Me.TextBox192.Name = "TextBox192"
        Me.TextBox192.Size = New System.Drawing.Size(46, 26)
        Me.TextBox192.TabIndex = 181
        '
        'CheckBox223
        '
        Me.CheckBox223.AutoSize = True
        Me.CheckBox223.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox223.Location = New System.Drawing.Point(484, 86)
        Me.CheckBox223.Name = "CheckBox223"
        Me.CheckBox223.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox223.Size = New System.Drawing.Size(148, 23)
        Me.CheckBox223.TabIndex = 178
        Me.CheckBox223.Text = "إظهار عمود رمز المادة"
        '
        'CheckBox226
        '
        Me.CheckBox226.AutoSize = True
        Me.CheckBox226.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox226.Location = New System.Drawing.Point(456, 148)
        Me.CheckBox226.Name = "CheckBox226"
        Me.CheckBox226.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox226.Size = New System.Drawing.Size(176, 23)
        Me.CheckBox226.TabIndex = 175
        Me.CheckBox226.Text = "إظهار عمود الوحدة الحسابية"
        '
        'Label213
        '
        Me.Label213.BackColor = System.Drawing.Color.Lavender
        Me.Label213.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label213.ForeColor = System.Drawing.Color.Red
        Me.Label213.Location = New System.Drawing.Point(36, 6)
        Me.Label213.Name = "Label213"
        Me.Label213.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label213.Size = New System.Drawing.Size(241, 27)
        Me.Label213.TabIndex = 170
        Me.Label213.Text = "خيارات العمل"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label226
        '
        Me.Label226.BackColor = System.Drawing.Color.Lavender
        Me.Label226.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label226.ForeColor = System.Drawing.Color.Red
        Me.Label226.Location = New System.Drawing.Point(390, 5)
        Me.Label226.Name = "Label226"
        Me.Label226.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label226.Size = New System.Drawing.Size(255, 27)
        Me.Label226.TabIndex = 169
        Me.Label226.Text = "خيارات الإظهار"
        Me.Label226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.Label228)
        Me.TabPage21.Controls.Add(Me.TextBox194)
        Me.TabPage21.Controls.Add(Me.CheckBox241)
        Me.TabPage21.Location = New System.Drawing.Point(4, 28)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(665, 484)
        Me.TabPage21.TabIndex = 2
        Me.TabPage21.Text = "خيارات طباعة الفاتورة"
        Me.TabPage21.UseVisualStyleBackColor = True
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label228.ForeColor = System.Drawing.Color.Black
        Me.Label228.Location = New System.Drawing.Point(327, 37)
        Me.Label228.Name = "Label228"
        Me.Label228.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label228.Size = New System.Drawing.Size(73, 19)
        Me.Label228.TabIndex = 171
        Me.Label228.Text = "اسم الفاتورة"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox194
        '
        Me.TextBox194.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox194.Location = New System.Drawing.Point(279, 75)
        Me.TextBox194.Name = "TextBox194"
        Me.TextBox194.Size = New System.Drawing.Size(167, 26)
        Me.TextBox194.TabIndex = 86
        Me.TextBox194.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox241
        '
        Me.CheckBox241.AutoSize = True
        Me.CheckBox241.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox241.Location = New System.Drawing.Point(312, 118)
        Me.CheckBox241.Name = "CheckBox241"
        Me.CheckBox241.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox241.Size = New System.Drawing.Size(134, 23)
        Me.CheckBox241.TabIndex = 81
        Me.CheckBox241.Text = "إظهار اسم المستخدم"
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.TextBox226)
        Me.TabPage22.Controls.Add(Me.Label208)
        Me.TabPage22.Controls.Add(Me.Label210)
        Me.TabPage22.Controls.Add(Me.ListBox27)
        Me.TabPage22.Controls.Add(Me.TextBox182)
        Me.TabPage22.Controls.Add(Me.Label233)
        Me.TabPage22.Controls.Add(Me.Label234)
        Me.TabPage22.Controls.Add(Me.TextBox13)
        Me.TabPage22.Controls.Add(Me.Label231)
        Me.TabPage22.Controls.Add(Me.Label232)
        Me.TabPage22.Controls.Add(Me.Label51)
        Me.TabPage22.Controls.Add(Me.ComboBox50)
        Me.TabPage22.Controls.Add(Me.Label218)
        Me.TabPage22.Controls.Add(Me.ComboBox36)
        Me.TabPage22.Controls.Add(Me.Label245)
        Me.TabPage22.Controls.Add(Me.TextBox202)
        Me.TabPage22.Controls.Add(Me.ComboBox55)
        Me.TabPage22.Controls.Add(Me.Label251)
        Me.TabPage22.Controls.Add(Me.Label252)
        Me.TabPage22.Controls.Add(Me.ComboBox56)
        Me.TabPage22.Controls.Add(Me.Label250)
        Me.TabPage22.Controls.Add(Me.TextBox210)
        Me.TabPage22.Controls.Add(Me.Label204)
        Me.TabPage22.Controls.Add(Me.Label207)
        Me.TabPage22.Controls.Add(Me.ListBox8)
        Me.TabPage22.Controls.Add(Me.ListBox50)
        Me.TabPage22.Controls.Add(Me.ListBox20)
        Me.TabPage22.Controls.Add(Me.ListBox5)
        Me.TabPage22.Location = New System.Drawing.Point(4, 28)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage22.Size = New System.Drawing.Size(665, 484)
        Me.TabPage22.TabIndex = 0
        Me.TabPage22.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'TextBox226
        '
        Me.TextBox226.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox226.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox226.Location = New System.Drawing.Point(42, 200)
        Me.TextBox226.Name = "TextBox226"
        Me.TextBox226.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox226.Size = New System.Drawing.Size(265, 25)
        Me.TextBox226.TabIndex = 1177
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label208.ForeColor = System.Drawing.Color.Black
        Me.Label208.Location = New System.Drawing.Point(311, 197)
        Me.Label208.Name = "Label208"
        Me.Label208.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label208.Size = New System.Drawing.Size(82, 36)
        Me.Label208.TabIndex = 1175
        Me.Label208.Text = "حـ ضريبة" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "القيمة المضافة"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label210
        '
        Me.Label210.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label210.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label210.Image = CType(resources.GetObject("Label210.Image"), System.Drawing.Image)
        Me.Label210.Location = New System.Drawing.Point(10, 197)
        Me.Label210.Name = "Label210"
        Me.Label210.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label210.Size = New System.Drawing.Size(32, 32)
        Me.Label210.TabIndex = 1178
        Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox27
        '
        Me.ListBox27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox27.ItemHeight = 18
        Me.ListBox27.Location = New System.Drawing.Point(10, 229)
        Me.ListBox27.Name = "ListBox27"
        Me.ListBox27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox27.Size = New System.Drawing.Size(297, 220)
        Me.ListBox27.TabIndex = 1176
        Me.ListBox27.Visible = False
        '
        'TextBox182
        '
        Me.TextBox182.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox182.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox182.Location = New System.Drawing.Point(41, 155)
        Me.TextBox182.Name = "TextBox182"
        Me.TextBox182.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox182.Size = New System.Drawing.Size(266, 25)
        Me.TextBox182.TabIndex = 1173
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label233.ForeColor = System.Drawing.Color.Black
        Me.Label233.Location = New System.Drawing.Point(309, 158)
        Me.Label233.Name = "Label233"
        Me.Label233.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label233.Size = New System.Drawing.Size(75, 18)
        Me.Label233.TabIndex = 172
        Me.Label233.Text = "حـ الخصميات"
        Me.Label233.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label234
        '
        Me.Label234.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label234.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label234.Image = CType(resources.GetObject("Label234.Image"), System.Drawing.Image)
        Me.Label234.Location = New System.Drawing.Point(9, 154)
        Me.Label234.Name = "Label234"
        Me.Label234.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label234.Size = New System.Drawing.Size(28, 32)
        Me.Label234.TabIndex = 173
        Me.Label234.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(41, 36)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox13.Size = New System.Drawing.Size(266, 25)
        Me.TextBox13.TabIndex = 1167
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label231.ForeColor = System.Drawing.Color.Black
        Me.Label231.Location = New System.Drawing.Point(309, 30)
        Me.Label231.Name = "Label231"
        Me.Label231.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label231.Size = New System.Drawing.Size(66, 36)
        Me.Label231.TabIndex = 168
        Me.Label231.Text = "حـ مشتريات" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " الاستيراد"
        Me.Label231.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label232
        '
        Me.Label232.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label232.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label232.Image = CType(resources.GetObject("Label232.Image"), System.Drawing.Image)
        Me.Label232.Location = New System.Drawing.Point(8, 32)
        Me.Label232.Name = "Label232"
        Me.Label232.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label232.Size = New System.Drawing.Size(28, 32)
        Me.Label232.TabIndex = 169
        Me.Label232.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(553, 37)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label51.Size = New System.Drawing.Size(90, 18)
        Me.Label51.TabIndex = 164
        Me.Label51.Text = "الفرع الأفتراضي"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox50
        '
        Me.ComboBox50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox50.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox50.FormattingEnabled = True
        Me.ComboBox50.Location = New System.Drawing.Point(395, 34)
        Me.ComboBox50.Name = "ComboBox50"
        Me.ComboBox50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox50.Size = New System.Drawing.Size(155, 26)
        Me.ComboBox50.TabIndex = 165
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label218.ForeColor = System.Drawing.Color.Black
        Me.Label218.Location = New System.Drawing.Point(553, 129)
        Me.Label218.Name = "Label218"
        Me.Label218.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label218.Size = New System.Drawing.Size(66, 18)
        Me.Label218.TabIndex = 162
        Me.Label218.Text = "طريقة الدفع"
        Me.Label218.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox36
        '
        Me.ComboBox36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox36.FormattingEnabled = True
        Me.ComboBox36.Items.AddRange(New Object() {"آجل", "نقدي"})
        Me.ComboBox36.Location = New System.Drawing.Point(395, 124)
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox36.Size = New System.Drawing.Size(155, 26)
        Me.ComboBox36.TabIndex = 163
        '
        'Label245
        '
        Me.Label245.AutoSize = True
        Me.Label245.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label245.ForeColor = System.Drawing.Color.Black
        Me.Label245.Location = New System.Drawing.Point(553, 80)
        Me.Label245.Name = "Label245"
        Me.Label245.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label245.Size = New System.Drawing.Size(110, 18)
        Me.Label245.TabIndex = 131
        Me.Label245.Text = "المستودع الأفتراضي"
        Me.Label245.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox202
        '
        Me.TextBox202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox202.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox202.Location = New System.Drawing.Point(41, 115)
        Me.TextBox202.Name = "TextBox202"
        Me.TextBox202.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox202.Size = New System.Drawing.Size(266, 25)
        Me.TextBox202.TabIndex = 1171
        '
        'ComboBox55
        '
        Me.ComboBox55.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox55.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox55.FormattingEnabled = True
        Me.ComboBox55.Location = New System.Drawing.Point(395, 77)
        Me.ComboBox55.Name = "ComboBox55"
        Me.ComboBox55.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox55.Size = New System.Drawing.Size(155, 26)
        Me.ComboBox55.TabIndex = 148
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label251.ForeColor = System.Drawing.Color.Black
        Me.Label251.Location = New System.Drawing.Point(309, 118)
        Me.Label251.Name = "Label251"
        Me.Label251.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label251.Size = New System.Drawing.Size(59, 18)
        Me.Label251.TabIndex = 160
        Me.Label251.Text = "حـ النقدية "
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label252.ForeColor = System.Drawing.Color.Black
        Me.Label252.Location = New System.Drawing.Point(553, 175)
        Me.Label252.Name = "Label252"
        Me.Label252.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label252.Size = New System.Drawing.Size(93, 18)
        Me.Label252.TabIndex = 150
        Me.Label252.Text = "العملة الافتراضية"
        Me.Label252.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox56
        '
        Me.ComboBox56.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox56.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox56.FormattingEnabled = True
        Me.ComboBox56.Location = New System.Drawing.Point(395, 170)
        Me.ComboBox56.Name = "ComboBox56"
        Me.ComboBox56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox56.Size = New System.Drawing.Size(155, 26)
    End Sub

End Class
