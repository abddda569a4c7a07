Partial Class Form72
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Me.RadioButton57.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton57.Location = New System.Drawing.Point(146, 2)
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton57.Size = New System.Drawing.Size(79, 20)
        Me.RadioButton57.TabIndex = 141
        Me.RadioButton57.TabStop = True
        Me.RadioButton57.Text = "اللغة العربية"
        Me.RadioButton57.UseVisualStyleBackColor = True
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.RadioButton59)
        Me.Panel33.Controls.Add(Me.RadioButton60)
        Me.Panel33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel33.Location = New System.Drawing.Point(55, 403)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(237, 24)
        Me.Panel33.TabIndex = 157
        '
        'RadioButton59
        '
        Me.RadioButton59.AutoSize = True
        Me.RadioButton59.Checked = True
        Me.RadioButton59.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton59.Location = New System.Drawing.Point(180, 2)
        Me.RadioButton59.Name = "RadioButton59"
        Me.RadioButton59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton59.Size = New System.Drawing.Size(44, 20)
        Me.RadioButton59.TabIndex = 143
        Me.RadioButton59.TabStop = True
        Me.RadioButton59.Text = "مبلغ"
        Me.RadioButton59.UseVisualStyleBackColor = True
        '
        'RadioButton60
        '
        Me.RadioButton60.AutoSize = True
        Me.RadioButton60.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton60.Location = New System.Drawing.Point(72, 1)
        Me.RadioButton60.Name = "RadioButton60"
        Me.RadioButton60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton60.Size = New System.Drawing.Size(47, 20)
        Me.RadioButton60.TabIndex = 144
        Me.RadioButton60.Text = "نسبة"
        Me.RadioButton60.UseVisualStyleBackColor = True
        '
        'CheckBox171
        '
        Me.CheckBox171.AutoSize = True
        Me.CheckBox171.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox171.Location = New System.Drawing.Point(27, 36)
        Me.CheckBox171.Name = "CheckBox171"
        Me.CheckBox171.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox171.Size = New System.Drawing.Size(154, 20)
        Me.CheckBox171.TabIndex = 167
        Me.CheckBox171.Text = "التحقق من حدود كميات المواد"
        '
        'CheckBox173
        '
        Me.CheckBox173.AutoSize = True
        Me.CheckBox173.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox173.Location = New System.Drawing.Point(151, 79)
        Me.CheckBox173.Name = "CheckBox173"
        Me.CheckBox173.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox173.Size = New System.Drawing.Size(142, 20)
        Me.CheckBox173.TabIndex = 149
        Me.CheckBox173.Text = "حفظ رقم المستند مع البيان"
        '
        'CheckBox174
        '
        Me.CheckBox174.AutoSize = True
        Me.CheckBox174.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox174.Location = New System.Drawing.Point(179, 100)
        Me.CheckBox174.Name = "CheckBox174"
        Me.CheckBox174.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox174.Size = New System.Drawing.Size(114, 20)
        Me.CheckBox174.TabIndex = 146
        Me.CheckBox174.Text = "إظهار رسائل التنبيه"
        '
        'Label183
        '
        Me.Label183.BackColor = System.Drawing.Color.Lavender
        Me.Label183.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label183.ForeColor = System.Drawing.Color.Red
        Me.Label183.Location = New System.Drawing.Point(390, 5)
        Me.Label183.Name = "Label183"
        Me.Label183.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label183.Size = New System.Drawing.Size(255, 27)
        Me.Label183.TabIndex = 169
        Me.Label183.Text = "خيارات الإظهار"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.CheckBox175)
        Me.TabPage15.Controls.Add(Me.Panel34)
        Me.TabPage15.Controls.Add(Me.Label184)
        Me.TabPage15.Controls.Add(Me.TextBox145)
        Me.TabPage15.Controls.Add(Me.CheckBox176)
        Me.TabPage15.Controls.Add(Me.Label185)
        Me.TabPage15.Controls.Add(Me.TextBox146)
        Me.TabPage15.Controls.Add(Me.CheckBox178)
        Me.TabPage15.Controls.Add(Me.CheckBox179)
        Me.TabPage15.Controls.Add(Me.CheckBox180)
        Me.TabPage15.Controls.Add(Me.CheckBox181)
        Me.TabPage15.Controls.Add(Me.CheckBox182)
        Me.TabPage15.Controls.Add(Me.CheckBox183)
        Me.TabPage15.Location = New System.Drawing.Point(4, 28)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(665, 484)
        Me.TabPage15.TabIndex = 2
        Me.TabPage15.Text = "خيارات طباعة الفاتورة"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'CheckBox175
        '
        Me.CheckBox175.AutoSize = True
        Me.CheckBox175.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox175.Location = New System.Drawing.Point(375, 198)
        Me.CheckBox175.Name = "CheckBox175"
        Me.CheckBox175.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox175.Size = New System.Drawing.Size(164, 22)
        Me.CheckBox175.TabIndex = 199
        Me.CheckBox175.Text = "طباعةالفاتورة باللغة العربية"
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.RadioButton54)
        Me.Panel34.Controls.Add(Me.RadioButton61)
        Me.Panel34.Controls.Add(Me.RadioButton62)
        Me.Panel34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel34.Location = New System.Drawing.Point(247, 277)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(239, 103)
        Me.Panel34.TabIndex = 175
        '
        'RadioButton54
        '
        Me.RadioButton54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton54.AutoSize = True
        Me.RadioButton54.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton54.Location = New System.Drawing.Point(13, 69)
        Me.RadioButton54.Name = "RadioButton54"
        Me.RadioButton54.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton54.Size = New System.Drawing.Size(219, 23)
        Me.RadioButton54.TabIndex = 177
        Me.RadioButton54.Text = "طباعة فاتورة دوت ماتركس مع الحفظ"
        Me.RadioButton54.UseVisualStyleBackColor = True
        '
        'RadioButton61
        '
        Me.RadioButton61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton61.AutoSize = True
        Me.RadioButton61.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton61.Location = New System.Drawing.Point(55, 42)
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton61.Size = New System.Drawing.Size(177, 23)
        Me.RadioButton61.TabIndex = 175
        Me.RadioButton61.Text = "طباعة فاتورة كبيرة مع الحفظ"
        Me.RadioButton61.UseVisualStyleBackColor = True
        '
        'RadioButton62
        '
        Me.RadioButton62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton62.AutoSize = True
        Me.RadioButton62.Checked = True
        Me.RadioButton62.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton62.Location = New System.Drawing.Point(61, 15)
        Me.RadioButton62.Name = "RadioButton62"
        Me.RadioButton62.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton62.Size = New System.Drawing.Size(171, 23)
        Me.RadioButton62.TabIndex = 174
        Me.RadioButton62.TabStop = True
        Me.RadioButton62.Text = "عدم طباعة فاتورة مع الحفظ"
        Me.RadioButton62.UseVisualStyleBackColor = True
        '
        'Label184
        '
        Me.Label184.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label184.ForeColor = System.Drawing.Color.Black
        Me.Label184.Location = New System.Drawing.Point(125, 230)
        Me.Label184.Name = "Label184"
        Me.Label184.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label184.Size = New System.Drawing.Size(24, 27)
        Me.Label184.TabIndex = 173
        Me.Label184.Text = "%"
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox145
        '
        Me.TextBox145.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox145.Location = New System.Drawing.Point(153, 229)
        Me.TextBox145.Name = "TextBox145"
        Me.TextBox145.Size = New System.Drawing.Size(35, 25)
        Me.TextBox145.TabIndex = 172
        Me.TextBox145.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox176
        '
        Me.CheckBox176.AutoSize = True
        Me.CheckBox176.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox176.Location = New System.Drawing.Point(430, 228)
        Me.CheckBox176.Name = "CheckBox176"
        Me.CheckBox176.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox176.Size = New System.Drawing.Size(109, 22)
        Me.CheckBox176.TabIndex = 85
        Me.CheckBox176.Text = "إظهار اسم البائع"
        Me.CheckBox176.Visible = False
        '
        'Label185
        '
        Me.Label185.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label185.ForeColor = System.Drawing.Color.Black
        Me.Label185.Location = New System.Drawing.Point(313, 57)
        Me.Label185.Name = "Label185"
        Me.Label185.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label185.Size = New System.Drawing.Size(69, 27)
        Me.Label185.TabIndex = 171
        Me.Label185.Text = "اسم الفاتورة"
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox146
        '
        Me.TextBox146.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox146.Location = New System.Drawing.Point(265, 95)
        Me.TextBox146.Name = "TextBox146"
        Me.TextBox146.Size = New System.Drawing.Size(167, 25)
        Me.TextBox146.TabIndex = 86
        Me.TextBox146.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox178
        '
        Me.CheckBox178.AutoSize = True
        Me.CheckBox178.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox178.Location = New System.Drawing.Point(378, 168)
        Me.CheckBox178.Name = "CheckBox178"
        Me.CheckBox178.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox178.Size = New System.Drawing.Size(161, 22)
        Me.CheckBox178.TabIndex = 79
        Me.CheckBox178.Text = "إظهار تاريخ ووقت الطباعة"
        '
        'CheckBox179
        '
        Me.CheckBox179.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox179.Location = New System.Drawing.Point(239, 138)
        Me.CheckBox179.Name = "CheckBox179"
        Me.CheckBox179.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox179.Size = New System.Drawing.Size(119, 27)
        Me.CheckBox179.TabIndex = 80
        Me.CheckBox179.Text = "إظهار الحسميات"
        '
        'CheckBox180
        '
        Me.CheckBox180.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox180.Location = New System.Drawing.Point(226, 202)
        Me.CheckBox180.Name = "CheckBox180"
        Me.CheckBox180.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox180.Size = New System.Drawing.Size(132, 27)
        Me.CheckBox180.TabIndex = 84
        Me.CheckBox180.Text = "إظهار عمود المستودع"
        '
        'CheckBox181
        '
        Me.CheckBox181.AutoSize = True
        Me.CheckBox181.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox181.Location = New System.Drawing.Point(412, 138)
        Me.CheckBox181.Name = "CheckBox181"
        Me.CheckBox181.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox181.Size = New System.Drawing.Size(127, 22)
        Me.CheckBox181.TabIndex = 81
        Me.CheckBox181.Text = "إظهار اسم المستخدم"
        '
        'CheckBox182
        '
        Me.CheckBox182.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox182.Location = New System.Drawing.Point(232, 170)
        Me.CheckBox182.Name = "CheckBox182"
        Me.CheckBox182.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox182.Size = New System.Drawing.Size(126, 27)
        Me.CheckBox182.TabIndex = 83
        Me.CheckBox182.Text = "إظهار عمود الوحدة"
        '
        'CheckBox183
        '
        Me.CheckBox183.AutoSize = True
        Me.CheckBox183.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox183.Location = New System.Drawing.Point(198, 234)
        Me.CheckBox183.Name = "CheckBox183"
        Me.CheckBox183.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox183.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox183.TabIndex = 82
        Me.CheckBox183.Text = "إظهار عمود سعر المستهلك"
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Label187)
        Me.TabPage16.Controls.Add(Me.ComboBox37)
        Me.TabPage16.Controls.Add(Me.Label190)
        Me.TabPage16.Controls.Add(Me.ComboBox38)
        Me.TabPage16.Controls.Add(Me.Label197)
        Me.TabPage16.Controls.Add(Me.ComboBox40)
        Me.TabPage16.Controls.Add(Me.Label202)
        Me.TabPage16.Controls.Add(Me.Label206)
        Me.TabPage16.Controls.Add(Me.ComboBox41)
        Me.TabPage16.Controls.Add(Me.ComboBox42)
        Me.TabPage16.Controls.Add(Me.Label209)
        Me.TabPage16.Controls.Add(Me.ComboBox43)
        Me.TabPage16.Location = New System.Drawing.Point(4, 28)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(665, 484)
        Me.TabPage16.TabIndex = 0
        Me.TabPage16.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.ForeColor = System.Drawing.Color.Black
        Me.Label187.Location = New System.Drawing.Point(518, 119)
        Me.Label187.Name = "Label187"
        Me.Label187.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label187.Size = New System.Drawing.Size(64, 18)
        Me.Label187.TabIndex = 513
        Me.Label187.Text = "طريقة البيع"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox37
        '
        Me.ComboBox37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox37.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox37.FormattingEnabled = True
        Me.ComboBox37.Items.AddRange(New Object() {"مباشر", "أمر تسليم"})
        Me.ComboBox37.Location = New System.Drawing.Point(344, 114)
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox37.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox37.TabIndex = 514
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.ForeColor = System.Drawing.Color.Black
        Me.Label190.Location = New System.Drawing.Point(518, 37)
        Me.Label190.Name = "Label190"
        Me.Label190.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label190.Size = New System.Drawing.Size(90, 18)
        Me.Label190.TabIndex = 507
        Me.Label190.Text = "الفرع الافتراضي"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox38
        '
        Me.ComboBox38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox38.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox38.FormattingEnabled = True
        Me.ComboBox38.Location = New System.Drawing.Point(344, 34)
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox38.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox38.TabIndex = 508
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.ForeColor = System.Drawing.Color.Black
        Me.Label197.Location = New System.Drawing.Point(518, 242)
        Me.Label197.Name = "Label197"
        Me.Label197.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label197.Size = New System.Drawing.Size(93, 18)
        Me.Label197.TabIndex = 166
        Me.Label197.Text = "العملة الافتراضية"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox40
        '
        Me.ComboBox40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox40.FormattingEnabled = True
        Me.ComboBox40.Location = New System.Drawing.Point(344, 234)
        Me.ComboBox40.Name = "ComboBox40"
        Me.ComboBox40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox40.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox40.TabIndex = 167
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.ForeColor = System.Drawing.Color.Black
        Me.Label202.Location = New System.Drawing.Point(517, 78)
        Me.Label202.Name = "Label202"
        Me.Label202.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label202.Size = New System.Drawing.Size(110, 18)
        Me.Label202.TabIndex = 131
        Me.Label202.Text = "المستودع الأفتراضي"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label206.ForeColor = System.Drawing.Color.Black
        Me.Label206.Location = New System.Drawing.Point(518, 199)
        Me.Label206.Name = "Label206"
        Me.Label206.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label206.Size = New System.Drawing.Size(91, 18)
        Me.Label206.TabIndex = 136
        Me.Label206.Text = "السعر الأفتراضي"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox41
        '
        Me.ComboBox41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox41.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox41.FormattingEnabled = True
        Me.ComboBox41.Items.AddRange(New Object() {"مستهلك", "مفرق", "تصدير", "موزع", "1/2جملة", "جملة", "آخر بيع", "سعرآخر بيع للزبون", "السعر الوسطي", "آخر شراء", ""})
        Me.ComboBox41.Location = New System.Drawing.Point(344, 194)
        Me.ComboBox41.Name = "ComboBox41"
        Me.ComboBox41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox41.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox41.TabIndex = 137
        '
        'ComboBox42
        '
        Me.ComboBox42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox42.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox42.FormattingEnabled = True
        Me.ComboBox42.Location = New System.Drawing.Point(343, 74)
        Me.ComboBox42.Name = "ComboBox42"
        Me.ComboBox42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox42.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox42.TabIndex = 148
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label209.ForeColor = System.Drawing.Color.Black
        Me.Label209.Location = New System.Drawing.Point(518, 160)
        Me.Label209.Name = "Label209"
        Me.Label209.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label209.Size = New System.Drawing.Size(66, 18)
        Me.Label209.TabIndex = 150
        Me.Label209.Text = "طريقة الدفع"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox43
        '
        Me.ComboBox43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox43.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox43.FormattingEnabled = True
        Me.ComboBox43.Items.AddRange(New Object() {"آجل", "نقدي"})
        Me.ComboBox43.Location = New System.Drawing.Point(344, 154)
        Me.ComboBox43.Name = "ComboBox43"
        Me.ComboBox43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox43.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox43.TabIndex = 151
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.TabControl7)
        Me.Panel31.Location = New System.Drawing.Point(5, 50)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(680, 524)
        Me.Panel31.TabIndex = 78
        '
        'TabControl7
        '
        Me.TabControl7.Controls.Add(Me.TabPage17)
        Me.TabControl7.Controls.Add(Me.TabPage18)
        Me.TabControl7.Controls.Add(Me.TabPage19)
        Me.TabControl7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl7.Location = New System.Drawing.Point(5, 5)
        Me.TabControl7.Name = "TabControl7"
        Me.TabControl7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl7.RightToLeftLayout = True
        Me.TabControl7.SelectedIndex = 0
        Me.TabControl7.Size = New System.Drawing.Size(673, 516)
        Me.TabControl7.TabIndex = 175
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Label178)
        Me.TabPage17.Controls.Add(Me.CheckedListBox4)
        Me.TabPage17.Controls.Add(Me.Label186)
        Me.TabPage17.Controls.Add(Me.Panel35)
        Me.TabPage17.Controls.Add(Me.CheckBox172)
        Me.TabPage17.Controls.Add(Me.TextBox147)
        Me.TabPage17.Controls.Add(Me.TextBox148)
        Me.TabPage17.Controls.Add(Me.CheckBox177)
        Me.TabPage17.Controls.Add(Me.TextBox149)
        Me.TabPage17.Controls.Add(Me.CheckBox184)
        Me.TabPage17.Controls.Add(Me.TextBox150)
        Me.TabPage17.Controls.Add(Me.CheckBox185)
        Me.TabPage17.Controls.Add(Me.TextBox151)
        Me.TabPage17.Controls.Add(Me.TextBox152)
        Me.TabPage17.Controls.Add(Me.CheckBox186)
        Me.TabPage17.Controls.Add(Me.CheckBox187)
        Me.TabPage17.Controls.Add(Me.TextBox153)
        Me.TabPage17.Controls.Add(Me.TextBox154)
        Me.TabPage17.Controls.Add(Me.TextBox155)
        Me.TabPage17.Controls.Add(Me.CheckBox188)
        Me.TabPage17.Controls.Add(Me.CheckBox189)
        Me.TabPage17.Controls.Add(Me.TextBox156)
        Me.TabPage17.Controls.Add(Me.Label188)
        Me.TabPage17.Controls.Add(Me.TextBox157)
        Me.TabPage17.Controls.Add(Me.TextBox158)
        Me.TabPage17.Controls.Add(Me.TextBox159)
        Me.TabPage17.Controls.Add(Me.TextBox160)
        Me.TabPage17.Controls.Add(Me.TextBox161)
        Me.TabPage17.Controls.Add(Me.TextBox162)
        Me.TabPage17.Controls.Add(Me.TextBox163)
        Me.TabPage17.Controls.Add(Me.TextBox164)
        Me.TabPage17.Controls.Add(Me.CheckBox191)
        Me.TabPage17.Controls.Add(Me.CheckBox192)
        Me.TabPage17.Controls.Add(Me.CheckBox193)
        Me.TabPage17.Controls.Add(Me.CheckBox194)
        Me.TabPage17.Controls.Add(Me.CheckBox195)
        Me.TabPage17.Controls.Add(Me.CheckBox196)
        Me.TabPage17.Controls.Add(Me.CheckBox197)
        Me.TabPage17.Controls.Add(Me.CheckBox198)
        Me.TabPage17.Controls.Add(Me.CheckBox199)
        Me.TabPage17.Controls.Add(Me.Label189)
        Me.TabPage17.Controls.Add(Me.Label191)
        Me.TabPage17.Controls.Add(Me.Label192)
        Me.TabPage17.Controls.Add(Me.Panel36)
        Me.TabPage17.Controls.Add(Me.Panel37)
        Me.TabPage17.Controls.Add(Me.CheckBox202)
        Me.TabPage17.Controls.Add(Me.CheckBox203)
        Me.TabPage17.Controls.Add(Me.Label193)
        Me.TabPage17.Location = New System.Drawing.Point(4, 28)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(665, 484)
        Me.TabPage17.TabIndex = 1
        Me.TabPage17.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Label178
        '
        Me.Label178.BackColor = System.Drawing.Color.Lavender
        Me.Label178.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label178.ForeColor = System.Drawing.Color.Red
        Me.Label178.Location = New System.Drawing.Point(36, 186)
        Me.Label178.Name = "Label178"
        Me.Label178.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label178.Size = New System.Drawing.Size(241, 27)
        Me.Label178.TabIndex = 211
        Me.Label178.Text = "نافذة البحث"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckedListBox4
        '
        Me.CheckedListBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox4.FormattingEnabled = True
        Me.CheckedListBox4.Items.AddRange(New Object() {"اسم المادة", "اللون ", "المصدر ", "الاوصاف", "الوحدة", "باركود 2", "وحدة 2", "باركود 3", "وحدة 3", "الكمية الحالية ", "سعر الجملة ", "سعر 1/2 الجملة", "سعر الموزع", "سعر التصدير", "سعر المفرق", "سعر المستهلك", "الوسطي", "اخر شراء", "اخر بيع"})
        Me.CheckedListBox4.Location = New System.Drawing.Point(36, 214)
        Me.CheckedListBox4.Name = "CheckedListBox4"
        Me.CheckedListBox4.Size = New System.Drawing.Size(237, 142)
        Me.CheckedListBox4.TabIndex = 210
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label186.ForeColor = System.Drawing.Color.Black
        Me.Label186.Location = New System.Drawing.Point(284, 449)
        Me.Label186.Name = "Label186"
        Me.Label186.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label186.Size = New System.Drawing.Size(57, 16)
        Me.Label186.TabIndex = 208
        Me.Label186.Text = "مركز الكلفة"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel35
        '
        Me.Panel35.Controls.Add(Me.RadioButton55)
        Me.Panel35.Controls.Add(Me.RadioButton63)
        Me.Panel35.Controls.Add(Me.RadioButton64)
        Me.Panel35.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel35.Location = New System.Drawing.Point(36, 443)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(237, 37)
        Me.Panel35.TabIndex = 209
        '
        'RadioButton55
        '
        Me.RadioButton55.AutoSize = True
        Me.RadioButton55.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton55.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton55.Name = "RadioButton55"
        Me.RadioButton55.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton55.Size = New System.Drawing.Size(61, 23)
        Me.RadioButton55.TabIndex = 145
        Me.RadioButton55.Text = "كلاهما"
        Me.RadioButton55.UseVisualStyleBackColor = True
        '
        'RadioButton63
        '
        Me.RadioButton63.AutoSize = True
        Me.RadioButton63.Checked = True
        Me.RadioButton63.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton63.Location = New System.Drawing.Point(165, 2)
        Me.RadioButton63.Name = "RadioButton63"
        Me.RadioButton63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton63.Size = New System.Drawing.Size(54, 23)
        Me.RadioButton63.TabIndex = 143
        Me.RadioButton63.TabStop = True
        Me.RadioButton63.Text = "مدين"
        Me.RadioButton63.UseVisualStyleBackColor = True
        '
        'RadioButton64
        '
        Me.RadioButton64.AutoSize = True
        Me.RadioButton64.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton64.Location = New System.Drawing.Point(93, 2)
        Me.RadioButton64.Name = "RadioButton64"
        Me.RadioButton64.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton64.Size = New System.Drawing.Size(51, 23)
        Me.RadioButton64.TabIndex = 144
        Me.RadioButton64.Text = "دائن"
        Me.RadioButton64.UseVisualStyleBackColor = True
        '
        'CheckBox172
        '
        Me.CheckBox172.AutoSize = True
        Me.CheckBox172.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox172.Location = New System.Drawing.Point(515, 96)
        Me.CheckBox172.Name = "CheckBox172"
        Me.CheckBox172.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox172.Size = New System.Drawing.Size(120, 20)
        Me.CheckBox172.TabIndex = 207
        Me.CheckBox172.Text = "إظهار عمود الأوصاف" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox147
        '
        Me.TextBox147.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox147.Location = New System.Drawing.Point(405, 97)
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Size = New System.Drawing.Size(46, 22)
        Me.TextBox147.TabIndex = 206
        '
        'TextBox148
        '
        Me.TextBox148.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox148.Location = New System.Drawing.Point(405, 445)
        Me.TextBox148.Name = "TextBox148"
        Me.TextBox148.Size = New System.Drawing.Size(46, 22)
        Me.TextBox148.TabIndex = 205
        '
        'CheckBox177
        '
        Me.CheckBox177.AutoSize = True
        Me.CheckBox177.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox177.Location = New System.Drawing.Point(526, 444)
        Me.CheckBox177.Name = "CheckBox177"
        Me.CheckBox177.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox177.Size = New System.Drawing.Size(109, 20)
        Me.CheckBox177.TabIndex = 204
        Me.CheckBox177.Text = "إظهار عمود الموقع"
        '
        'TextBox149
        '
        Me.TextBox149.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox149.Location = New System.Drawing.Point(405, 416)
        Me.TextBox149.Name = "TextBox149"
        Me.TextBox149.Size = New System.Drawing.Size(46, 22)
        Me.TextBox149.TabIndex = 203
        '
        'CheckBox184
        '
        Me.CheckBox184.AutoSize = True
        Me.CheckBox184.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox184.Location = New System.Drawing.Point(471, 415)
        Me.CheckBox184.Name = "CheckBox184"
        Me.CheckBox184.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox184.Size = New System.Drawing.Size(164, 20)
        Me.CheckBox184.TabIndex = 202
        Me.CheckBox184.Text = "إظهار عمود سعر الوحدة العددية"
        '
        'TextBox150
        '
        Me.TextBox150.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox150.Location = New System.Drawing.Point(405, 213)
        Me.TextBox150.Name = "TextBox150"
        Me.TextBox150.Size = New System.Drawing.Size(46, 22)
        Me.TextBox150.TabIndex = 201
        '
        'CheckBox185
        '
        Me.CheckBox185.AutoSize = True
        Me.CheckBox185.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox185.Location = New System.Drawing.Point(473, 212)
        Me.CheckBox185.Name = "CheckBox185"
        Me.CheckBox185.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox185.Size = New System.Drawing.Size(162, 20)
        Me.CheckBox185.TabIndex = 200
        Me.CheckBox185.Text = "إظهار عمود العرض × الارتفاع"
        '
        'TextBox151
        '
        Me.TextBox151.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox151.Location = New System.Drawing.Point(455, 184)
        Me.TextBox151.Name = "TextBox151"
        Me.TextBox151.Size = New System.Drawing.Size(88, 22)
        Me.TextBox151.TabIndex = 199
        Me.TextBox151.Text = "اللون"
        '
        'TextBox152
        '
        Me.TextBox152.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox152.Location = New System.Drawing.Point(405, 184)
        Me.TextBox152.Name = "TextBox152"
        Me.TextBox152.Size = New System.Drawing.Size(46, 22)
        Me.TextBox152.TabIndex = 198
        '
        'CheckBox186
        '
        Me.CheckBox186.AutoSize = True
        Me.CheckBox186.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox186.Location = New System.Drawing.Point(553, 183)
        Me.CheckBox186.Name = "CheckBox186"
        Me.CheckBox186.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox186.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox186.TabIndex = 197
        Me.CheckBox186.Text = "إظهار عمود "
        '
        'CheckBox187
        '
        Me.CheckBox187.AutoSize = True
        Me.CheckBox187.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox187.Location = New System.Drawing.Point(164, 67)
        Me.CheckBox187.Name = "CheckBox187"
        Me.CheckBox187.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox187.Size = New System.Drawing.Size(93, 20)
        Me.CheckBox187.TabIndex = 196
        Me.CheckBox187.Text = "استخدام باركود"
        '
        'TextBox153
        '
        Me.TextBox153.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox153.Location = New System.Drawing.Point(405, 329)
        Me.TextBox153.Name = "TextBox153"
        Me.TextBox153.Size = New System.Drawing.Size(46, 22)
        Me.TextBox153.TabIndex = 195
        '
        'TextBox154
        '
        Me.TextBox154.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox154.Location = New System.Drawing.Point(455, 155)
        Me.TextBox154.Name = "TextBox154"
        Me.TextBox154.Size = New System.Drawing.Size(88, 22)
        Me.TextBox154.TabIndex = 194
        Me.TextBox154.Text = "القياس"
        '
        'TextBox155
        '
        Me.TextBox155.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox155.Location = New System.Drawing.Point(455, 126)
        Me.TextBox155.Name = "TextBox155"
        Me.TextBox155.Size = New System.Drawing.Size(88, 22)
        Me.TextBox155.TabIndex = 193
        Me.TextBox155.Text = "البيـان"
        '
        'CheckBox188
        '
        Me.CheckBox188.AutoSize = True
        Me.CheckBox188.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox188.Location = New System.Drawing.Point(514, 328)
        Me.CheckBox188.Name = "CheckBox188"
        Me.CheckBox188.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox188.Size = New System.Drawing.Size(121, 20)
        Me.CheckBox188.TabIndex = 192
        Me.CheckBox188.Text = "إظهار عمود الصلاحية"
        '
        'CheckBox189
        '
        Me.CheckBox189.AutoSize = True
        Me.CheckBox189.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox189.Location = New System.Drawing.Point(511, 67)
        Me.CheckBox189.Name = "CheckBox189"
        Me.CheckBox189.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox189.Size = New System.Drawing.Size(124, 20)
        Me.CheckBox189.TabIndex = 191
        Me.CheckBox189.Text = "إظهار عمود اسم المادة"
        '
        'TextBox156
        '
        Me.TextBox156.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox156.Location = New System.Drawing.Point(405, 68)
        Me.TextBox156.Name = "TextBox156"
        Me.TextBox156.Size = New System.Drawing.Size(46, 22)
        Me.TextBox156.TabIndex = 190
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.BackColor = System.Drawing.Color.Lavender
        Me.Label188.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label188.ForeColor = System.Drawing.Color.Black
        Me.Label188.Location = New System.Drawing.Point(393, 5)
        Me.Label188.Name = "Label188"
        Me.Label188.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label188.Size = New System.Drawing.Size(66, 24)
        Me.Label188.TabIndex = 189
        Me.Label188.Text = "عرض العمود"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox157
        '
        Me.TextBox157.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox157.Location = New System.Drawing.Point(405, 358)
        Me.TextBox157.Name = "TextBox157"
        Me.TextBox157.Size = New System.Drawing.Size(46, 22)
        Me.TextBox157.TabIndex = 188
        '
        'TextBox158
        '
        Me.TextBox158.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox158.Location = New System.Drawing.Point(405, 300)
        Me.TextBox158.Name = "TextBox158"
        Me.TextBox158.Size = New System.Drawing.Size(46, 22)
        Me.TextBox158.TabIndex = 187
        '
        'TextBox159
        '
        Me.TextBox159.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox159.Location = New System.Drawing.Point(405, 387)
        Me.TextBox159.Name = "TextBox159"
        Me.TextBox159.Size = New System.Drawing.Size(46, 22)
        Me.TextBox159.TabIndex = 186
        '
        'TextBox160
        '
        Me.TextBox160.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox160.Location = New System.Drawing.Point(405, 271)
        Me.TextBox160.Name = "TextBox160"
        Me.TextBox160.Size = New System.Drawing.Size(46, 22)
        Me.TextBox160.TabIndex = 185
        '
        'TextBox161
        '
        Me.TextBox161.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox161.Location = New System.Drawing.Point(405, 242)
        Me.TextBox161.Name = "TextBox161"
        Me.TextBox161.Size = New System.Drawing.Size(46, 22)
        Me.TextBox161.TabIndex = 184
        '
        'TextBox162
        '
        Me.TextBox162.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox162.Location = New System.Drawing.Point(405, 155)
        Me.TextBox162.Name = "TextBox162"
        Me.TextBox162.Size = New System.Drawing.Size(46, 22)
        Me.TextBox162.TabIndex = 183
        '
        'TextBox163
        '
        Me.TextBox163.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox163.Location = New System.Drawing.Point(405, 126)
        Me.TextBox163.Name = "TextBox163"
        Me.TextBox163.Size = New System.Drawing.Size(46, 22)
        Me.TextBox163.TabIndex = 182
        '
        'TextBox164
        '
        Me.TextBox164.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox164.Location = New System.Drawing.Point(405, 39)
        Me.TextBox164.Name = "TextBox164"
        Me.TextBox164.Size = New System.Drawing.Size(46, 22)
        Me.TextBox164.TabIndex = 181
        '
        'CheckBox191
        '
        Me.CheckBox191.AutoSize = True
        Me.CheckBox191.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox191.Location = New System.Drawing.Point(125, 46)
        Me.CheckBox191.Name = "CheckBox191"
        Me.CheckBox191.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox191.Size = New System.Drawing.Size(132, 20)
        Me.CheckBox191.TabIndex = 179
        Me.CheckBox191.Text = "إظهار حسابات المتاجرة "
        '
        'CheckBox192
        '
        Me.CheckBox192.AutoSize = True
        Me.CheckBox192.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox192.Location = New System.Drawing.Point(510, 38)
        Me.CheckBox192.Name = "CheckBox192"
        Me.CheckBox192.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox192.Size = New System.Drawing.Size(125, 20)
        Me.CheckBox192.TabIndex = 178
        Me.CheckBox192.Text = "إظهار عمود رمز المادة"
        '
        'CheckBox193
        '
        Me.CheckBox193.AutoSize = True
        Me.CheckBox193.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox193.Location = New System.Drawing.Point(513, 357)
        Me.CheckBox193.Name = "CheckBox193"
        Me.CheckBox193.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox193.Size = New System.Drawing.Size(122, 20)
        Me.CheckBox193.TabIndex = 177
        Me.CheckBox193.Text = "إظهار عمود المستودع"
        '
        'CheckBox194
        '
        Me.CheckBox194.AutoSize = True
        Me.CheckBox194.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox194.Location = New System.Drawing.Point(494, 386)
        Me.CheckBox194.Name = "CheckBox194"
        Me.CheckBox194.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox194.Size = New System.Drawing.Size(141, 20)
        Me.CheckBox194.TabIndex = 176
        Me.CheckBox194.Text = "إظهار عمود الوحدة العددية"
        '
        'CheckBox195
        '
        Me.CheckBox195.AutoSize = True
        Me.CheckBox195.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox195.Location = New System.Drawing.Point(485, 270)
        Me.CheckBox195.Name = "CheckBox195"
        Me.CheckBox195.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox195.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox195.TabIndex = 175
        Me.CheckBox195.Text = "إظهار عمود الوحدة الحسابية"
        '
        'CheckBox196
        '
        Me.CheckBox196.AutoSize = True
        Me.CheckBox196.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox196.Location = New System.Drawing.Point(525, 299)
        Me.CheckBox196.Name = "CheckBox196"
        Me.CheckBox196.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox196.Size = New System.Drawing.Size(110, 20)
        Me.CheckBox196.TabIndex = 174
        Me.CheckBox196.Text = "إظهار عمود الخصم"
        '
        'CheckBox197
        '
        Me.CheckBox197.AutoSize = True
        Me.CheckBox197.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox197.Location = New System.Drawing.Point(528, 241)
        Me.CheckBox197.Name = "CheckBox197"
        Me.CheckBox197.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox197.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox197.TabIndex = 173
        Me.CheckBox197.Text = "إظهار عمود الهدية"
        '
        'CheckBox198
        '
        Me.CheckBox198.AutoSize = True
        Me.CheckBox198.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox198.Location = New System.Drawing.Point(553, 154)
        Me.CheckBox198.Name = "CheckBox198"
        Me.CheckBox198.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox198.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox198.TabIndex = 172
        Me.CheckBox198.Text = "إظهار عمود "
        '
        'CheckBox199
        '
        Me.CheckBox199.AutoSize = True
        Me.CheckBox199.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox199.Location = New System.Drawing.Point(553, 125)
        Me.CheckBox199.Name = "CheckBox199"
        Me.CheckBox199.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox199.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox199.TabIndex = 171
        Me.CheckBox199.Text = "إظهار عمود "
        '
        'Label189
        '
        Me.Label189.BackColor = System.Drawing.Color.Lavender
        Me.Label189.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label189.ForeColor = System.Drawing.Color.Red
        Me.Label189.Location = New System.Drawing.Point(36, 6)
        Me.Label189.Name = "Label189"
        Me.Label189.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label189.Size = New System.Drawing.Size(241, 27)
        Me.Label189.TabIndex = 170
        Me.Label189.Text = "خيارات العمل"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label191.ForeColor = System.Drawing.Color.Black
        Me.Label191.Location = New System.Drawing.Point(282, 374)
        Me.Label191.Name = "Label191"
        Me.Label191.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label191.Size = New System.Drawing.Size(76, 16)
        Me.Label191.TabIndex = 138
        Me.Label191.Text = "اللغة الأفتراضية"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label192.ForeColor = System.Drawing.Color.Black
        Me.Label192.Location = New System.Drawing.Point(284, 412)
        Me.Label192.Name = "Label192"
        Me.Label192.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label192.Size = New System.Drawing.Size(55, 16)
        Me.Label192.TabIndex = 142
        Me.Label192.Text = "نوع الحسم"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.RadioButton65)
        Me.Panel36.Controls.Add(Me.RadioButton66)
        Me.Panel36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel36.Location = New System.Drawing.Point(36, 367)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(238, 39)
        Me.Panel36.TabIndex = 156
        '
        'RadioButton65
        '
        Me.RadioButton65.AutoSize = True
        Me.RadioButton65.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton65.Location = New System.Drawing.Point(11, 4)
        Me.RadioButton65.Name = "RadioButton65"
        Me.RadioButton65.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton65.Size = New System.Drawing.Size(108, 23)
        Me.RadioButton65.TabIndex = 142
        Me.RadioButton65.Text = "اللغة الأنكليزية"
        Me.RadioButton65.UseVisualStyleBackColor = True
        '
        'RadioButton66
        '
        Me.RadioButton66.AutoSize = True
        Me.RadioButton66.Checked = True
        Me.RadioButton66.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton66.Location = New System.Drawing.Point(130, 4)
        Me.RadioButton66.Name = "RadioButton66"
        Me.RadioButton66.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton66.Size = New System.Drawing.Size(95, 23)
        Me.RadioButton66.TabIndex = 141
        Me.RadioButton66.TabStop = True
        Me.RadioButton66.Text = "اللغة العربية"
        Me.RadioButton66.UseVisualStyleBackColor = True
        '
        'Panel37
        '
        Me.Panel37.Controls.Add(Me.RadioButton67)
        Me.Panel37.Controls.Add(Me.RadioButton68)
        Me.Panel37.Controls.Add(Me.RadioButton69)
        Me.Panel37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel37.Location = New System.Drawing.Point(36, 406)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(237, 37)
        Me.Panel37.TabIndex = 157
        '
        'RadioButton67
        '
        Me.RadioButton67.AutoSize = True
        Me.RadioButton67.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton67.Location = New System.Drawing.Point(7, 2)
        Me.RadioButton67.Name = "RadioButton67"
        Me.RadioButton67.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton67.Size = New System.Drawing.Size(59, 23)
        Me.RadioButton67.TabIndex = 145
        Me.RadioButton67.Text = "تقسيم"
        Me.RadioButton67.UseVisualStyleBackColor = True
        '
        'RadioButton68
        '
        Me.RadioButton68.AutoSize = True
        Me.RadioButton68.Checked = True
        Me.RadioButton68.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton68.Location = New System.Drawing.Point(169, 2)
        Me.RadioButton68.Name = "RadioButton68"
        Me.RadioButton68.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton68.Size = New System.Drawing.Size(51, 23)
        Me.RadioButton68.TabIndex = 143
        Me.RadioButton68.TabStop = True
        Me.RadioButton68.Text = "قيمة"
        Me.RadioButton68.UseVisualStyleBackColor = True
        '
        'RadioButton69
        '
        Me.RadioButton69.AutoSize = True
        Me.RadioButton69.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton69.Location = New System.Drawing.Point(87, 2)
        Me.RadioButton69.Name = "RadioButton69"
        Me.RadioButton69.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton69.Size = New System.Drawing.Size(58, 23)
        Me.RadioButton69.TabIndex = 144
        Me.RadioButton69.Text = "ضرب"
        Me.RadioButton69.UseVisualStyleBackColor = True
        '
        'CheckBox202
        '
        Me.CheckBox202.AutoSize = True
        Me.CheckBox202.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox202.Location = New System.Drawing.Point(115, 88)
        Me.CheckBox202.Name = "CheckBox202"
        Me.CheckBox202.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox202.Size = New System.Drawing.Size(142, 20)
        Me.CheckBox202.TabIndex = 149
        Me.CheckBox202.Text = "حفظ رقم المستند مع البيان"
        '
        'CheckBox203
        '
        Me.CheckBox203.AutoSize = True
        Me.CheckBox203.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox203.Location = New System.Drawing.Point(143, 109)
        Me.CheckBox203.Name = "CheckBox203"
        Me.CheckBox203.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox203.Size = New System.Drawing.Size(114, 20)
        Me.CheckBox203.TabIndex = 146
        Me.CheckBox203.Text = "إظهار رسائل التنبيه"
        '
        'Label193
        '
        Me.Label193.BackColor = System.Drawing.Color.Lavender
        Me.Label193.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label193.ForeColor = System.Drawing.Color.Red
        Me.Label193.Location = New System.Drawing.Point(390, 5)
        Me.Label193.Name = "Label193"
        Me.Label193.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label193.Size = New System.Drawing.Size(255, 27)
        Me.Label193.TabIndex = 169
        Me.Label193.Text = "خيارات الإظهار"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.CheckBox204)
        Me.TabPage18.Controls.Add(Me.Panel38)
        Me.TabPage18.Controls.Add(Me.Label194)
        Me.TabPage18.Controls.Add(Me.TextBox165)
        Me.TabPage18.Controls.Add(Me.CheckBox205)
        Me.TabPage18.Controls.Add(Me.Label195)
        Me.TabPage18.Controls.Add(Me.CheckBox206)
        Me.TabPage18.Controls.Add(Me.TextBox166)
        Me.TabPage18.Controls.Add(Me.CheckBox207)
        Me.TabPage18.Controls.Add(Me.CheckBox208)
        Me.TabPage18.Controls.Add(Me.CheckBox209)
        Me.TabPage18.Controls.Add(Me.CheckBox210)
        Me.TabPage18.Controls.Add(Me.CheckBox211)
        Me.TabPage18.Controls.Add(Me.CheckBox212)
        Me.TabPage18.Location = New System.Drawing.Point(4, 28)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(665, 484)
        Me.TabPage18.TabIndex = 2
        Me.TabPage18.Text = "خيارات طباعة الفاتورة"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'CheckBox204
        '
        Me.CheckBox204.AutoSize = True
        Me.CheckBox204.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox204.Location = New System.Drawing.Point(361, 214)
        Me.CheckBox204.Name = "CheckBox204"
        Me.CheckBox204.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox204.Size = New System.Drawing.Size(173, 23)
        Me.CheckBox204.TabIndex = 199
        Me.CheckBox204.Text = "طباعةالفاتورة باللغة العربية"
        '
        'Panel38
        '
        Me.Panel38.Controls.Add(Me.RadioButton70)
        Me.Panel38.Controls.Add(Me.RadioButton71)
        Me.Panel38.Controls.Add(Me.RadioButton72)
        Me.Panel38.Controls.Add(Me.RadioButton73)
        Me.Panel38.Controls.Add(Me.RadioButton74)
        Me.Panel38.Controls.Add(Me.RadioButton75)
        Me.Panel38.Controls.Add(Me.GroupBox2)
        Me.Panel38.Location = New System.Drawing.Point(154, 267)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(356, 193)
        Me.Panel38.TabIndex = 175
        '
        'RadioButton70
        '
        Me.RadioButton70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton70.AutoSize = True
        Me.RadioButton70.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton70.Location = New System.Drawing.Point(128, 32)
        Me.RadioButton70.Name = "RadioButton70"
        Me.RadioButton70.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton70.Size = New System.Drawing.Size(219, 23)
        Me.RadioButton70.TabIndex = 176
        Me.RadioButton70.Text = "طباعة فاتورة دوت ماتركس مع الحفظ"
        Me.RadioButton70.UseVisualStyleBackColor = True
        '
        'RadioButton71
        '
        Me.RadioButton71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton71.AutoSize = True
        Me.RadioButton71.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton71.Location = New System.Drawing.Point(170, 58)
        Me.RadioButton71.Name = "RadioButton71"
        Me.RadioButton71.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton71.Size = New System.Drawing.Size(177, 23)
        Me.RadioButton71.TabIndex = 175
        Me.RadioButton71.Text = "طباعة فاتورة كبيرة مع الحفظ"
        Me.RadioButton71.UseVisualStyleBackColor = True
        '
        'RadioButton72
        '
        Me.RadioButton72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton72.AutoSize = True
        Me.RadioButton72.Checked = True
        Me.RadioButton72.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton72.Location = New System.Drawing.Point(176, 7)
        Me.RadioButton72.Name = "RadioButton72"
    End Sub

End Class
