Partial Class Form72
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.CheckBox128.TabIndex = 212
        Me.CheckBox128.Text = "استخدام باركود"
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(203, 281)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label28.Size = New System.Drawing.Size(61, 18)
        Me.Label28.TabIndex = 142
        Me.Label28.Text = "نوع الحسم"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabPage8.Controls.Add(Me.CheckBox129)
        Me.TabPage8.Controls.Add(Me.Panel27)
        Me.TabPage8.Controls.Add(Me.CheckBox131)
        Me.TabPage8.Controls.Add(Me.CheckBox132)
        Me.TabPage8.Controls.Add(Me.CheckBox133)
        Me.TabPage8.Controls.Add(Me.Label68)
        Me.TabPage8.Controls.Add(Me.CheckBox134)
        Me.TabPage8.Controls.Add(Me.TextBox76)
        Me.TabPage8.Controls.Add(Me.CheckBox135)
        Me.TabPage8.Location = New System.Drawing.Point(4, 28)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(665, 465)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "خيارات طباعة الفاتورة"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.CheckBox129.AutoSize = True
        Me.CheckBox129.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox129.Location = New System.Drawing.Point(192, 193)
        Me.CheckBox129.Name = "CheckBox129"
        Me.CheckBox129.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox129.Size = New System.Drawing.Size(137, 22)
        Me.CheckBox129.TabIndex = 84
        Me.CheckBox129.Text = "إظهار عمود المستودع"
        Me.Panel27.Controls.Add(Me.RadioButton47)
        Me.Panel27.Controls.Add(Me.RadioButton48)
        Me.Panel27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel27.Location = New System.Drawing.Point(185, 287)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(312, 77)
        Me.Panel27.TabIndex = 175
        Me.RadioButton47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton47.AutoSize = True
        Me.RadioButton47.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton47.Location = New System.Drawing.Point(99, 12)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton47.Size = New System.Drawing.Size(201, 23)
        Me.RadioButton47.TabIndex = 176
        Me.RadioButton47.Text = "عدم طباعة فاتورة كبيرة مع الحفظ"
        Me.RadioButton47.UseVisualStyleBackColor = True
        Me.RadioButton48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton48.AutoSize = True
        Me.RadioButton48.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton48.Location = New System.Drawing.Point(123, 41)
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton48.Size = New System.Drawing.Size(177, 23)
        Me.RadioButton48.TabIndex = 175
        Me.RadioButton48.Text = "طباعة فاتورة كبيرة مع الحفظ"
        Me.RadioButton48.UseVisualStyleBackColor = True
        Me.CheckBox131.AutoSize = True
        Me.CheckBox131.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox131.Location = New System.Drawing.Point(206, 165)
        Me.CheckBox131.Name = "CheckBox131"
        Me.CheckBox131.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox131.Size = New System.Drawing.Size(123, 22)
        Me.CheckBox131.TabIndex = 83
        Me.CheckBox131.Text = "إظهار عمود الوحدة"
        Me.CheckBox132.AutoSize = True
        Me.CheckBox132.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox132.Location = New System.Drawing.Point(220, 137)
        Me.CheckBox132.Name = "CheckBox132"
        Me.CheckBox132.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox132.Size = New System.Drawing.Size(109, 22)
        Me.CheckBox132.TabIndex = 80
        Me.CheckBox132.Text = "إظهار الحسميات"
        Me.CheckBox133.AutoSize = True
        Me.CheckBox133.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox133.Location = New System.Drawing.Point(364, 137)
        Me.CheckBox133.Name = "CheckBox133"
        Me.CheckBox133.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox133.Size = New System.Drawing.Size(127, 22)
        Me.CheckBox133.TabIndex = 81
        Me.CheckBox133.Text = "إظهار اسم المستخدم"
        Me.Label68.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(313, 57)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label68.Size = New System.Drawing.Size(69, 27)
        Me.Label68.TabIndex = 171
        Me.Label68.Text = "اسم الفاتورة"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CheckBox134.AutoSize = True
        Me.CheckBox134.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox134.Location = New System.Drawing.Point(335, 165)
        Me.CheckBox134.Name = "CheckBox134"
        Me.CheckBox134.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox134.Size = New System.Drawing.Size(156, 22)
        Me.CheckBox134.TabIndex = 78
        Me.CheckBox134.Text = "إظهار الرصيد بعد الفاتورة"
        Me.TextBox76.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox76.Location = New System.Drawing.Point(265, 95)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(167, 25)
        Me.TextBox76.TabIndex = 86
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CheckBox135.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox135.Location = New System.Drawing.Point(337, 194)
        Me.CheckBox135.Name = "CheckBox135"
        Me.CheckBox135.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox135.Size = New System.Drawing.Size(154, 27)
        Me.CheckBox135.TabIndex = 79
        Me.CheckBox135.Text = "إظهار تاريخ ووقت الطباعة"
        Me.TabPage9.Controls.Add(Me.ComboBox57)
        Me.TabPage9.Controls.Add(Me.Label229)
        Me.TabPage9.Controls.Add(Me.Label70)
        Me.TabPage9.Controls.Add(Me.TextBox77)
        Me.TabPage9.Controls.Add(Me.Label123)
        Me.TabPage9.Controls.Add(Me.ListBox36)
        Me.TabPage9.Controls.Add(Me.ComboBox28)
        Me.TabPage9.Controls.Add(Me.ComboBox29)
        Me.TabPage9.Controls.Add(Me.ComboBox30)
        Me.TabPage9.Controls.Add(Me.Label127)
        Me.TabPage9.Controls.Add(Me.ComboBox31)
        Me.TabPage9.Controls.Add(Me.Label134)
        Me.TabPage9.Controls.Add(Me.Label138)
        Me.TabPage9.Controls.Add(Me.Label141)
        Me.TabPage9.Location = New System.Drawing.Point(4, 28)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(665, 465)
        Me.TabPage9.TabIndex = 0
        Me.TabPage9.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.ComboBox57.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox57.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox57.FormattingEnabled = True
        Me.ComboBox57.Location = New System.Drawing.Point(384, 37)
        Me.ComboBox57.Name = "ComboBox57"
        Me.ComboBox57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox57.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox57.TabIndex = 237
        Me.Label229.AutoSize = True
        Me.Label229.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label229.ForeColor = System.Drawing.Color.Black
        Me.Label229.Location = New System.Drawing.Point(548, 41)
        Me.Label229.Name = "Label229"
        Me.Label229.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label229.Size = New System.Drawing.Size(90, 18)
        Me.Label229.TabIndex = 236
        Me.Label229.Text = "الفرع الافتراضي"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label70.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Image = CType(resources.GetObject("Label70.Image"), System.Drawing.Image)
        Me.Label70.Location = New System.Drawing.Point(7, 29)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label70.Size = New System.Drawing.Size(32, 32)
        Me.Label70.TabIndex = 235
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox77.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox77.Location = New System.Drawing.Point(45, 31)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox77.Size = New System.Drawing.Size(251, 25)
        Me.TextBox77.TabIndex = 233
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.Black
        Me.Label123.Location = New System.Drawing.Point(296, 36)
        Me.Label123.Name = "Label123"
        Me.Label123.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label123.Size = New System.Drawing.Size(59, 18)
        Me.Label123.TabIndex = 160
        Me.Label123.Text = "حـ النقدية "
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ListBox36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox36.ItemHeight = 18
        Me.ListBox36.Location = New System.Drawing.Point(9, 59)
        Me.ListBox36.Name = "ListBox36"
        Me.ListBox36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox36.Size = New System.Drawing.Size(289, 202)
        Me.ListBox36.TabIndex = 232
        Me.ListBox36.Visible = False
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Items.AddRange(New Object() {"آجل", "نقدي"})
        Me.ComboBox28.Location = New System.Drawing.Point(385, 133)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox28.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox28.TabIndex = 226
        Me.ComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Items.AddRange(New Object() {"مستهلك", "مفرق", "تصدير", "موزع", "1/2جملة", "جملة", "آخر بيع", "السعر الوسطي", "آخر شراء", "سعرآخر بيع للزبون", "سعر البونص"})
        Me.ComboBox29.Location = New System.Drawing.Point(385, 180)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox29.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox29.TabIndex = 217
        Me.ComboBox30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.Location = New System.Drawing.Point(385, 85)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox30.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox30.TabIndex = 223
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.Black
        Me.Label127.Location = New System.Drawing.Point(549, 231)
        Me.Label127.Name = "Label127"
        Me.Label127.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label127.Size = New System.Drawing.Size(93, 18)
        Me.Label127.TabIndex = 166
        Me.Label127.Text = "العملة الافتراضية"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComboBox31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox31.FormattingEnabled = True
        Me.ComboBox31.Location = New System.Drawing.Point(385, 227)
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox31.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox31.TabIndex = 167
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.Black
        Me.Label134.Location = New System.Drawing.Point(549, 89)
        Me.Label134.Name = "Label134"
        Me.Label134.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label134.Size = New System.Drawing.Size(110, 18)
        Me.Label134.TabIndex = 131
        Me.Label134.Text = "المستودع الأفتراضي"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.Black
        Me.Label138.Location = New System.Drawing.Point(549, 183)
        Me.Label138.Name = "Label138"
        Me.Label138.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label138.Size = New System.Drawing.Size(91, 18)
        Me.Label138.TabIndex = 136
        Me.Label138.Text = "السعر الأفتراضي"
        Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.ForeColor = System.Drawing.Color.Black
        Me.Label141.Location = New System.Drawing.Point(549, 138)
        Me.Label141.Name = "Label141"
        Me.Label141.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label141.Size = New System.Drawing.Size(66, 18)
        Me.Label141.TabIndex = 150
        Me.Label141.Text = "طريقة الدفع"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel28.Controls.Add(Me.TabControl4)
        Me.Panel28.Location = New System.Drawing.Point(5, 50)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(680, 524)
        Me.Panel28.TabIndex = 74
        Me.TabControl4.Controls.Add(Me.TabPage10)
        Me.TabControl4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl4.Location = New System.Drawing.Point(5, 9)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl4.RightToLeftLayout = True
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(673, 498)
        Me.TabControl4.TabIndex = 175
        Me.TabPage10.Controls.Add(Me.Label259)
        Me.TabPage10.Controls.Add(Me.CheckBox262)
        Me.TabPage10.Controls.Add(Me.Label230)
        Me.TabPage10.Controls.Add(Me.ComboBox58)
        Me.TabPage10.Controls.Add(Me.Label31)
        Me.TabPage10.Controls.Add(Me.CheckBox8)
        Me.TabPage10.Location = New System.Drawing.Point(4, 28)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(665, 466)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.Label259.BackColor = System.Drawing.Color.Lavender
        Me.Label259.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label259.ForeColor = System.Drawing.Color.Red
        Me.Label259.Location = New System.Drawing.Point(22, 15)
        Me.Label259.Name = "Label259"
        Me.Label259.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label259.Size = New System.Drawing.Size(306, 27)
        Me.Label259.TabIndex = 512
        Me.Label259.Text = "خيارات العمل"
        Me.Label259.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox262.AutoSize = True
        Me.CheckBox262.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox262.Location = New System.Drawing.Point(28, 98)
        Me.CheckBox262.Name = "CheckBox262"
        Me.CheckBox262.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox262.Size = New System.Drawing.Size(199, 22)
        Me.CheckBox262.TabIndex = 511
        Me.CheckBox262.Text = "صلاحية نقل المواد بالكمية المنتهية"
        Me.Label230.AutoSize = True
        Me.Label230.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label230.ForeColor = System.Drawing.Color.Black
        Me.Label230.Location = New System.Drawing.Point(227, 63)
        Me.Label230.Name = "Label230"
        Me.Label230.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label230.Size = New System.Drawing.Size(90, 18)
        Me.Label230.TabIndex = 509
        Me.Label230.Text = "الفرع الافتراضي"
        Me.Label230.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ComboBox58.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox58.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox58.FormattingEnabled = True
        Me.ComboBox58.Location = New System.Drawing.Point(63, 59)
        Me.ComboBox58.Name = "ComboBox58"
        Me.ComboBox58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox58.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox58.TabIndex = 510
        Me.Label31.BackColor = System.Drawing.Color.Lavender
        Me.Label31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(390, 14)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(255, 27)
        Me.Label31.TabIndex = 169
        Me.Label31.Text = "خيارات الإظهار"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(454, 57)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox8.Size = New System.Drawing.Size(184, 22)
        Me.CheckBox8.TabIndex = 198
        Me.CheckBox8.Text = "إظهار عمود اسم المادة بالاجنبي" & (Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Panel1.Controls.Add(Me.TabControl5)
        Me.Panel1.Location = New System.Drawing.Point(5, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 543)
        Me.Panel1.TabIndex = 75
        Me.TabControl5.Controls.Add(Me.TabPage11)
        Me.TabControl5.Controls.Add(Me.TabPage12)
        Me.TabControl5.Controls.Add(Me.TabPage35)
        Me.TabControl5.Controls.Add(Me.TabPage13)
        Me.TabControl5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl5.Location = New System.Drawing.Point(5, 5)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl5.RightToLeftLayout = True
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(673, 535)
        Me.TabControl5.TabIndex = 175
        Me.TabPage11.Controls.Add(Me.Panel56)
        Me.TabPage11.Controls.Add(Me.Panel55)
        Me.TabPage11.Controls.Add(Me.Panel53)
        Me.TabPage11.Controls.Add(Me.Panel51)
        Me.TabPage11.Controls.Add(Me.Panel50)
        Me.TabPage11.Controls.Add(Me.SwitchButton1)
        Me.TabPage11.Controls.Add(Me.Label260)
        Me.TabPage11.Controls.Add(Me.Button12)
        Me.TabPage11.Controls.Add(Me.Label244)
        Me.TabPage11.Controls.Add(Me.Label246)
        Me.TabPage11.Controls.Add(Me.Button11)
        Me.TabPage11.Controls.Add(Me.Label242)
        Me.TabPage11.Controls.Add(Me.Label243)
        Me.TabPage11.Controls.Add(Me.Panel46)
        Me.TabPage11.Controls.Add(Me.TextBox83)
        Me.TabPage11.Controls.Add(Me.TextBox84)
        Me.TabPage11.Controls.Add(Me.CheckBox2)
        Me.TabPage11.Controls.Add(Me.TextBox85)
        Me.TabPage11.Controls.Add(Me.TextBox86)
        Me.TabPage11.Controls.Add(Me.TextBox87)
        Me.TabPage11.Controls.Add(Me.CheckBox3)
        Me.TabPage11.Controls.Add(Me.CheckBox66)
        Me.TabPage11.Controls.Add(Me.TextBox88)
        Me.TabPage11.Controls.Add(Me.Label79)
        Me.TabPage11.Controls.Add(Me.TextBox89)
        Me.TabPage11.Controls.Add(Me.TextBox91)
        Me.TabPage11.Controls.Add(Me.TextBox93)
        Me.TabPage11.Controls.Add(Me.TextBox94)
        Me.TabPage11.Controls.Add(Me.TextBox95)
        Me.TabPage11.Controls.Add(Me.CheckBox68)
        Me.TabPage11.Controls.Add(Me.CheckBox69)
        Me.TabPage11.Controls.Add(Me.CheckBox70)
        Me.TabPage11.Controls.Add(Me.CheckBox79)
        Me.TabPage11.Controls.Add(Me.CheckBox80)
        Me.TabPage11.Controls.Add(Me.Button2)
        Me.TabPage11.Controls.Add(Me.Button105)
        Me.TabPage11.Controls.Add(Me.Label9)
        Me.TabPage11.Controls.Add(Me.TextBox3)
        Me.TabPage11.Controls.Add(Me.Label11)
        Me.TabPage11.Controls.Add(Me.Label13)
        Me.TabPage11.Controls.Add(Me.Button1)
        Me.TabPage11.Controls.Add(Me.Label14)
        Me.TabPage11.Controls.Add(Me.Label77)
        Me.TabPage11.Controls.Add(Me.Label78)
        Me.TabPage11.Controls.Add(Me.TextBox6)
        Me.TabPage11.Controls.Add(Me.TextBox24)
        Me.TabPage11.Controls.Add(Me.Label8)
        Me.TabPage11.Controls.Add(Me.TextBox2)
        Me.TabPage11.Controls.Add(Me.Label5)
        Me.TabPage11.Controls.Add(Me.Label6)
        Me.TabPage11.Controls.Add(Me.Button106)
        Me.TabPage11.Controls.Add(Me.Label4)
        Me.TabPage11.Controls.Add(Me.Label129)
        Me.TabPage11.Controls.Add(Me.Label126)
        Me.TabPage11.Controls.Add(Me.Label69)
        Me.TabPage11.Controls.Add(Me.TextBox90)
        Me.TabPage11.Controls.Add(Me.TextBox98)
        Me.TabPage11.Controls.Add(Me.Label125)
        Me.TabPage11.Location = New System.Drawing.Point(4, 28)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(665, 503)
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage11.UseVisualStyleBackColor = True
        Me.Panel56.Controls.Add(Me.CheckBox76)
        Me.Panel56.Controls.Add(Me.CheckBox18)
        Me.Panel56.Controls.Add(Me.CheckBox232)
        Me.Panel56.Controls.Add(Me.CheckBox161)
        Me.Panel56.Controls.Add(Me.CheckBox222)
        Me.Panel56.Controls.Add(Me.CheckBox48)
        Me.Panel56.Controls.Add(Me.CheckBox234)
        Me.Panel56.Controls.Add(Me.CheckBox269)
        Me.Panel56.Controls.Add(Me.CheckBox260)
        Me.Panel56.Controls.Add(Me.CheckBox261)
        Me.Panel56.Location = New System.Drawing.Point(7, 225)
        Me.Panel56.Name = "Panel56"
        Me.Panel56.Size = New System.Drawing.Size(374, 123)
        Me.Panel56.TabIndex = 1568
        Me.CheckBox76.AutoSize = True
        Me.CheckBox76.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox76.Location = New System.Drawing.Point(3, 96)
        Me.CheckBox76.Name = "CheckBox76"
        Me.CheckBox76.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox76.Size = New System.Drawing.Size(156, 20)
        Me.CheckBox76.TabIndex = 1567
        Me.CheckBox76.Text = "التحكم في افتراضيات الفاتورة"
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox18.Location = New System.Drawing.Point(158, 30)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox18.Size = New System.Drawing.Size(212, 20)
        Me.CheckBox18.TabIndex = 1566
        Me.CheckBox18.Text = "السماح للمستخدم بتجاوز الحد الادنى للسعر"
        Me.CheckBox232.AutoSize = True
        Me.CheckBox232.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox232.Location = New System.Drawing.Point(175, 9)
        Me.CheckBox232.Name = "CheckBox232"
        Me.CheckBox232.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox232.Size = New System.Drawing.Size(195, 20)
        Me.CheckBox232.TabIndex = 1550
        Me.CheckBox232.Text = "السماح للمستخدم البيع بالكمية المنتهية"
        Me.CheckBox161.AutoSize = True
        Me.CheckBox161.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox161.Location = New System.Drawing.Point(227, 51)
        Me.CheckBox161.Name = "CheckBox161"
        Me.CheckBox161.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox161.Size = New System.Drawing.Size(143, 20)
        Me.CheckBox161.TabIndex = 1013
        Me.CheckBox161.Text = "فتح فاتورة جديدة مع الحفظ"
        Me.CheckBox222.AutoSize = True
        Me.CheckBox222.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox222.Location = New System.Drawing.Point(18, 73)
        Me.CheckBox222.Name = "CheckBox222"
        Me.CheckBox222.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox222.Size = New System.Drawing.Size(141, 20)
        Me.CheckBox222.TabIndex = 1565
        Me.CheckBox222.Text = "اضافة اسم المندوب الزامي"
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox48.Location = New System.Drawing.Point(28, 9)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox48.Size = New System.Drawing.Size(131, 20)
        Me.CheckBox48.TabIndex = 1014
        Me.CheckBox48.Text = "استخدام نظام رقم الطلب"
        Me.CheckBox234.AutoSize = True
        Me.CheckBox234.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox234.Location = New System.Drawing.Point(49, 30)
        Me.CheckBox234.Name = "CheckBox234"
        Me.CheckBox234.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox234.Size = New System.Drawing.Size(110, 20)
        Me.CheckBox234.TabIndex = 1557
        Me.CheckBox234.Text = "اظهار صورة الطلب"
        Me.CheckBox269.AutoSize = True
        Me.CheckBox269.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox269.Location = New System.Drawing.Point(169, 95)
        Me.CheckBox269.Name = "CheckBox269"
        Me.CheckBox269.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox269.Size = New System.Drawing.Size(201, 20)
        Me.CheckBox269.TabIndex = 1564
        Me.CheckBox269.Text = "تجميع كميات المواد في الاسطر المشابهة"
        Me.CheckBox260.AutoSize = True
        Me.CheckBox260.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox260.Location = New System.Drawing.Point(42, 51)
        Me.CheckBox260.Name = "CheckBox260"
        Me.CheckBox260.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox260.Size = New System.Drawing.Size(117, 20)
        Me.CheckBox260.TabIndex = 1558
        Me.CheckBox260.Text = "طباعة فاتورة للكابتن"
        Me.CheckBox261.AutoSize = True
        Me.CheckBox261.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox261.Location = New System.Drawing.Point(203, 73)
        Me.CheckBox261.Name = "CheckBox261"
        Me.CheckBox261.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox261.Size = New System.Drawing.Size(167, 20)
        Me.CheckBox261.TabIndex = 1559
        Me.CheckBox261.Text = "طباعة نسخة اضافية من الفاتورة"
        Me.Panel55.Controls.Add(Me.Label266)
        Me.Panel55.Controls.Add(Me.TextBox243)
        Me.Panel55.Controls.Add(Me.RadioButton121)
        Me.Panel55.Controls.Add(Me.RadioButton122)
        Me.Panel55.Controls.Add(Me.RadioButton123)
        Me.Panel55.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Panel55.Location = New System.Drawing.Point(354, 377)
        Me.Panel55.Name = "Panel55"
        Me.Panel55.Size = New System.Drawing.Size(304, 29)
        Me.Panel55.TabIndex = 1567
        Me.Label266.AutoSize = True
        Me.Label266.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label266.ForeColor = System.Drawing.Color.Black
        Me.Label266.Location = New System.Drawing.Point(222, 6)
        Me.Label266.Name = "Label266"
        Me.Label266.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label266.Size = New System.Drawing.Size(75, 16)
        Me.Label266.TabIndex = 1566
        Me.Label266.Text = "الخصم المقطوع"
        Me.Label266.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox243.Location = New System.Drawing.Point(62, 3)
        Me.TextBox243.Name = "TextBox243"
        Me.TextBox243.Size = New System.Drawing.Size(43, 22)
        Me.TextBox243.TabIndex = 182
        Me.TextBox243.Text = "10"
        Me.TextBox243.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RadioButton121.AutoSize = True
        Me.RadioButton121.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton121.Location = New System.Drawing.Point(7, 4)
        Me.RadioButton121.Name = "RadioButton121"
        Me.RadioButton121.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton121.Size = New System.Drawing.Size(49, 20)
        Me.RadioButton121.TabIndex = 145
        Me.RadioButton121.Text = "اخفاء"
        Me.RadioButton121.UseVisualStyleBackColor = True
        Me.RadioButton122.AutoSize = True
        Me.RadioButton122.Checked = True
        Me.RadioButton122.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton122.Location = New System.Drawing.Point(162, 4)
        Me.RadioButton122.Name = "RadioButton122"
        Me.RadioButton122.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton122.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton122.TabIndex = 143
        Me.RadioButton122.TabStop = True
        Me.RadioButton122.Text = "مفتوح"
        Me.RadioButton122.UseVisualStyleBackColor = True
        Me.RadioButton123.AutoSize = True
        Me.RadioButton123.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton123.Location = New System.Drawing.Point(106, 4)
        Me.RadioButton123.Name = "RadioButton123"
        Me.RadioButton123.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton123.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton123.TabIndex = 144
        Me.RadioButton123.Text = "محدود"
        Me.RadioButton123.UseVisualStyleBackColor = True
        Me.Panel53.Controls.Add(Me.RadioButton117)
        Me.Panel53.Controls.Add(Me.Label147)
        Me.Panel53.Controls.Add(Me.RadioButton115)
        Me.Panel53.Controls.Add(Me.RadioButton116)
        Me.Panel53.Location = New System.Drawing.Point(387, 344)
        Me.Panel53.Name = "Panel53"
        Me.Panel53.Size = New System.Drawing.Size(271, 30)
        Me.Panel53.TabIndex = 1564
        Me.RadioButton117.AutoSize = True
        Me.RadioButton117.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton117.Location = New System.Drawing.Point(7, 5)
        Me.RadioButton117.Name = "RadioButton117"
        Me.RadioButton117.Size = New System.Drawing.Size(56, 20)
        Me.RadioButton117.TabIndex = 1557
        Me.RadioButton117.Text = "طاولات"
        Me.RadioButton117.UseVisualStyleBackColor = True
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label147.ForeColor = System.Drawing.Color.Black
        Me.Label147.Location = New System.Drawing.Point(206, 7)
        Me.Label147.Name = "Label147"
        Me.Label147.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label147.Size = New System.Drawing.Size(60, 16)
        Me.Label147.TabIndex = 1554
        Me.Label147.Text = "نافذة الدخول"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButton115.AutoSize = True
        Me.RadioButton115.Checked = True
        Me.RadioButton115.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton115.Location = New System.Drawing.Point(154, 5)
        Me.RadioButton115.Name = "RadioButton115"
        Me.RadioButton115.Size = New System.Drawing.Size(47, 20)
        Me.RadioButton115.TabIndex = 1555
        Me.RadioButton115.TabStop = True
        Me.RadioButton115.Text = "بدون"
        Me.RadioButton115.UseVisualStyleBackColor = True
        Me.RadioButton116.AutoSize = True
        Me.RadioButton116.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton116.Location = New System.Drawing.Point(65, 5)
        Me.RadioButton116.Name = "RadioButton116"
        Me.RadioButton116.Size = New System.Drawing.Size(85, 20)
        Me.RadioButton116.TabIndex = 1556
        Me.RadioButton116.Text = "بطاقة عضوية"
        Me.RadioButton116.UseVisualStyleBackColor = True
        Me.Panel51.Controls.Add(Me.Label247)
        Me.Panel51.Controls.Add(Me.RadioButton101)
        Me.Panel51.Controls.Add(Me.RadioButton100)
        Me.Panel51.Location = New System.Drawing.Point(387, 312)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(271, 30)
        Me.Panel51.TabIndex = 1563
        Me.Label247.AutoSize = True
        Me.Label247.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label247.ForeColor = System.Drawing.Color.Black
        Me.Label247.Location = New System.Drawing.Point(153, 6)
        Me.Label247.Name = "Label247"
        Me.Label247.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label247.Size = New System.Drawing.Size(110, 16)
        Me.Label247.TabIndex = 1554
        Me.Label247.Text = "ترتيب ازرار نقطة البيع"
        Me.Label247.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButton101.AutoSize = True
        Me.RadioButton101.Checked = True
        Me.RadioButton101.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton101.Location = New System.Drawing.Point(78, 4)
        Me.RadioButton101.Name = "RadioButton101"
        Me.RadioButton101.Size = New System.Drawing.Size(62, 20)
        Me.RadioButton101.TabIndex = 1555
        Me.RadioButton101.TabStop = True
        Me.RadioButton101.Text = "بالاحرف"
        Me.RadioButton101.UseVisualStyleBackColor = True
        Me.RadioButton100.AutoSize = True
        Me.RadioButton100.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton100.Location = New System.Drawing.Point(3, 4)
        Me.RadioButton100.Name = "RadioButton100"
        Me.RadioButton100.Size = New System.Drawing.Size(73, 20)
        Me.RadioButton100.TabIndex = 1556
        Me.RadioButton100.Text = "برمز المادة"
        Me.RadioButton100.UseVisualStyleBackColor = True
        Me.Panel50.Controls.Add(Me.RadioButton23)
        Me.Panel50.Controls.Add(Me.Label80)
        Me.Panel50.Controls.Add(Me.RadioButton21)
        Me.Panel50.Controls.Add(Me.RadioButton22)
        Me.Panel50.Location = New System.Drawing.Point(387, 278)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(271, 31)
        Me.Panel50.TabIndex = 1562
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton23.Location = New System.Drawing.Point(17, 5)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(51, 20)
        Me.RadioButton23.TabIndex = 1012
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Text = "تقسيم"
        Me.RadioButton23.UseVisualStyleBackColor = True
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(202, 7)
        Me.Label80.Name = "Label80"
        Me.Label80.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label80.Size = New System.Drawing.Size(57, 16)
        Me.Label80.TabIndex = 1009
        Me.Label80.Text = "نوع الخصم"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Checked = True
        Me.RadioButton21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton21.Location = New System.Drawing.Point(141, 5)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(54, 20)
        Me.RadioButton21.TabIndex = 1010
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "بالقيمة"
        Me.RadioButton21.UseVisualStyleBackColor = True
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton22.Location = New System.Drawing.Point(81, 5)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(50, 20)
        Me.RadioButton22.TabIndex = 1011
        Me.RadioButton22.Text = "ضرب"
        Me.RadioButton22.UseVisualStyleBackColor = True
        Me.SwitchButton1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchButton1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SwitchButton1.Location = New System.Drawing.Point(262, 6)
        Me.SwitchButton1.Name = "SwitchButton1"
        Me.SwitchButton1.OffText = "اسواق"
        Me.SwitchButton1.OnText = "مطاعم"
        Me.SwitchButton1.Size = New System.Drawing.Size(148, 22)
        Me.SwitchButton1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SwitchButton1.SwitchWidth = 20
        Me.SwitchButton1.TabIndex = 1561
        Me.Label260.AutoSize = True
        Me.Label260.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label260.ForeColor = System.Drawing.Color.Black
        Me.Label260.Location = New System.Drawing.Point(422, 9)
        Me.Label260.Name = "Label260"
        Me.Label260.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label260.Size = New System.Drawing.Size(73, 16)
        Me.Label260.TabIndex = 1560
        Me.Label260.Text = "نوع نقطة البيع"
        Me.Label260.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.AutoSize = True
        Me.Button12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button12.Location = New System.Drawing.Point(205, 420)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(143, 29)
        Me.Button12.TabIndex = 1552
        Me.Button12.Text = "اختيار طابعة فاتورة التسليم"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Label244.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label244.BackColor = System.Drawing.Color.White
        Me.Label244.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label244.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label244.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label244.Location = New System.Drawing.Point(7, 451)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(340, 27)
        Me.Label244.TabIndex = 1551
        Me.Label244.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label246.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label246.BackColor = System.Drawing.Color.Transparent
        Me.Label246.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label246.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label246.Image = CType(resources.GetObject("Label246.Image"), System.Drawing.Image)
        Me.Label246.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label246.Location = New System.Drawing.Point(8, 415)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(33, 35)
        Me.Label246.TabIndex = 1553
        Me.Label246.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button11.AutoSize = True
        Me.Button11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button11.Location = New System.Drawing.Point(234, 357)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(117, 29)
        Me.Button11.TabIndex = 1548
        Me.Button11.Text = "اختيار طابعة الكاشير"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Label242.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label242.BackColor = System.Drawing.Color.White
        Me.Label242.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label242.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label242.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label242.Location = New System.Drawing.Point(10, 388)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(340, 27)
        Me.Label242.TabIndex = 1546
        Me.Label242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label243.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label243.BackColor = System.Drawing.Color.Transparent
        Me.Label243.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label243.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label243.Image = CType(resources.GetObject("Label243.Image"), System.Drawing.Image)
        Me.Label243.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label243.Location = New System.Drawing.Point(11, 351)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(33, 35)
        Me.Label243.TabIndex = 1549
        Me.Label243.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Panel46.Controls.Add(Me.RadioButton99)
        Me.Panel46.Controls.Add(Me.RadioButton91)
        Me.Panel46.Controls.Add(Me.RadioButton90)
        Me.Panel46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel46.Location = New System.Drawing.Point(405, 408)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(253, 71)
        Me.Panel46.TabIndex = 1015
        Me.RadioButton99.AutoSize = True
        Me.RadioButton99.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton99.Location = New System.Drawing.Point(65, 46)
        Me.RadioButton99.Name = "RadioButton99"
        Me.RadioButton99.Size = New System.Drawing.Size(177, 20)
        Me.RadioButton99.TabIndex = 1013
        Me.RadioButton99.Text = "استخدام الميزان الالكتروني بالسعر"
        Me.RadioButton99.UseVisualStyleBackColor = True
        Me.RadioButton91.AutoSize = True
        Me.RadioButton91.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton91.Location = New System.Drawing.Point(65, 25)
        Me.RadioButton91.Name = "RadioButton91"
        Me.RadioButton91.Size = New System.Drawing.Size(177, 20)
        Me.RadioButton91.TabIndex = 1012
        Me.RadioButton91.Text = "استخدام الميزان الالكتروني بالكمية"
        Me.RadioButton91.UseVisualStyleBackColor = True
        Me.RadioButton90.AutoSize = True
        Me.RadioButton90.Checked = True
        Me.RadioButton90.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton90.Location = New System.Drawing.Point(78, 5)
        Me.RadioButton90.Name = "RadioButton90"
        Me.RadioButton90.Size = New System.Drawing.Size(164, 20)
        Me.RadioButton90.TabIndex = 1011
        Me.RadioButton90.TabStop = True
        Me.RadioButton90.Text = "عدم استخدام الميزان الالكتروني"
        Me.RadioButton90.UseVisualStyleBackColor = True
        Me.TextBox83.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox83.Location = New System.Drawing.Point(462, 180)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(88, 22)
        Me.TextBox83.TabIndex = 1008
        Me.TextBox83.Text = "اللون"
        Me.TextBox84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox84.Location = New System.Drawing.Point(412, 180)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(46, 22)
        Me.TextBox84.TabIndex = 1007
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox2.Location = New System.Drawing.Point(554, 179)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox2.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox2.TabIndex = 1006
        Me.CheckBox2.Text = "إظهار عمود "
        Me.TextBox85.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox85.Location = New System.Drawing.Point(412, 255)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(46, 22)
        Me.TextBox85.TabIndex = 1005
        Me.TextBox86.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox86.Location = New System.Drawing.Point(462, 154)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(88, 22)
        Me.TextBox86.TabIndex = 1004
        Me.TextBox86.Text = "القياس"
        Me.TextBox87.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox87.Location = New System.Drawing.Point(462, 129)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(88, 22)
        Me.TextBox87.TabIndex = 1003
        Me.TextBox87.Text = "البيـان"
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox3.Location = New System.Drawing.Point(515, 255)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox3.Size = New System.Drawing.Size(121, 20)
        Me.CheckBox3.TabIndex = 1002
        Me.CheckBox3.Text = "إظهار عمود الصلاحية"
        Me.CheckBox66.AutoSize = True
        Me.CheckBox66.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox66.Location = New System.Drawing.Point(512, 104)
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox66.Size = New System.Drawing.Size(124, 20)
        Me.CheckBox66.TabIndex = 1001
        Me.CheckBox66.Text = "إظهار عمود اسم المادة"
        Me.TextBox88.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox88.Location = New System.Drawing.Point(412, 104)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(46, 22)
        Me.TextBox88.TabIndex = 1000
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(406, 60)
        Me.Label79.Name = "Label79"
        Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label79.Size = New System.Drawing.Size(65, 16)
        Me.Label79.TabIndex = 999
        Me.Label79.Text = "عرض العمود"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox89.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox89.Location = New System.Drawing.Point(412, 230)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(46, 22)
        Me.TextBox89.TabIndex = 998
        Me.TextBox91.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox91.Location = New System.Drawing.Point(412, 205)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(46, 22)
        Me.TextBox91.TabIndex = 997
        Me.TextBox93.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox93.Location = New System.Drawing.Point(412, 154)
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(46, 22)
        Me.TextBox93.TabIndex = 995
        Me.TextBox94.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox94.Location = New System.Drawing.Point(412, 129)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(46, 22)
        Me.TextBox94.TabIndex = 994
        Me.TextBox95.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox95.Location = New System.Drawing.Point(412, 79)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(46, 22)
        Me.TextBox95.TabIndex = 993
        Me.CheckBox68.AutoSize = True
        Me.CheckBox68.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox68.Location = New System.Drawing.Point(511, 79)
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox68.Size = New System.Drawing.Size(125, 20)
        Me.CheckBox68.TabIndex = 992
        Me.CheckBox68.Text = "إظهار عمود رمز المادة"
        Me.CheckBox69.AutoSize = True
        Me.CheckBox69.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox69.Location = New System.Drawing.Point(527, 205)
        Me.CheckBox69.Name = "CheckBox69"
        Me.CheckBox69.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox69.Size = New System.Drawing.Size(109, 20)
        Me.CheckBox69.TabIndex = 991
        Me.CheckBox69.Text = "إظهار عمود الوحدة"
        Me.CheckBox70.AutoSize = True
        Me.CheckBox70.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox70.Location = New System.Drawing.Point(526, 230)
        Me.CheckBox70.Name = "CheckBox70"
        Me.CheckBox70.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox70.Size = New System.Drawing.Size(110, 20)
        Me.CheckBox70.TabIndex = 990
        Me.CheckBox70.Text = "إظهار عمود الخصم"
        Me.CheckBox79.AutoSize = True
        Me.CheckBox79.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox79.Location = New System.Drawing.Point(554, 153)
        Me.CheckBox79.Name = "CheckBox79"
        Me.CheckBox79.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox79.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox79.TabIndex = 988
        Me.CheckBox79.Text = "إظهار عمود "
        Me.CheckBox80.AutoSize = True
        Me.CheckBox80.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox80.Location = New System.Drawing.Point(554, 128)
        Me.CheckBox80.Name = "CheckBox80"
        Me.CheckBox80.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox80.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox80.TabIndex = 987
        Me.CheckBox80.Text = "إظهار عمود "
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button2.Location = New System.Drawing.Point(13, 186)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 29)
        Me.Button2.TabIndex = 986
        Me.Button2.Text = "B"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button105.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button105.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button105.Location = New System.Drawing.Point(13, 108)
        Me.Button105.Name = "Button105"
        Me.Button105.Size = New System.Drawing.Size(25, 29)
        Me.Button105.TabIndex = 985
        Me.Button105.Text = "B"
        Me.Button105.UseVisualStyleBackColor = True
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
    End Sub

End Class
