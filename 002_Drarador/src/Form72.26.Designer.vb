Partial Class Form72
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.ListBox22.Location = New System.Drawing.Point(8, 177)
        Me.ListBox22.Name = "ListBox22"
        Me.ListBox22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox22.Size = New System.Drawing.Size(287, 166)
        Me.ListBox22.TabIndex = 158
        Me.ListBox22.Visible = False
        '
        'ListBox23
        '
        Me.ListBox23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox23.ItemHeight = 18
        Me.ListBox23.Location = New System.Drawing.Point(9, 218)
        Me.ListBox23.Name = "ListBox23"
        Me.ListBox23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox23.Size = New System.Drawing.Size(287, 166)
        Me.ListBox23.TabIndex = 162
        Me.ListBox23.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox4.ItemHeight = 18
        Me.ListBox4.Location = New System.Drawing.Point(8, 262)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox4.Size = New System.Drawing.Size(287, 166)
        Me.ListBox4.TabIndex = 512
        Me.ListBox4.Visible = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.CheckBox54)
        Me.Panel7.Controls.Add(Me.CheckBox63)
        Me.Panel7.Controls.Add(Me.ListBox2)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.TextBox1)
        Me.Panel7.Controls.Add(Me.ListBox28)
        Me.Panel7.Controls.Add(Me.Label18)
        Me.Panel7.Controls.Add(Me.TextBox26)
        Me.Panel7.Controls.Add(Me.Label81)
        Me.Panel7.Controls.Add(Me.ListBox29)
        Me.Panel7.Controls.Add(Me.Label85)
        Me.Panel7.Controls.Add(Me.TextBox27)
        Me.Panel7.Controls.Add(Me.ComboBox4)
        Me.Panel7.Controls.Add(Me.Label86)
        Me.Panel7.Controls.Add(Me.CheckBox67)
        Me.Panel7.Controls.Add(Me.ComboBox7)
        Me.Panel7.Controls.Add(Me.CheckBox75)
        Me.Panel7.Controls.Add(Me.CheckBox82)
        Me.Panel7.Controls.Add(Me.GroupBox7)
        Me.Panel7.Controls.Add(Me.ComboBox20)
        Me.Panel7.Controls.Add(Me.Label89)
        Me.Panel7.Controls.Add(Me.TextBox28)
        Me.Panel7.Controls.Add(Me.Label90)
        Me.Panel7.Controls.Add(Me.Label91)
        Me.Panel7.Controls.Add(Me.Label92)
        Me.Panel7.Controls.Add(Me.CheckBox94)
        Me.Panel7.Controls.Add(Me.CheckBox95)
        Me.Panel7.Controls.Add(Me.TextBox29)
        Me.Panel7.Controls.Add(Me.Label93)
        Me.Panel7.Controls.Add(Me.ListBox30)
        Me.Panel7.Controls.Add(Me.Label94)
        Me.Panel7.Controls.Add(Me.Label95)
        Me.Panel7.Controls.Add(Me.ListBox31)
        Me.Panel7.Controls.Add(Me.Label96)
        Me.Panel7.Location = New System.Drawing.Point(5, 50)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(680, 524)
        Me.Panel7.TabIndex = 67
        '
        'CheckBox54
        '
        Me.CheckBox54.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox54.Location = New System.Drawing.Point(530, 310)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox54.Size = New System.Drawing.Size(140, 27)
        Me.CheckBox54.TabIndex = 205
        Me.CheckBox54.Text = "التحقق من كميات المواد"
        '
        'CheckBox63
        '
        Me.CheckBox63.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox63.Location = New System.Drawing.Point(368, 280)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox63.Size = New System.Drawing.Size(140, 27)
        Me.CheckBox63.TabIndex = 204
        Me.CheckBox63.Text = "إظهار نسبة الحسم"
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.ItemHeight = 18
        Me.ListBox2.Location = New System.Drawing.Point(8, 217)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox2.Size = New System.Drawing.Size(271, 166)
        Me.ListBox2.TabIndex = 200
        Me.ListBox2.Visible = False
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(6, 183)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(32, 32)
        Me.Label3.TabIndex = 203
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(38, 183)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox1.Size = New System.Drawing.Size(241, 25)
        Me.TextBox1.TabIndex = 201
        '
        'ListBox28
        '
        Me.ListBox28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox28.ItemHeight = 18
        Me.ListBox28.Location = New System.Drawing.Point(8, 174)
        Me.ListBox28.Name = "ListBox28"
        Me.ListBox28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox28.Size = New System.Drawing.Size(271, 166)
        Me.ListBox28.TabIndex = 196
        Me.ListBox28.Visible = False
        '
        'Label18
        '
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label18.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.Location = New System.Drawing.Point(6, 140)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(32, 32)
        Me.Label18.TabIndex = 199
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox26
        '
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox26.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(38, 140)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox26.Size = New System.Drawing.Size(241, 25)
        Me.TextBox26.TabIndex = 197
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(282, 145)
        Me.Label81.Name = "Label81"
        Me.Label81.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label81.Size = New System.Drawing.Size(92, 18)
        Me.Label81.TabIndex = 198
        Me.Label81.Text = "حساب الصندوق "
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox29
        '
        Me.ListBox29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox29.ItemHeight = 18
        Me.ListBox29.Location = New System.Drawing.Point(8, 130)
        Me.ListBox29.Name = "ListBox29"
        Me.ListBox29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox29.Size = New System.Drawing.Size(271, 166)
        Me.ListBox29.TabIndex = 179
        Me.ListBox29.Visible = False
        '
        'Label85
        '
        Me.Label85.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label85.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Image = CType(resources.GetObject("Label85.Image"), System.Drawing.Image)
        Me.Label85.Location = New System.Drawing.Point(6, 96)
        Me.Label85.Name = "Label85"
        Me.Label85.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label85.Size = New System.Drawing.Size(32, 32)
        Me.Label85.TabIndex = 193
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox27
        '
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(38, 96)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox27.Size = New System.Drawing.Size(241, 25)
        Me.TextBox27.TabIndex = 191
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"آجل", "نقدي"})
        Me.ComboBox4.Location = New System.Drawing.Point(396, 57)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox4.Size = New System.Drawing.Size(168, 26)
        Me.ComboBox4.TabIndex = 190
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(566, 62)
        Me.Label86.Name = "Label86"
        Me.Label86.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label86.Size = New System.Drawing.Size(66, 18)
        Me.Label86.TabIndex = 189
        Me.Label86.Text = "طريقة الدفع"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox67
        '
        Me.CheckBox67.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox67.Location = New System.Drawing.Point(516, 254)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox67.Size = New System.Drawing.Size(154, 27)
        Me.CheckBox67.TabIndex = 188
        Me.CheckBox67.Text = "حفظ رقم الكشف مع البيان"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(396, 13)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox7.Size = New System.Drawing.Size(168, 26)
        Me.ComboBox7.TabIndex = 187
        '
        'CheckBox75
        '
        Me.CheckBox75.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox75.Location = New System.Drawing.Point(530, 281)
        Me.CheckBox75.Name = "CheckBox75"
        Me.CheckBox75.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox75.Size = New System.Drawing.Size(140, 27)
        Me.CheckBox75.TabIndex = 186
        Me.CheckBox75.Text = "طباعة الفاتورة مع الحفظ"
        '
        'CheckBox82
        '
        Me.CheckBox82.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox82.Location = New System.Drawing.Point(385, 227)
        Me.CheckBox82.Name = "CheckBox82"
        Me.CheckBox82.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox82.Size = New System.Drawing.Size(123, 27)
        Me.CheckBox82.TabIndex = 185
        Me.CheckBox82.Text = "إظهار رسائل التنبيه"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CheckBox86)
        Me.GroupBox7.Controls.Add(Me.CheckBox87)
        Me.GroupBox7.Controls.Add(Me.CheckBox88)
        Me.GroupBox7.Controls.Add(Me.CheckBox89)
        Me.GroupBox7.Controls.Add(Me.CheckBox90)
        Me.GroupBox7.Controls.Add(Me.CheckBox91)
        Me.GroupBox7.Controls.Add(Me.CheckBox92)
        Me.GroupBox7.Controls.Add(Me.CheckBox93)
        Me.GroupBox7.Controls.Add(Me.Panel21)
        Me.GroupBox7.Controls.Add(Me.Panel20)
        Me.GroupBox7.Controls.Add(Me.Label88)
        Me.GroupBox7.Controls.Add(Me.Label87)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 359)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox7.Size = New System.Drawing.Size(665, 143)
        Me.GroupBox7.TabIndex = 183
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " خيارات الطباعة"
        '
        'CheckBox86
        '
        Me.CheckBox86.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox86.Location = New System.Drawing.Point(391, 107)
        Me.CheckBox86.Name = "CheckBox86"
        Me.CheckBox86.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox86.Size = New System.Drawing.Size(113, 27)
        Me.CheckBox86.TabIndex = 85
        Me.CheckBox86.Text = "إظهار اسم المندوب"
        '
        'CheckBox87
        '
        Me.CheckBox87.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox87.Location = New System.Drawing.Point(372, 80)
        Me.CheckBox87.Name = "CheckBox87"
        Me.CheckBox87.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox87.Size = New System.Drawing.Size(132, 27)
        Me.CheckBox87.TabIndex = 84
        Me.CheckBox87.Text = "إظهار عمود المستودع"
        '
        'CheckBox88
        '
        Me.CheckBox88.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox88.Location = New System.Drawing.Point(378, 53)
        Me.CheckBox88.Name = "CheckBox88"
        Me.CheckBox88.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox88.Size = New System.Drawing.Size(126, 27)
        Me.CheckBox88.TabIndex = 83
        Me.CheckBox88.Text = "إظهار عمود الوحدة"
        '
        'CheckBox89
        '
        Me.CheckBox89.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox89.Location = New System.Drawing.Point(502, 107)
        Me.CheckBox89.Name = "CheckBox89"
        Me.CheckBox89.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox89.Size = New System.Drawing.Size(154, 27)
        Me.CheckBox89.TabIndex = 82
        Me.CheckBox89.Text = "إظهار عدد الأسطر والمواد"
        '
        'CheckBox90
        '
        Me.CheckBox90.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox90.Location = New System.Drawing.Point(537, 26)
        Me.CheckBox90.Name = "CheckBox90"
        Me.CheckBox90.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox90.Size = New System.Drawing.Size(119, 27)
        Me.CheckBox90.TabIndex = 81
        Me.CheckBox90.Text = "إظهار اسم المستخدم"
        '
        'CheckBox91
        '
        Me.CheckBox91.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox91.Location = New System.Drawing.Point(385, 26)
        Me.CheckBox91.Name = "CheckBox91"
        Me.CheckBox91.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox91.Size = New System.Drawing.Size(119, 27)
        Me.CheckBox91.TabIndex = 80
        Me.CheckBox91.Text = "إظهار عمود الحسم"
        '
        'CheckBox92
        '
        Me.CheckBox92.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox92.Location = New System.Drawing.Point(537, 79)
        Me.CheckBox92.Name = "CheckBox92"
        Me.CheckBox92.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox92.Size = New System.Drawing.Size(119, 27)
        Me.CheckBox92.TabIndex = 79
        Me.CheckBox92.Text = "إظهار طريقة الدفع"
        '
        'CheckBox93
        '
        Me.CheckBox93.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox93.Location = New System.Drawing.Point(510, 53)
        Me.CheckBox93.Name = "CheckBox93"
        Me.CheckBox93.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox93.Size = New System.Drawing.Size(146, 24)
        Me.CheckBox93.TabIndex = 78
        Me.CheckBox93.Text = "إظهار الرصيد بعد الفاتورة"
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.RadioButton31)
        Me.Panel21.Controls.Add(Me.RadioButton32)
        Me.Panel21.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel21.Location = New System.Drawing.Point(15, 48)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(217, 39)
        Me.Panel21.TabIndex = 194
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton31.Location = New System.Drawing.Point(1, 4)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton31.Size = New System.Drawing.Size(111, 33)
        Me.RadioButton31.TabIndex = 142
        Me.RadioButton31.Text = "اللغة الأنكليزية"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Checked = True
        Me.RadioButton32.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton32.Location = New System.Drawing.Point(117, 4)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton32.Size = New System.Drawing.Size(94, 33)
        Me.RadioButton32.TabIndex = 141
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.Text = "اللغة العربية"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.RadioButton28)
        Me.Panel20.Controls.Add(Me.RadioButton29)
        Me.Panel20.Controls.Add(Me.RadioButton30)
        Me.Panel20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel20.Location = New System.Drawing.Point(14, 92)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(218, 37)
        Me.Panel20.TabIndex = 195
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton28.Location = New System.Drawing.Point(5, 2)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton28.Size = New System.Drawing.Size(63, 33)
        Me.RadioButton28.TabIndex = 145
        Me.RadioButton28.Text = "تقسيم"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton29.Location = New System.Drawing.Point(159, 2)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton29.Size = New System.Drawing.Size(53, 33)
        Me.RadioButton29.TabIndex = 143
        Me.RadioButton29.Text = "قيمة"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton30.Location = New System.Drawing.Point(84, 2)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton30.Size = New System.Drawing.Size(61, 33)
        Me.RadioButton30.TabIndex = 144
        Me.RadioButton30.Text = "ضرب"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(231, 57)
        Me.Label88.Name = "Label88"
        Me.Label88.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label88.Size = New System.Drawing.Size(87, 18)
        Me.Label88.TabIndex = 182
        Me.Label88.Text = "اللغة الأفتراضية"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(231, 99)
        Me.Label87.Name = "Label87"
        Me.Label87.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label87.Size = New System.Drawing.Size(61, 18)
        Me.Label87.TabIndex = 184
        Me.Label87.Text = "نوع الحسم"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox20
        '
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Items.AddRange(New Object() {"مستهلك", "مفرق", "تصدير", "موزع", "1/2جملة", "جملة", "آخر بيع", "السعر الوسطي", "آخر شراء", "سعرآخر بيع للزبون", "سعر البونص"})
        Me.ComboBox20.Location = New System.Drawing.Point(396, 99)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox20.Size = New System.Drawing.Size(168, 26)
        Me.ComboBox20.TabIndex = 181
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(566, 104)
        Me.Label89.Name = "Label89"
        Me.Label89.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label89.Size = New System.Drawing.Size(91, 18)
        Me.Label89.TabIndex = 180
        Me.Label89.Text = "السعر الأفتراضي"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox28
        '
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(38, 10)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox28.Size = New System.Drawing.Size(241, 25)
        Me.TextBox28.TabIndex = 168
        '
        'Label90
        '
        Me.Label90.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label90.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Image = CType(resources.GetObject("Label90.Image"), System.Drawing.Image)
        Me.Label90.Location = New System.Drawing.Point(5, 8)
        Me.Label90.Name = "Label90"
        Me.Label90.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label90.Size = New System.Drawing.Size(32, 32)
        Me.Label90.TabIndex = 170
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Location = New System.Drawing.Point(282, 15)
        Me.Label91.Name = "Label91"
        Me.Label91.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label91.Size = New System.Drawing.Size(85, 18)
        Me.Label91.TabIndex = 169
        Me.Label91.Text = "حساب الطلبيات"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label92
        '
        Me.Label92.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label92.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Image = CType(resources.GetObject("Label92.Image"), System.Drawing.Image)
        Me.Label92.Location = New System.Drawing.Point(6, 52)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label92.Size = New System.Drawing.Size(32, 32)
        Me.Label92.TabIndex = 174
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox94
        '
        Me.CheckBox94.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox94.Location = New System.Drawing.Point(396, 254)
        Me.CheckBox94.Name = "CheckBox94"
        Me.CheckBox94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox94.Size = New System.Drawing.Size(112, 27)
        Me.CheckBox94.TabIndex = 177
        Me.CheckBox94.Text = "إظهار رقم الفاتورة"
        '
        'CheckBox95
        '
        Me.CheckBox95.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox95.Location = New System.Drawing.Point(502, 227)
        Me.CheckBox95.Name = "CheckBox95"
        Me.CheckBox95.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox95.Size = New System.Drawing.Size(168, 27)
        Me.CheckBox95.TabIndex = 176
        Me.CheckBox95.Text = "استخدام باركود"
        '
        'TextBox29
        '
        Me.TextBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(38, 52)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox29.Size = New System.Drawing.Size(241, 25)
        Me.TextBox29.TabIndex = 172
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(566, 17)
        Me.Label93.Name = "Label93"
        Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label93.Size = New System.Drawing.Size(110, 18)
        Me.Label93.TabIndex = 175
        Me.Label93.Text = "المستودع الأفتراضي"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox30
        '
        Me.ListBox30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox30.ItemHeight = 18
        Me.ListBox30.Location = New System.Drawing.Point(8, 85)
        Me.ListBox30.Name = "ListBox30"
        Me.ListBox30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox30.Size = New System.Drawing.Size(271, 166)
        Me.ListBox30.TabIndex = 171
        Me.ListBox30.Visible = False
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(282, 55)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label94.Size = New System.Drawing.Size(92, 18)
        Me.Label94.TabIndex = 173
        Me.Label94.Text = "حساب الحسميات"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(282, 100)
        Me.Label95.Name = "Label95"
        Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label95.Size = New System.Drawing.Size(114, 18)
        Me.Label95.TabIndex = 192
        Me.Label95.Text = "حساب مصاريف النقل"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox31
        '
        Me.ListBox31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox31.ItemHeight = 18
        Me.ListBox31.Location = New System.Drawing.Point(8, 43)
        Me.ListBox31.Name = "ListBox31"
        Me.ListBox31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox31.Size = New System.Drawing.Size(271, 166)
        Me.ListBox31.TabIndex = 178
        Me.ListBox31.Visible = False
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(282, 188)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label96.Size = New System.Drawing.Size(96, 18)
        Me.Label96.TabIndex = 202
        Me.Label96.Text = "حساب ذمم مبيعات"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.CheckBox98)
        Me.Panel8.Controls.Add(Me.CheckBox105)
        Me.Panel8.Controls.Add(Me.CheckBox190)
        Me.Panel8.Controls.Add(Me.Label52)
        Me.Panel8.Controls.Add(Me.ComboBox51)
        Me.Panel8.Controls.Add(Me.Label174)
        Me.Panel8.Controls.Add(Me.Panel29)
        Me.Panel8.Controls.Add(Me.Label171)
        Me.Panel8.Controls.Add(Me.ComboBox3)
        Me.Panel8.Controls.Add(Me.ComboBox21)
        Me.Panel8.Controls.Add(Me.Label101)
        Me.Panel8.Controls.Add(Me.ComboBox22)
        Me.Panel8.Controls.Add(Me.Label102)
        Me.Panel8.Controls.Add(Me.Label97)
        Me.Panel8.Controls.Add(Me.TextBox30)
        Me.Panel8.Controls.Add(Me.Label98)
        Me.Panel8.Controls.Add(Me.Label99)
        Me.Panel8.Controls.Add(Me.TextBox31)
        Me.Panel8.Controls.Add(Me.Label100)
        Me.Panel8.Controls.Add(Me.ListBox32)
        Me.Panel8.Controls.Add(Me.ListBox33)
        Me.Panel8.Location = New System.Drawing.Point(5, 50)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(680, 524)
        Me.Panel8.TabIndex = 68
        '
        'CheckBox98
        '
        Me.CheckBox98.AutoSize = True
        Me.CheckBox98.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox98.Location = New System.Drawing.Point(223, 439)
        Me.CheckBox98.Name = "CheckBox98"
        Me.CheckBox98.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox98.Size = New System.Drawing.Size(209, 20)
        Me.CheckBox98.TabIndex = 702
        Me.CheckBox98.Text = "السماح للمستخدم التصنيع بالكمية المنتهية"
        '
        'CheckBox105
        '
        Me.CheckBox105.AutoSize = True
        Me.CheckBox105.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox105.Location = New System.Drawing.Point(283, 391)
        Me.CheckBox105.Name = "CheckBox105"
        Me.CheckBox105.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox105.Size = New System.Drawing.Size(149, 20)
        Me.CheckBox105.TabIndex = 700
        Me.CheckBox105.Text = "تنبيه عند حدود كميات المواد"
        '
        'CheckBox190
        '
        Me.CheckBox190.AutoSize = True
        Me.CheckBox190.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox190.Location = New System.Drawing.Point(311, 415)
        Me.CheckBox190.Name = "CheckBox190"
        Me.CheckBox190.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox190.Size = New System.Drawing.Size(121, 20)
        Me.CheckBox190.TabIndex = 701
        Me.CheckBox190.Text = "التنبيه عند نفاذ الكمية"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(438, 42)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label52.Size = New System.Drawing.Size(90, 18)
        Me.Label52.TabIndex = 698
        Me.Label52.Text = "الفرع الافتراضي"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox51
        '
        Me.ComboBox51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox51.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox51.FormattingEnabled = True
        Me.ComboBox51.Location = New System.Drawing.Point(283, 38)
        Me.ComboBox51.Name = "ComboBox51"
        Me.ComboBox51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox51.Size = New System.Drawing.Size(150, 26)
        Me.ComboBox51.TabIndex = 699
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.ForeColor = System.Drawing.Color.Black
        Me.Label174.Location = New System.Drawing.Point(438, 350)
        Me.Label174.Name = "Label174"
        Me.Label174.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label174.Size = New System.Drawing.Size(63, 18)
        Me.Label174.TabIndex = 696
        Me.Label174.Text = "مركز الكلفة"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel29
        '
        Me.Panel29.Controls.Add(Me.RadioButton50)
        Me.Panel29.Controls.Add(Me.RadioButton51)
        Me.Panel29.Controls.Add(Me.RadioButton52)
        Me.Panel29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel29.Location = New System.Drawing.Point(228, 345)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(205, 28)
        Me.Panel29.TabIndex = 697
        '
        'RadioButton50
        '
        Me.RadioButton50.AutoSize = True
        Me.RadioButton50.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton50.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton50.Name = "RadioButton50"
        Me.RadioButton50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton50.Size = New System.Drawing.Size(56, 22)
        Me.RadioButton50.TabIndex = 145
        Me.RadioButton50.Text = "كلاهما"
        Me.RadioButton50.UseVisualStyleBackColor = True
        '
        'RadioButton51
        '
        Me.RadioButton51.AutoSize = True
        Me.RadioButton51.Checked = True
        Me.RadioButton51.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton51.Location = New System.Drawing.Point(152, 2)
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton51.Size = New System.Drawing.Size(49, 22)
        Me.RadioButton51.TabIndex = 143
        Me.RadioButton51.TabStop = True
        Me.RadioButton51.Text = "مدين"
        Me.RadioButton51.UseVisualStyleBackColor = True
        '
        'RadioButton52
        '
        Me.RadioButton52.AutoSize = True
        Me.RadioButton52.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton52.Location = New System.Drawing.Point(82, 2)
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton52.Size = New System.Drawing.Size(47, 22)
        Me.RadioButton52.TabIndex = 144
        Me.RadioButton52.Text = "دائن"
        Me.RadioButton52.UseVisualStyleBackColor = True
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.ForeColor = System.Drawing.Color.Black
        Me.Label171.Location = New System.Drawing.Point(438, 88)
        Me.Label171.Name = "Label171"
        Me.Label171.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label171.Size = New System.Drawing.Size(100, 18)
        Me.Label171.TabIndex = 694
        Me.Label171.Text = "المصنع الافتراضي"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(187, 84)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox3.Size = New System.Drawing.Size(246, 26)
        Me.ComboBox3.TabIndex = 695
        '
        'ComboBox21
        '
        Me.ComboBox21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox21.Location = New System.Drawing.Point(283, 247)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox21.Size = New System.Drawing.Size(150, 26)
        Me.ComboBox21.TabIndex = 684
        '
        'Label101
        '
        Me.Label101.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(438, 251)
        Me.Label101.Name = "Label101"
        Me.Label101.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label101.Size = New System.Drawing.Size(89, 18)
        Me.Label101.TabIndex = 693
        Me.Label101.Text = "مستودع الإخراج"
        '
        'ComboBox22
        '
        Me.ComboBox22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox22.Location = New System.Drawing.Point(283, 296)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox22.Size = New System.Drawing.Size(150, 26)
        Me.ComboBox22.TabIndex = 685
        '
        'Label102
        '
        Me.Label102.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(438, 300)
        Me.Label102.Name = "Label102"
        Me.Label102.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label102.Size = New System.Drawing.Size(86, 18)
        Me.Label102.TabIndex = 691
        Me.Label102.Text = "مستودع الإدخال"
        '
        'Label97
        '
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label97.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Image = CType(resources.GetObject("Label97.Image"), System.Drawing.Image)
        Me.Label97.Location = New System.Drawing.Point(151, 182)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label97.Size = New System.Drawing.Size(32, 32)
        Me.Label97.TabIndex = 687
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox30
        '
        Me.TextBox30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.Location = New System.Drawing.Point(187, 186)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(246, 25)
        Me.TextBox30.TabIndex = 683
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label98.Location = New System.Drawing.Point(438, 189)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label98.Size = New System.Drawing.Size(157, 18)
        Me.Label98.TabIndex = 686
        Me.Label98.Text = "حساب الادخال للمواد المصنعة"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label99
        '
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label99.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Image = CType(resources.GetObject("Label99.Image"), System.Drawing.Image)
        Me.Label99.Location = New System.Drawing.Point(150, 128)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label99.Size = New System.Drawing.Size(32, 32)
        Me.Label99.TabIndex = 684
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox31
        '
        Me.TextBox31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.Location = New System.Drawing.Point(187, 132)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(246, 25)
        Me.TextBox31.TabIndex = 682
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label100.Location = New System.Drawing.Point(438, 135)
        Me.Label100.Name = "Label100"
        Me.Label100.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label100.Size = New System.Drawing.Size(151, 18)
        Me.Label100.TabIndex = 683
        Me.Label100.Text = "حساب الاخراج للمواد الأولية"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox32
        '
        Me.ListBox32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox32.ItemHeight = 18
        Me.ListBox32.Location = New System.Drawing.Point(149, 216)
        Me.ListBox32.Name = "ListBox32"
        Me.ListBox32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox32.Size = New System.Drawing.Size(284, 220)
        Me.ListBox32.TabIndex = 689
        Me.ListBox32.Visible = False
        '
        'ListBox33
        '
        Me.ListBox33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox33.ItemHeight = 18
        Me.ListBox33.Location = New System.Drawing.Point(149, 161)
        Me.ListBox33.Name = "ListBox33"
        Me.ListBox33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox33.Size = New System.Drawing.Size(284, 220)
        Me.ListBox33.TabIndex = 688
        Me.ListBox33.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 611)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(998, 9)
        Me.ProgressBar1.TabIndex = 71
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.TabControl2)
        Me.Panel23.Location = New System.Drawing.Point(5, 50)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(680, 524)
        Me.Panel23.TabIndex = 72
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(5, 5)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl2.RightToLeftLayout = True
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(673, 515)
        Me.TabControl2.TabIndex = 175
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox217)
        Me.TabPage4.Controls.Add(Me.TextBox170)
        Me.TabPage4.Controls.Add(Me.TextBox111)
        Me.TabPage4.Controls.Add(Me.TextBox168)
        Me.TabPage4.Controls.Add(Me.CheckBox213)
        Me.TabPage4.Controls.Add(Me.TextBox101)
        Me.TabPage4.Controls.Add(Me.TextBox103)
        Me.TabPage4.Controls.Add(Me.CheckBox170)
        Me.TabPage4.Controls.Add(Me.TextBox34)
        Me.TabPage4.Controls.Add(Me.CheckBox97)
        Me.TabPage4.Controls.Add(Me.CheckBox228)
        Me.TabPage4.Controls.Add(Me.Label225)
        Me.TabPage4.Controls.Add(Me.Panel41)
        Me.TabPage4.Controls.Add(Me.TextBox167)
        Me.TabPage4.Controls.Add(Me.CheckBox200)
        Me.TabPage4.Controls.Add(Me.Label176)
        Me.TabPage4.Controls.Add(Me.CheckedListBox2)
        Me.TabPage4.Controls.Add(Me.CheckBox136)
        Me.TabPage4.Controls.Add(Me.TextBox78)
        Me.TabPage4.Controls.Add(Me.Label117)
        Me.TabPage4.Controls.Add(Me.CheckBox6)
        Me.TabPage4.Controls.Add(Me.TextBox49)
        Me.TabPage4.Controls.Add(Me.TextBox50)
        Me.TabPage4.Controls.Add(Me.TextBox51)
        Me.TabPage4.Controls.Add(Me.Panel13)
        Me.TabPage4.Controls.Add(Me.CheckBox44)
        Me.TabPage4.Controls.Add(Me.Panel14)
        Me.TabPage4.Controls.Add(Me.CheckBox71)
        Me.TabPage4.Controls.Add(Me.TextBox52)
        Me.TabPage4.Controls.Add(Me.Label115)
        Me.TabPage4.Controls.Add(Me.TextBox53)
        Me.TabPage4.Controls.Add(Me.TextBox54)
        Me.TabPage4.Controls.Add(Me.TextBox55)
        Me.TabPage4.Controls.Add(Me.TextBox56)
        Me.TabPage4.Controls.Add(Me.TextBox57)
        Me.TabPage4.Controls.Add(Me.TextBox58)
        Me.TabPage4.Controls.Add(Me.CheckBox9)
        Me.TabPage4.Controls.Add(Me.TextBox59)
        Me.TabPage4.Controls.Add(Me.CheckBox7)
        Me.TabPage4.Controls.Add(Me.TextBox60)
        Me.TabPage4.Controls.Add(Me.CheckBox110)
        Me.TabPage4.Controls.Add(Me.CheckBox111)
        Me.TabPage4.Controls.Add(Me.CheckBox112)
        Me.TabPage4.Controls.Add(Me.CheckBox113)
        Me.TabPage4.Controls.Add(Me.CheckBox114)
        Me.TabPage4.Controls.Add(Me.CheckBox115)
        Me.TabPage4.Controls.Add(Me.CheckBox116)
        Me.TabPage4.Controls.Add(Me.CheckBox117)
        Me.TabPage4.Controls.Add(Me.CheckBox118)
        Me.TabPage4.Controls.Add(Me.Label116)
        Me.TabPage4.Controls.Add(Me.Label118)
        Me.TabPage4.Controls.Add(Me.CheckBox73)
        Me.TabPage4.Controls.Add(Me.Label119)
        Me.TabPage4.Location = New System.Drawing.Point(4, 28)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(665, 483)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox217
        '
        Me.TextBox217.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.Location = New System.Drawing.Point(466, 103)
        Me.TextBox217.Name = "TextBox217"
        Me.TextBox217.Size = New System.Drawing.Size(88, 22)
        Me.TextBox217.TabIndex = 257
        Me.TextBox217.Text = "اسم المادة"
        '
        'TextBox170
        '
        Me.TextBox170.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox170.Location = New System.Drawing.Point(466, 78)
        Me.TextBox170.Name = "TextBox170"
        Me.TextBox170.Size = New System.Drawing.Size(88, 22)
        Me.TextBox170.TabIndex = 256
        Me.TextBox170.Text = "رمز المادة"
        '
        'TextBox111
        '
        Me.TextBox111.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox111.Location = New System.Drawing.Point(466, 253)
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(88, 22)
        Me.TextBox111.TabIndex = 255
        Me.TextBox111.Text = "الرقم التسلسلي"
        '
        'TextBox168
        '
        Me.TextBox168.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox168.Location = New System.Drawing.Point(404, 253)
        Me.TextBox168.Name = "TextBox168"
        Me.TextBox168.Size = New System.Drawing.Size(46, 22)
        Me.TextBox168.TabIndex = 254
        '
        'CheckBox213
        '
        Me.CheckBox213.AutoSize = True
        Me.CheckBox213.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox213.Location = New System.Drawing.Point(560, 254)
        Me.CheckBox213.Name = "CheckBox213"
        Me.CheckBox213.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox213.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox213.TabIndex = 253
        Me.CheckBox213.Text = "إظهار عمود "
        '
        'TextBox101
        '
        Me.TextBox101.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox101.Location = New System.Drawing.Point(466, 228)
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(88, 22)
        Me.TextBox101.TabIndex = 252
        Me.TextBox101.Text = "اللون"
        '
        'TextBox103
        '
        Me.TextBox103.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox103.Location = New System.Drawing.Point(404, 228)
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(46, 22)
        Me.TextBox103.TabIndex = 251
        '
        'CheckBox170
        '
        Me.CheckBox170.AutoSize = True
        Me.CheckBox170.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox170.Location = New System.Drawing.Point(560, 229)
        Me.CheckBox170.Name = "CheckBox170"
        Me.CheckBox170.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox170.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox170.TabIndex = 250
        Me.CheckBox170.Text = "إظهار عمود "
        '
        'TextBox34
        '
        Me.TextBox34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.Location = New System.Drawing.Point(404, 53)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(46, 22)
        Me.TextBox34.TabIndex = 249
        '
        'CheckBox97
        '
        Me.CheckBox97.AutoSize = True
        Me.CheckBox97.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox97.Location = New System.Drawing.Point(512, 54)
        Me.CheckBox97.Name = "CheckBox97"
        Me.CheckBox97.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox97.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox97.TabIndex = 248
        Me.CheckBox97.Text = "إظهار عمود رمز المورد"
        '
        'CheckBox228
        '
        Me.CheckBox228.AutoSize = True
        Me.CheckBox228.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox228.Location = New System.Drawing.Point(7, 149)
        Me.CheckBox228.Name = "CheckBox228"
        Me.CheckBox228.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox228.Size = New System.Drawing.Size(253, 20)
        Me.CheckBox228.TabIndex = 247
        Me.CheckBox228.Text = "الخصم المكتسب يؤثر على سعر تكلفة المادة الوسطي"
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label225.ForeColor = System.Drawing.Color.Black
        Me.Label225.Location = New System.Drawing.Point(262, 448)
        Me.Label225.Name = "Label225"
        Me.Label225.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label225.Size = New System.Drawing.Size(57, 16)
        Me.Label225.TabIndex = 245
        Me.Label225.Text = "مركز الكلفة"
        Me.Label225.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel41
        '
        Me.Panel41.Controls.Add(Me.RadioButton83)
        Me.Panel41.Controls.Add(Me.RadioButton84)
        Me.Panel41.Controls.Add(Me.RadioButton85)
        Me.Panel41.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel41.Location = New System.Drawing.Point(31, 442)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(225, 30)
        Me.Panel41.TabIndex = 246
        '
        'RadioButton83
        '
        Me.RadioButton83.AutoSize = True
        Me.RadioButton83.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton83.Location = New System.Drawing.Point(5, 2)
        Me.RadioButton83.Name = "RadioButton83"
        Me.RadioButton83.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton83.Size = New System.Drawing.Size(56, 22)
        Me.RadioButton83.TabIndex = 145
        Me.RadioButton83.Text = "كلاهما"
        Me.RadioButton83.UseVisualStyleBackColor = True
        '
        'RadioButton84
        '
        Me.RadioButton84.AutoSize = True
        Me.RadioButton84.Checked = True
        Me.RadioButton84.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton84.Location = New System.Drawing.Point(169, 2)
        Me.RadioButton84.Name = "RadioButton84"
        Me.RadioButton84.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton84.Size = New System.Drawing.Size(49, 22)
        Me.RadioButton84.TabIndex = 143
        Me.RadioButton84.TabStop = True
        Me.RadioButton84.Text = "مدين"
        Me.RadioButton84.UseVisualStyleBackColor = True
        '
        'RadioButton85
        '
        Me.RadioButton85.AutoSize = True
        Me.RadioButton85.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton85.Location = New System.Drawing.Point(94, 2)
        Me.RadioButton85.Name = "RadioButton85"
        Me.RadioButton85.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton85.Size = New System.Drawing.Size(47, 22)
        Me.RadioButton85.TabIndex = 144
        Me.RadioButton85.Text = "دائن"
        Me.RadioButton85.UseVisualStyleBackColor = True
    End Sub

End Class
