Partial Class Form72
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.CheckBox104.Text = "إظهار عمود الوحدة العددية"
        '
        'CheckBox103
        '
        Me.CheckBox103.AutoSize = True
        Me.CheckBox103.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox103.Location = New System.Drawing.Point(495, 280)
        Me.CheckBox103.Name = "CheckBox103"
        Me.CheckBox103.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox103.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox103.TabIndex = 175
        Me.CheckBox103.Text = "إظهار عمود الوحدة الحسابية"
        '
        'CheckBox102
        '
        Me.CheckBox102.AutoSize = True
        Me.CheckBox102.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox102.Location = New System.Drawing.Point(535, 304)
        Me.CheckBox102.Name = "CheckBox102"
        Me.CheckBox102.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox102.Size = New System.Drawing.Size(110, 20)
        Me.CheckBox102.TabIndex = 174
        Me.CheckBox102.Text = "إظهار عمود الخصم"
        '
        'CheckBox101
        '
        Me.CheckBox101.AutoSize = True
        Me.CheckBox101.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox101.Location = New System.Drawing.Point(538, 256)
        Me.CheckBox101.Name = "CheckBox101"
        Me.CheckBox101.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox101.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox101.TabIndex = 173
        Me.CheckBox101.Text = "إظهار عمود الهدية"
        '
        'CheckBox100
        '
        Me.CheckBox100.AutoSize = True
        Me.CheckBox100.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox100.Location = New System.Drawing.Point(563, 162)
        Me.CheckBox100.Name = "CheckBox100"
        Me.CheckBox100.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox100.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox100.TabIndex = 172
        Me.CheckBox100.Text = "إظهار عمود "
        '
        'CheckBox99
        '
        Me.CheckBox99.AutoSize = True
        Me.CheckBox99.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox99.Location = New System.Drawing.Point(563, 138)
        Me.CheckBox99.Name = "CheckBox99"
        Me.CheckBox99.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox99.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox99.TabIndex = 171
        Me.CheckBox99.Text = "إظهار عمود "
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.Lavender
        Me.Label112.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label112.ForeColor = System.Drawing.Color.Red
        Me.Label112.Location = New System.Drawing.Point(19, 34)
        Me.Label112.Name = "Label112"
        Me.Label112.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label112.Size = New System.Drawing.Size(370, 27)
        Me.Label112.TabIndex = 170
        Me.Label112.Text = "خيارات العمل"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(302, 396)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label39.Size = New System.Drawing.Size(76, 16)
        Me.Label39.TabIndex = 138
        Me.Label39.Text = "اللغة الأفتراضية"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(302, 421)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label38.Size = New System.Drawing.Size(88, 16)
        Me.Label38.TabIndex = 142
        Me.Label38.Text = "نوع خصم الفاتورة"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.RadioButton16)
        Me.Panel9.Controls.Add(Me.RadioButton17)
        Me.Panel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Panel9.Location = New System.Drawing.Point(56, 391)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(238, 26)
        Me.Panel9.TabIndex = 156
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton16.Location = New System.Drawing.Point(32, 3)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton16.Size = New System.Drawing.Size(89, 20)
        Me.RadioButton16.TabIndex = 142
        Me.RadioButton16.Text = "اللغة الأنكليزية"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Checked = True
        Me.RadioButton17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton17.Location = New System.Drawing.Point(146, 3)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton17.Size = New System.Drawing.Size(79, 20)
        Me.RadioButton17.TabIndex = 141
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "اللغة العربية"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.RadioButton13)
        Me.Panel10.Controls.Add(Me.RadioButton15)
        Me.Panel10.Controls.Add(Me.RadioButton14)
        Me.Panel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Panel10.Location = New System.Drawing.Point(56, 417)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(238, 24)
        Me.Panel10.TabIndex = 157
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton13.Location = New System.Drawing.Point(15, 2)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton13.Size = New System.Drawing.Size(51, 20)
        Me.RadioButton13.TabIndex = 145
        Me.RadioButton13.Text = "تقسيم"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Checked = True
        Me.RadioButton15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton15.Location = New System.Drawing.Point(181, 2)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton15.Size = New System.Drawing.Size(44, 20)
        Me.RadioButton15.TabIndex = 143
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "قيمة"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton14.Location = New System.Drawing.Point(93, 2)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton14.Size = New System.Drawing.Size(50, 20)
        Me.RadioButton14.TabIndex = 144
        Me.RadioButton14.Text = "ضرب"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox41.Location = New System.Drawing.Point(232, 85)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox41.Size = New System.Drawing.Size(149, 20)
        Me.CheckBox41.TabIndex = 167
        Me.CheckBox41.Text = "تنبيه عند حدود كميات المواد"
        '
        'CheckBox96
        '
        Me.CheckBox96.AutoSize = True
        Me.CheckBox96.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox96.Location = New System.Drawing.Point(260, 105)
        Me.CheckBox96.Name = "CheckBox96"
        Me.CheckBox96.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox96.Size = New System.Drawing.Size(121, 20)
        Me.CheckBox96.TabIndex = 168
        Me.CheckBox96.Text = "التنبيه عند نفاذ الكمية"
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox43.Location = New System.Drawing.Point(24, 64)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox43.Size = New System.Drawing.Size(142, 20)
        Me.CheckBox43.TabIndex = 149
        Me.CheckBox43.Text = "حفظ رقم المستند مع البيان"
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox45.Location = New System.Drawing.Point(214, 64)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox45.Size = New System.Drawing.Size(167, 20)
        Me.CheckBox45.TabIndex = 146
        Me.CheckBox45.Text = "إظهار رسائل التنبيه في الفاتورة"
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.Lavender
        Me.Label111.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Red
        Me.Label111.Location = New System.Drawing.Point(407, 34)
        Me.Label111.Name = "Label111"
        Me.Label111.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label111.Size = New System.Drawing.Size(252, 27)
        Me.Label111.TabIndex = 169
        Me.Label111.Text = "خيارات الإظهار"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox21.Location = New System.Drawing.Point(22, 85)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox21.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox21.TabIndex = 213
        Me.CheckBox21.Text = "التحكم بافتراضيات الفاتورة"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel64)
        Me.TabPage3.Controls.Add(Me.Panel63)
        Me.TabPage3.Controls.Add(Me.CheckBox4)
        Me.TabPage3.Controls.Add(Me.TextBox244)
        Me.TabPage3.Controls.Add(Me.CheckBox137)
        Me.TabPage3.Controls.Add(Me.Panel22)
        Me.TabPage3.Controls.Add(Me.Label104)
        Me.TabPage3.Controls.Add(Me.TextBox33)
        Me.TabPage3.Controls.Add(Me.CheckBox46)
        Me.TabPage3.Controls.Add(Me.Label103)
        Me.TabPage3.Controls.Add(Me.CheckBox53)
        Me.TabPage3.Controls.Add(Me.TextBox32)
        Me.TabPage3.Controls.Add(Me.CheckBox52)
        Me.TabPage3.Controls.Add(Me.CheckBox47)
        Me.TabPage3.Controls.Add(Me.CheckBox50)
        Me.TabPage3.Controls.Add(Me.CheckBox49)
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(665, 503)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "خيارات طباعة الفاتورة"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel64
        '
        Me.Panel64.Controls.Add(Me.Label284)
        Me.Panel64.Controls.Add(Me.RadioButton138)
        Me.Panel64.Controls.Add(Me.RadioButton139)
        Me.Panel64.Controls.Add(Me.RadioButton140)
        Me.Panel64.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel64.Location = New System.Drawing.Point(236, 179)
        Me.Panel64.Name = "Panel64"
        Me.Panel64.Size = New System.Drawing.Size(279, 29)
        Me.Panel64.TabIndex = 1571
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(170, 5)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(103, 18)
        Me.Label284.TabIndex = 1078
        Me.Label284.Text = "طباعة اسم الحساب"
        '
        'RadioButton138
        '
        Me.RadioButton138.AutoSize = True
        Me.RadioButton138.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton138.Location = New System.Drawing.Point(8, 4)
        Me.RadioButton138.Name = "RadioButton138"
        Me.RadioButton138.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton138.TabIndex = 1077
        Me.RadioButton138.TabStop = True
        Me.RadioButton138.Text = "كلاهما"
        Me.RadioButton138.UseVisualStyleBackColor = True
        '
        'RadioButton139
        '
        Me.RadioButton139.AutoSize = True
        Me.RadioButton139.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton139.Location = New System.Drawing.Point(61, 4)
        Me.RadioButton139.Name = "RadioButton139"
        Me.RadioButton139.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton139.TabIndex = 1076
        Me.RadioButton139.Text = "اجنبي"
        Me.RadioButton139.UseVisualStyleBackColor = True
        '
        'RadioButton140
        '
        Me.RadioButton140.AutoSize = True
        Me.RadioButton140.Checked = True
        Me.RadioButton140.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton140.Location = New System.Drawing.Point(114, 4)
        Me.RadioButton140.Name = "RadioButton140"
        Me.RadioButton140.Size = New System.Drawing.Size(51, 20)
        Me.RadioButton140.TabIndex = 1075
        Me.RadioButton140.TabStop = True
        Me.RadioButton140.Text = "عربي"
        Me.RadioButton140.UseVisualStyleBackColor = True
        '
        'Panel63
        '
        Me.Panel63.Controls.Add(Me.Label283)
        Me.Panel63.Controls.Add(Me.RadioButton1)
        Me.Panel63.Controls.Add(Me.RadioButton136)
        Me.Panel63.Controls.Add(Me.RadioButton137)
        Me.Panel63.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel63.Location = New System.Drawing.Point(236, 210)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(279, 29)
        Me.Panel63.TabIndex = 1570
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(172, 5)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(92, 18)
        Me.Label283.TabIndex = 1078
        Me.Label283.Text = "طباعة اسم المادة"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(8, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton1.TabIndex = 1077
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "كلاهما"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton136
        '
        Me.RadioButton136.AutoSize = True
        Me.RadioButton136.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton136.Location = New System.Drawing.Point(61, 4)
        Me.RadioButton136.Name = "RadioButton136"
        Me.RadioButton136.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton136.TabIndex = 1076
        Me.RadioButton136.Text = "اجنبي"
        Me.RadioButton136.UseVisualStyleBackColor = True
        '
        'RadioButton137
        '
        Me.RadioButton137.AutoSize = True
        Me.RadioButton137.Checked = True
        Me.RadioButton137.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton137.Location = New System.Drawing.Point(114, 4)
        Me.RadioButton137.Name = "RadioButton137"
        Me.RadioButton137.Size = New System.Drawing.Size(51, 20)
        Me.RadioButton137.TabIndex = 1075
        Me.RadioButton137.TabStop = True
        Me.RadioButton137.Text = "عربي"
        Me.RadioButton137.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(189, 144)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox4.Size = New System.Drawing.Size(138, 22)
        Me.CheckBox4.TabIndex = 1569
        Me.CheckBox4.Text = "طباعة بطاقة العضوية "
        '
        'TextBox244
        '
        Me.TextBox244.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox244.Location = New System.Drawing.Point(142, 92)
        Me.TextBox244.Name = "TextBox244"
        Me.TextBox244.Size = New System.Drawing.Size(71, 25)
        Me.TextBox244.TabIndex = 200
        Me.TextBox244.Text = "المستهلك"
        Me.TextBox244.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox137
        '
        Me.CheckBox137.AutoSize = True
        Me.CheckBox137.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox137.Location = New System.Drawing.Point(159, 119)
        Me.CheckBox137.Name = "CheckBox137"
        Me.CheckBox137.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox137.Size = New System.Drawing.Size(168, 22)
        Me.CheckBox137.TabIndex = 199
        Me.CheckBox137.Text = "طباعة الفاتورة باللغة العربية"
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.RadioButton114)
        Me.Panel22.Controls.Add(Me.RadioButton53)
        Me.Panel22.Controls.Add(Me.RadioButton39)
        Me.Panel22.Controls.Add(Me.RadioButton38)
        Me.Panel22.Controls.Add(Me.RadioButton37)
        Me.Panel22.Controls.Add(Me.RadioButton34)
        Me.Panel22.Controls.Add(Me.RadioButton33)
        Me.Panel22.Controls.Add(Me.GroupBox8)
        Me.Panel22.Location = New System.Drawing.Point(92, 245)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(423, 225)
        Me.Panel22.TabIndex = 175
        '
        'RadioButton114
        '
        Me.RadioButton114.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton114.AutoSize = True
        Me.RadioButton114.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton114.Location = New System.Drawing.Point(217, 79)
        Me.RadioButton114.Name = "RadioButton114"
        Me.RadioButton114.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton114.Size = New System.Drawing.Size(196, 22)
        Me.RadioButton114.TabIndex = 177
        Me.RadioButton114.Text = "طباعة فاتورة ليزرية A5 مع الحفظ"
        Me.RadioButton114.UseVisualStyleBackColor = True
        '
        'RadioButton53
        '
        Me.RadioButton53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton53.AutoSize = True
        Me.RadioButton53.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton53.Location = New System.Drawing.Point(204, 32)
        Me.RadioButton53.Name = "RadioButton53"
        Me.RadioButton53.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton53.Size = New System.Drawing.Size(209, 22)
        Me.RadioButton53.TabIndex = 176
        Me.RadioButton53.Text = "طباعة فاتورة دوت ماتركس مع الحفظ"
        Me.RadioButton53.UseVisualStyleBackColor = True
        '
        'RadioButton39
        '
        Me.RadioButton39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton39.Location = New System.Drawing.Point(217, 55)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton39.Size = New System.Drawing.Size(196, 22)
        Me.RadioButton39.TabIndex = 175
        Me.RadioButton39.Text = "طباعة فاتورة ليزرية A4 مع الحفظ"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.Checked = True
        Me.RadioButton38.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton38.Location = New System.Drawing.Point(250, 7)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton38.Size = New System.Drawing.Size(163, 22)
        Me.RadioButton38.TabIndex = 174
        Me.RadioButton38.TabStop = True
        Me.RadioButton38.Text = "عدم طباعة فاتورة مع الحفظ"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'RadioButton37
        '
        Me.RadioButton37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton37.Location = New System.Drawing.Point(99, 191)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton37.Size = New System.Drawing.Size(318, 22)
        Me.RadioButton37.TabIndex = 173
        Me.RadioButton37.Text = "طباعة فاتورة حرارية مع بيان وقياس بدون اسم ورمز المادة"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton34
        '
        Me.RadioButton34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton34.Location = New System.Drawing.Point(207, 165)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton34.Size = New System.Drawing.Size(209, 22)
        Me.RadioButton34.TabIndex = 144
        Me.RadioButton34.Text = "طباعة فاتورة حرارية مع عامود خصم"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'RadioButton33
        '
        Me.RadioButton33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton33.Location = New System.Drawing.Point(196, 139)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton33.Size = New System.Drawing.Size(220, 22)
        Me.RadioButton33.TabIndex = 143
        Me.RadioButton33.Text = "طباعة فاتورة حرارية بدون عامود خصم"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.RadioButton35)
        Me.GroupBox8.Controls.Add(Me.RadioButton36)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(3, 146)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(94, 69)
        Me.GroupBox8.TabIndex = 172
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "عرض الورق"
        '
        'RadioButton35
        '
        Me.RadioButton35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton35.Location = New System.Drawing.Point(7, 42)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton35.Size = New System.Drawing.Size(81, 20)
        Me.RadioButton35.TabIndex = 170
        Me.RadioButton35.Text = "عرض 8 سم"
        Me.RadioButton35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton36.Location = New System.Drawing.Point(5, 16)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton36.Size = New System.Drawing.Size(83, 23)
        Me.RadioButton36.TabIndex = 171
        Me.RadioButton36.Text = "عرض 5 سم"
        Me.RadioButton36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.Location = New System.Drawing.Point(75, 96)
        Me.Label104.Name = "Label104"
        Me.Label104.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label104.Size = New System.Drawing.Size(21, 18)
        Me.Label104.TabIndex = 173
        Me.Label104.Text = "%"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox33
        '
        Me.TextBox33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.Location = New System.Drawing.Point(103, 92)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(35, 25)
        Me.TextBox33.TabIndex = 172
        Me.TextBox33.Text = "1"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox46.Location = New System.Drawing.Point(388, 96)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox46.Size = New System.Drawing.Size(122, 22)
        Me.CheckBox46.TabIndex = 85
        Me.CheckBox46.Text = "إظهار اسم المندوب"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label103.ForeColor = System.Drawing.Color.Black
        Me.Label103.Location = New System.Drawing.Point(301, 17)
        Me.Label103.Name = "Label103"
        Me.Label103.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label103.Size = New System.Drawing.Size(73, 19)
        Me.Label103.TabIndex = 171
        Me.Label103.Text = "اسم الفاتورة"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox53
        '
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox53.Location = New System.Drawing.Point(354, 121)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox53.Size = New System.Drawing.Size(156, 22)
        Me.CheckBox53.TabIndex = 78
        Me.CheckBox53.Text = "إظهار الرصيد بعد الفاتورة"
        '
        'TextBox32
        '
        Me.TextBox32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox32.Location = New System.Drawing.Point(249, 39)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(167, 26)
        Me.TextBox32.TabIndex = 86
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox52
        '
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox52.Location = New System.Drawing.Point(349, 145)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox52.Size = New System.Drawing.Size(161, 22)
        Me.CheckBox52.TabIndex = 79
        Me.CheckBox52.Text = "إظهار تاريخ ووقت الطباعة"
        '
        'CheckBox47
        '
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox47.Location = New System.Drawing.Point(190, 69)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox47.Size = New System.Drawing.Size(137, 22)
        Me.CheckBox47.TabIndex = 84
        Me.CheckBox47.Text = "إظهار عمود المستودع"
        '
        'CheckBox50
        '
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox50.Location = New System.Drawing.Point(383, 71)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox50.Size = New System.Drawing.Size(127, 22)
        Me.CheckBox50.TabIndex = 81
        Me.CheckBox50.Text = "إظهار اسم المستخدم"
        '
        'CheckBox49
        '
        Me.CheckBox49.AutoSize = True
        Me.CheckBox49.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox49.Location = New System.Drawing.Point(217, 92)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox49.Size = New System.Drawing.Size(110, 22)
        Me.CheckBox49.TabIndex = 82
        Me.CheckBox49.Text = "إظهار عمود سعر"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel18)
        Me.TabPage1.Controls.Add(Me.Label170)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.TextBox124)
        Me.TabPage1.Controls.Add(Me.Label167)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.ComboBox25)
        Me.TabPage1.Controls.Add(Me.TextBox35)
        Me.TabPage1.Controls.Add(Me.Label110)
        Me.TabPage1.Controls.Add(Me.ComboBox23)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.TextBox17)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.ComboBox12)
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TabPage1.Controls.Add(Me.ComboBox11)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.ComboBox15)
        Me.TabPage1.Controls.Add(Me.TextBox15)
        Me.TabPage1.Controls.Add(Me.Label168)
        Me.TabPage1.Controls.Add(Me.Label107)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label59)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.ListBox17)
        Me.TabPage1.Controls.Add(Me.ListBox16)
        Me.TabPage1.Controls.Add(Me.ListBox18)
        Me.TabPage1.Controls.Add(Me.ListBox35)
        Me.TabPage1.Controls.Add(Me.Label169)
        Me.TabPage1.Controls.Add(Me.Label114)
        Me.TabPage1.Controls.Add(Me.Label108)
        Me.TabPage1.Controls.Add(Me.Label60)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.TabPage1.Controls.Add(Me.ListBox22)
        Me.TabPage1.Controls.Add(Me.ListBox23)
        Me.TabPage1.Controls.Add(Me.ListBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(665, 503)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.ComboBox27)
        Me.Panel18.Controls.Add(Me.Label172)
        Me.Panel18.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel18.Location = New System.Drawing.Point(407, 274)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(248, 37)
        Me.Panel18.TabIndex = 515
        '
        'ComboBox27
        '
        Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Location = New System.Drawing.Point(1, 3)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox27.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox27.TabIndex = 169
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label172.ForeColor = System.Drawing.Color.Black
        Me.Label172.Location = New System.Drawing.Point(144, 7)
        Me.Label172.Name = "Label172"
        Me.Label172.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label172.Size = New System.Drawing.Size(100, 18)
        Me.Label172.TabIndex = 168
        Me.Label172.Text = "المصنع الافتراضي"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label170.ForeColor = System.Drawing.Color.Black
        Me.Label170.Location = New System.Drawing.Point(555, 112)
        Me.Label170.Name = "Label170"
        Me.Label170.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label170.Size = New System.Drawing.Size(64, 18)
        Me.Label170.TabIndex = 513
        Me.Label170.Text = "طريقة البيع"
        Me.Label170.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"مباشر", "أمر تسليم"})
        Me.ComboBox2.Location = New System.Drawing.Point(408, 108)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox2.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox2.TabIndex = 514
        '
        'TextBox124
        '
        Me.TextBox124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox124.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox124.Location = New System.Drawing.Point(38, 236)
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox124.Size = New System.Drawing.Size(257, 25)
        Me.TextBox124.TabIndex = 509
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label167.ForeColor = System.Drawing.Color.Black
        Me.Label167.Location = New System.Drawing.Point(555, 30)
        Me.Label167.Name = "Label167"
        Me.Label167.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label167.Size = New System.Drawing.Size(90, 18)
        Me.Label167.TabIndex = 507
        Me.Label167.Text = "الفرع الافتراضي"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(408, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox1.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox1.TabIndex = 508
        '
        'ComboBox25
        '
        Me.ComboBox25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox25.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox25.Location = New System.Drawing.Point(38, 282)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox25.Size = New System.Drawing.Size(257, 26)
        Me.ComboBox25.TabIndex = 505
        '
        'TextBox35
        '
        Me.TextBox35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(38, 327)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox35.Size = New System.Drawing.Size(257, 25)
        Me.TextBox35.TabIndex = 187
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Black
        Me.Label110.Location = New System.Drawing.Point(555, 235)
        Me.Label110.Name = "Label110"
        Me.Label110.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label110.Size = New System.Drawing.Size(93, 18)
        Me.Label110.TabIndex = 166
        Me.Label110.Text = "العملة الافتراضية"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox23
        '
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(408, 231)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox23.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox23.TabIndex = 167
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(554, 71)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label45.Size = New System.Drawing.Size(110, 18)
        Me.Label45.TabIndex = 131
        Me.Label45.Text = "المستودع الأفتراضي"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(38, 63)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox12.Size = New System.Drawing.Size(257, 25)
        Me.TextBox12.TabIndex = 128
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(38, 191)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox17.Size = New System.Drawing.Size(257, 25)
        Me.TextBox17.TabIndex = 163
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(38, 20)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox11.Size = New System.Drawing.Size(257, 25)
        Me.TextBox11.TabIndex = 124
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(555, 192)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label40.Size = New System.Drawing.Size(91, 18)
        Me.Label40.TabIndex = 136
        Me.Label40.Text = "السعر الأفتراضي"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"مستهلك", "مفرق", "تصدير", "موزع", "1/2جملة", "جملة", "آخر بيع", "سعرآخر بيع للزبون", "السعر الوسطي", "آخر شراء", ""})
        Me.ComboBox12.Location = New System.Drawing.Point(408, 188)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox12.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox12.TabIndex = 137
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(38, 148)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox16.Size = New System.Drawing.Size(257, 25)
        Me.TextBox16.TabIndex = 159
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(407, 67)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox11.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox11.TabIndex = 148
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(555, 153)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label54.Size = New System.Drawing.Size(66, 18)
        Me.Label54.TabIndex = 150
        Me.Label54.Text = "طريقة الدفع"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Items.AddRange(New Object() {"نقدي", "آجل", "بطاقة"})
        Me.ComboBox15.Location = New System.Drawing.Point(408, 149)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox15.Size = New System.Drawing.Size(146, 26)
        Me.ComboBox15.TabIndex = 151
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(38, 104)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox15.Size = New System.Drawing.Size(257, 25)
        Me.TextBox15.TabIndex = 153
        '
        'Label168
        '
        Me.Label168.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label168.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label168.Image = CType(resources.GetObject("Label168.Image"), System.Drawing.Image)
        Me.Label168.Location = New System.Drawing.Point(5, 234)
        Me.Label168.Name = "Label168"
        Me.Label168.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label168.Size = New System.Drawing.Size(28, 32)
        Me.Label168.TabIndex = 511
        Me.Label168.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label107
        '
        Me.Label107.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label107.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label107.Image = CType(resources.GetObject("Label107.Image"), System.Drawing.Image)
        Me.Label107.Location = New System.Drawing.Point(2, 323)
        Me.Label107.Name = "Label107"
        Me.Label107.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label107.Size = New System.Drawing.Size(35, 32)
        Me.Label107.TabIndex = 189
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label41.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label41.Image = CType(resources.GetObject("Label41.Image"), System.Drawing.Image)
        Me.Label41.Location = New System.Drawing.Point(5, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label41.Size = New System.Drawing.Size(28, 32)
        Me.Label41.TabIndex = 126
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label43.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label43.Image = CType(resources.GetObject("Label43.Image"), System.Drawing.Image)
        Me.Label43.Location = New System.Drawing.Point(5, 59)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label43.Size = New System.Drawing.Size(28, 32)
        Me.Label43.TabIndex = 130
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label59.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label59.Image = CType(resources.GetObject("Label59.Image"), System.Drawing.Image)
        Me.Label59.Location = New System.Drawing.Point(5, 184)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label59.Size = New System.Drawing.Size(28, 32)
        Me.Label59.TabIndex = 165
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label57.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label57.Image = CType(resources.GetObject("Label57.Image"), System.Drawing.Image)
        Me.Label57.Location = New System.Drawing.Point(5, 144)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label57.Size = New System.Drawing.Size(28, 32)
        Me.Label57.TabIndex = 161
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label55.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label55.Image = CType(resources.GetObject("Label55.Image"), System.Drawing.Image)
        Me.Label55.Location = New System.Drawing.Point(5, 101)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label55.Size = New System.Drawing.Size(28, 32)
        Me.Label55.TabIndex = 155
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox17
        '
        Me.ListBox17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox17.ItemHeight = 18
        Me.ListBox17.Location = New System.Drawing.Point(8, 45)
        Me.ListBox17.Name = "ListBox17"
        Me.ListBox17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox17.Size = New System.Drawing.Size(287, 166)
        Me.ListBox17.TabIndex = 134
        Me.ListBox17.Visible = False
        '
        'ListBox16
        '
        Me.ListBox16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox16.ItemHeight = 18
        Me.ListBox16.Location = New System.Drawing.Point(8, 90)
        Me.ListBox16.Name = "ListBox16"
        Me.ListBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox16.Size = New System.Drawing.Size(287, 166)
        Me.ListBox16.TabIndex = 127
        Me.ListBox16.Visible = False
        '
        'ListBox18
        '
        Me.ListBox18.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox18.ItemHeight = 18
        Me.ListBox18.Location = New System.Drawing.Point(9, 130)
        Me.ListBox18.Name = "ListBox18"
        Me.ListBox18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox18.Size = New System.Drawing.Size(287, 166)
        Me.ListBox18.TabIndex = 135
        Me.ListBox18.Visible = False
        '
        'ListBox35
        '
        Me.ListBox35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox35.ItemHeight = 18
        Me.ListBox35.Location = New System.Drawing.Point(8, 356)
        Me.ListBox35.Name = "ListBox35"
        Me.ListBox35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox35.Size = New System.Drawing.Size(287, 112)
        Me.ListBox35.TabIndex = 190
        Me.ListBox35.Visible = False
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label169.ForeColor = System.Drawing.Color.Black
        Me.Label169.Location = New System.Drawing.Point(296, 241)
        Me.Label169.Name = "Label169"
        Me.Label169.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label169.Size = New System.Drawing.Size(113, 18)
        Me.Label169.TabIndex = 510
        Me.Label169.Text = "حـ بضاعة قيد التسليم"
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label114
        '
        Me.Label114.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label114.Location = New System.Drawing.Point(296, 286)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(90, 18)
        Me.Label114.TabIndex = 506
        Me.Label114.Text = "حـ اخراج الهدايا"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Black
        Me.Label108.Location = New System.Drawing.Point(301, 321)
        Me.Label108.Name = "Label108"
        Me.Label108.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label108.Size = New System.Drawing.Size(82, 36)
        Me.Label108.TabIndex = 188
        Me.Label108.Text = "حـ ضريبة" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "القيمة المضافة"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(296, 198)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label60.Size = New System.Drawing.Size(76, 18)
        Me.Label60.TabIndex = 164
        Me.Label60.Text = "حـ ذمم مبيعات"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(296, 108)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label56.Size = New System.Drawing.Size(94, 18)
        Me.Label56.TabIndex = 154
        Me.Label56.Text = "حـ مصاريف النقل"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(296, 66)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label44.Size = New System.Drawing.Size(75, 18)
        Me.Label44.TabIndex = 129
        Me.Label44.Text = "حـ الخصميات"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(296, 23)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label42.Size = New System.Drawing.Size(64, 18)
        Me.Label42.TabIndex = 125
        Me.Label42.Text = "حـ المبيعات"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(296, 152)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label58.Size = New System.Drawing.Size(55, 18)
        Me.Label58.TabIndex = 160
        Me.Label58.Text = "حـ النقدية"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox22
        '
        Me.ListBox22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox22.ItemHeight = 18

    End Sub

End Class
