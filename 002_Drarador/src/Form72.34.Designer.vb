Partial Class Form72
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart14()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.CheckBox249.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox249.Location = New System.Drawing.Point(550, 137)
        Me.CheckBox249.Name = "CheckBox249"
        Me.CheckBox249.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox249.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox249.TabIndex = 172
        Me.CheckBox249.Text = "إظهار عمود "
        '
        'CheckBox250
        '
        Me.CheckBox250.AutoSize = True
        Me.CheckBox250.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox250.Location = New System.Drawing.Point(550, 108)
        Me.CheckBox250.Name = "CheckBox250"
        Me.CheckBox250.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox250.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox250.TabIndex = 171
        Me.CheckBox250.Text = "إظهار عمود "
        '
        'Label253
        '
        Me.Label253.BackColor = System.Drawing.Color.Lavender
        Me.Label253.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label253.ForeColor = System.Drawing.Color.Red
        Me.Label253.Location = New System.Drawing.Point(36, 15)
        Me.Label253.Name = "Label253"
        Me.Label253.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label253.Size = New System.Drawing.Size(241, 27)
        Me.Label253.TabIndex = 170
        Me.Label253.Text = "خيارات العمل"
        Me.Label253.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label254.ForeColor = System.Drawing.Color.Black
        Me.Label254.Location = New System.Drawing.Point(282, 374)
        Me.Label254.Name = "Label254"
        Me.Label254.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label254.Size = New System.Drawing.Size(76, 16)
        Me.Label254.TabIndex = 138
        Me.Label254.Text = "اللغة الأفتراضية"
        Me.Label254.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel48
        '
        Me.Panel48.Controls.Add(Me.RadioButton105)
        Me.Panel48.Controls.Add(Me.RadioButton106)
        Me.Panel48.Location = New System.Drawing.Point(36, 367)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(238, 30)
        Me.Panel48.TabIndex = 156
        '
        'RadioButton105
        '
        Me.RadioButton105.AutoSize = True
        Me.RadioButton105.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton105.Location = New System.Drawing.Point(17, 5)
        Me.RadioButton105.Name = "RadioButton105"
        Me.RadioButton105.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton105.Size = New System.Drawing.Size(89, 20)
        Me.RadioButton105.TabIndex = 142
        Me.RadioButton105.Text = "اللغة الأنكليزية"
        Me.RadioButton105.UseVisualStyleBackColor = True
        '
        'RadioButton106
        '
        Me.RadioButton106.AutoSize = True
        Me.RadioButton106.Checked = True
        Me.RadioButton106.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton106.Location = New System.Drawing.Point(148, 5)
        Me.RadioButton106.Name = "RadioButton106"
        Me.RadioButton106.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton106.Size = New System.Drawing.Size(79, 20)
        Me.RadioButton106.TabIndex = 141
        Me.RadioButton106.TabStop = True
        Me.RadioButton106.Text = "اللغة العربية"
        Me.RadioButton106.UseVisualStyleBackColor = True
        '
        'CheckBox251
        '
        Me.CheckBox251.AutoSize = True
        Me.CheckBox251.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox251.Location = New System.Drawing.Point(86, 124)
        Me.CheckBox251.Name = "CheckBox251"
        Me.CheckBox251.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox251.Size = New System.Drawing.Size(175, 22)
        Me.CheckBox251.TabIndex = 167
        Me.CheckBox251.Text = "التحقق من حدود كميات المواد"
        '
        'CheckBox252
        '
        Me.CheckBox252.AutoSize = True
        Me.CheckBox252.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox252.Location = New System.Drawing.Point(132, 145)
        Me.CheckBox252.Name = "CheckBox252"
        Me.CheckBox252.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox252.Size = New System.Drawing.Size(133, 22)
        Me.CheckBox252.TabIndex = 168
        Me.CheckBox252.Text = "التنبيه عند نفاذ الكمية"
        '
        'CheckBox253
        '
        Me.CheckBox253.AutoSize = True
        Me.CheckBox253.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox253.Location = New System.Drawing.Point(111, 82)
        Me.CheckBox253.Name = "CheckBox253"
        Me.CheckBox253.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox253.Size = New System.Drawing.Size(154, 22)
        Me.CheckBox253.TabIndex = 149
        Me.CheckBox253.Text = "حفظ رقم الكشف مع البيان"
        '
        'CheckBox254
        '
        Me.CheckBox254.AutoSize = True
        Me.CheckBox254.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox254.Location = New System.Drawing.Point(141, 103)
        Me.CheckBox254.Name = "CheckBox254"
        Me.CheckBox254.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox254.Size = New System.Drawing.Size(124, 22)
        Me.CheckBox254.TabIndex = 146
        Me.CheckBox254.Text = "إظهار رسائل التنبيه"
        '
        'Label255
        '
        Me.Label255.BackColor = System.Drawing.Color.Lavender
        Me.Label255.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label255.ForeColor = System.Drawing.Color.Red
        Me.Label255.Location = New System.Drawing.Point(392, 14)
        Me.Label255.Name = "Label255"
        Me.Label255.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label255.Size = New System.Drawing.Size(255, 27)
        Me.Label255.TabIndex = 169
        Me.Label255.Text = "خيارات الإظهار"
        Me.Label255.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage27
        '
        Me.TabPage27.Controls.Add(Me.CheckBox255)
        Me.TabPage27.Controls.Add(Me.Panel49)
        Me.TabPage27.Controls.Add(Me.Label256)
        Me.TabPage27.Controls.Add(Me.TextBox215)
        Me.TabPage27.Controls.Add(Me.CheckBox256)
        Me.TabPage27.Controls.Add(Me.CheckBox258)
        Me.TabPage27.Location = New System.Drawing.Point(4, 28)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Size = New System.Drawing.Size(665, 484)
        Me.TabPage27.TabIndex = 2
        Me.TabPage27.Text = "خيارات طباعة الفاتورة"
        Me.TabPage27.UseVisualStyleBackColor = True
        '
        'CheckBox255
        '
        Me.CheckBox255.AutoSize = True
        Me.CheckBox255.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox255.Location = New System.Drawing.Point(250, 168)
        Me.CheckBox255.Name = "CheckBox255"
        Me.CheckBox255.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox255.Size = New System.Drawing.Size(164, 22)
        Me.CheckBox255.TabIndex = 199
        Me.CheckBox255.Text = "طباعةالفاتورة باللغة العربية"
        '
        'Panel49
        '
        Me.Panel49.Controls.Add(Me.RadioButton107)
        Me.Panel49.Controls.Add(Me.RadioButton108)
        Me.Panel49.Controls.Add(Me.RadioButton109)
        Me.Panel49.Controls.Add(Me.RadioButton110)
        Me.Panel49.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel49.Location = New System.Drawing.Point(154, 267)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(356, 131)
        Me.Panel49.TabIndex = 175
        '
        'RadioButton107
        '
        Me.RadioButton107.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton107.AutoSize = True
        Me.RadioButton107.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton107.Location = New System.Drawing.Point(128, 41)
        Me.RadioButton107.Name = "RadioButton107"
        Me.RadioButton107.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton107.Size = New System.Drawing.Size(219, 23)
        Me.RadioButton107.TabIndex = 176
        Me.RadioButton107.Text = "طباعة فاتورة دوت ماتركس مع الحفظ"
        Me.RadioButton107.UseVisualStyleBackColor = True
        '
        'RadioButton108
        '
        Me.RadioButton108.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton108.AutoSize = True
        Me.RadioButton108.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton108.Location = New System.Drawing.Point(170, 66)
        Me.RadioButton108.Name = "RadioButton108"
        Me.RadioButton108.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton108.Size = New System.Drawing.Size(177, 23)
        Me.RadioButton108.TabIndex = 175
        Me.RadioButton108.Text = "طباعة فاتورة كبيرة مع الحفظ"
        Me.RadioButton108.UseVisualStyleBackColor = True
        '
        'RadioButton109
        '
        Me.RadioButton109.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton109.AutoSize = True
        Me.RadioButton109.Checked = True
        Me.RadioButton109.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton109.Location = New System.Drawing.Point(176, 16)
        Me.RadioButton109.Name = "RadioButton109"
        Me.RadioButton109.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton109.Size = New System.Drawing.Size(171, 23)
        Me.RadioButton109.TabIndex = 174
        Me.RadioButton109.TabStop = True
        Me.RadioButton109.Text = "عدم طباعة فاتورة مع الحفظ"
        Me.RadioButton109.UseVisualStyleBackColor = True
        '
        'RadioButton110
        '
        Me.RadioButton110.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton110.AutoSize = True
        Me.RadioButton110.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton110.Location = New System.Drawing.Point(14, 91)
        Me.RadioButton110.Name = "RadioButton110"
        Me.RadioButton110.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton110.Size = New System.Drawing.Size(333, 23)
        Me.RadioButton110.TabIndex = 173
        Me.RadioButton110.Text = "طباعة فاتورة صغيرة مع بيان وقياس بدون اسم ورمز المادة"
        Me.RadioButton110.UseVisualStyleBackColor = True
        Me.RadioButton110.Visible = False
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label256.ForeColor = System.Drawing.Color.Black
        Me.Label256.Location = New System.Drawing.Point(298, 26)
        Me.Label256.Name = "Label256"
        Me.Label256.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label256.Size = New System.Drawing.Size(69, 18)
        Me.Label256.TabIndex = 171
        Me.Label256.Text = "اسم الفاتورة"
        Me.Label256.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox215
        '
        Me.TextBox215.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox215.Location = New System.Drawing.Point(249, 64)
        Me.TextBox215.Name = "TextBox215"
        Me.TextBox215.Size = New System.Drawing.Size(167, 25)
        Me.TextBox215.TabIndex = 86
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox256
        '
        Me.CheckBox256.AutoSize = True
        Me.CheckBox256.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox256.Location = New System.Drawing.Point(253, 140)
        Me.CheckBox256.Name = "CheckBox256"
        Me.CheckBox256.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox256.Size = New System.Drawing.Size(161, 22)
        Me.CheckBox256.TabIndex = 79
        Me.CheckBox256.Text = "إظهار تاريخ ووقت الطباعة"
        '
        'CheckBox258
        '
        Me.CheckBox258.AutoSize = True
        Me.CheckBox258.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox258.Location = New System.Drawing.Point(287, 113)
        Me.CheckBox258.Name = "CheckBox258"
        Me.CheckBox258.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox258.Size = New System.Drawing.Size(127, 22)
        Me.CheckBox258.TabIndex = 81
        Me.CheckBox258.Text = "إظهار اسم المستخدم"
        '
        'TabPage28
        '
        Me.TabPage28.Controls.Add(Me.TextBox36)
        Me.TabPage28.Controls.Add(Me.Label109)
        Me.TabPage28.Controls.Add(Me.ListBox19)
        Me.TabPage28.Controls.Add(Me.Label143)
        Me.TabPage28.Controls.Add(Me.Label257)
        Me.TabPage28.Controls.Add(Me.ComboBox61)
        Me.TabPage28.Controls.Add(Me.Label258)
        Me.TabPage28.Controls.Add(Me.ComboBox62)
        Me.TabPage28.Location = New System.Drawing.Point(4, 28)
        Me.TabPage28.Name = "TabPage28"
        Me.TabPage28.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage28.Size = New System.Drawing.Size(665, 484)
        Me.TabPage28.TabIndex = 0
        Me.TabPage28.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage28.UseVisualStyleBackColor = True
        '
        'TextBox36
        '
        Me.TextBox36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.Location = New System.Drawing.Point(38, 29)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox36.Size = New System.Drawing.Size(265, 25)
        Me.TextBox36.TabIndex = 777
        '
        'Label109
        '
        Me.Label109.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label109.AutoSize = True
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(302, 32)
        Me.Label109.Name = "Label109"
        Me.Label109.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label109.Size = New System.Drawing.Size(86, 18)
        Me.Label109.TabIndex = 779
        Me.Label109.Text = "حـ دائن الاخراج"
        '
        'ListBox19
        '
        Me.ListBox19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox19.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox19.ItemHeight = 18
        Me.ListBox19.Location = New System.Drawing.Point(14, 57)
        Me.ListBox19.Name = "ListBox19"
        Me.ListBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox19.Size = New System.Drawing.Size(288, 256)
        Me.ListBox19.TabIndex = 778
        Me.ListBox19.Visible = False
        '
        'Label143
        '
        Me.Label143.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label143.BackColor = System.Drawing.Color.Transparent
        Me.Label143.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label143.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Image = CType(resources.GetObject("Label143.Image"), System.Drawing.Image)
        Me.Label143.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label143.Location = New System.Drawing.Point(4, 25)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(32, 32)
        Me.Label143.TabIndex = 780
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label257.ForeColor = System.Drawing.Color.Black
        Me.Label257.Location = New System.Drawing.Point(554, 32)
        Me.Label257.Name = "Label257"
        Me.Label257.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label257.Size = New System.Drawing.Size(90, 18)
        Me.Label257.TabIndex = 507
        Me.Label257.Text = "الفرع الافتراضي"
        Me.Label257.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox61
        '
        Me.ComboBox61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox61.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox61.FormattingEnabled = True
        Me.ComboBox61.Location = New System.Drawing.Point(390, 28)
        Me.ComboBox61.Name = "ComboBox61"
        Me.ComboBox61.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox61.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox61.TabIndex = 508
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label258.ForeColor = System.Drawing.Color.Black
        Me.Label258.Location = New System.Drawing.Point(553, 68)
        Me.Label258.Name = "Label258"
        Me.Label258.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label258.Size = New System.Drawing.Size(110, 18)
        Me.Label258.TabIndex = 131
        Me.Label258.Text = "المستودع الأفتراضي"
        Me.Label258.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox62
        '
        Me.ComboBox62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox62.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox62.FormattingEnabled = True
        Me.ComboBox62.Location = New System.Drawing.Point(389, 64)
        Me.ComboBox62.Name = "ComboBox62"
        Me.ComboBox62.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox62.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox62.TabIndex = 148
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "OpenFileDialog3"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "نوع الطلب"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 120
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label294.ForeColor = System.Drawing.Color.Black
        Me.Label294.Location = New System.Drawing.Point(302, 495)
        Me.Label294.Name = "Label294"
        Me.Label294.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label294.Size = New System.Drawing.Size(64, 16)
        Me.Label294.TabIndex = 1571
        Me.Label294.Text = "بحث العملاء "
        Me.Label294.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel65
        '
        Me.Panel65.Controls.Add(Me.RadioButton142)
        Me.Panel65.Controls.Add(Me.RadioButton143)
        Me.Panel65.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Panel65.Location = New System.Drawing.Point(56, 491)
        Me.Panel65.Name = "Panel65"
        Me.Panel65.Size = New System.Drawing.Size(238, 25)
        Me.Panel65.TabIndex = 1572
        '
        'RadioButton142
        '
        Me.RadioButton142.AutoSize = True
        Me.RadioButton142.Checked = True
        Me.RadioButton142.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton142.Location = New System.Drawing.Point(151, 2)
        Me.RadioButton142.Name = "RadioButton142"
        Me.RadioButton142.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton142.Size = New System.Drawing.Size(74, 20)
        Me.RadioButton142.TabIndex = 143
        Me.RadioButton142.TabStop = True
        Me.RadioButton142.Text = "عرض الكل"
        Me.RadioButton142.UseVisualStyleBackColor = True
        '
        'RadioButton143
        '
        Me.RadioButton143.AutoSize = True
        Me.RadioButton143.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton143.Location = New System.Drawing.Point(46, 2)
        Me.RadioButton143.Name = "RadioButton143"
        Me.RadioButton143.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton143.Size = New System.Drawing.Size(97, 20)
        Me.RadioButton143.TabIndex = 144
        Me.RadioButton143.Text = "عملاء الفرع فقط"
        Me.RadioButton143.UseVisualStyleBackColor = True
        '
        'Form72
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(1008, 676)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel30)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel47)
        Me.Controls.Add(Me.Panel31)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ListBox6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel39)
        Me.Controls.Add(Me.Panel28)
        Me.Controls.Add(Me.Panel7)
        Me.MaximizeBox = False
        Me.Name = "Form72"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "خيارات الفواتير"
        Me.Panel2.ResumeLayout(False)
        Me.TabControl11.ResumeLayout(False)
        Me.TabPage29.ResumeLayout(False)
        Me.TabPage29.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel54.ResumeLayout(False)
        Me.Panel54.PerformLayout()
        Me.TabPage30.ResumeLayout(False)
        Me.TabPage30.PerformLayout()
        Me.TabPage31.ResumeLayout(False)
        Me.TabPage31.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.TabControl12.ResumeLayout(False)
        Me.TabPage32.ResumeLayout(False)
        Me.TabPage32.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel62.ResumeLayout(False)
        Me.Panel62.PerformLayout()
        Me.TabPage33.ResumeLayout(False)
        Me.TabPage33.PerformLayout()
        Me.TabPage34.ResumeLayout(False)
        Me.TabPage34.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel64.ResumeLayout(False)
        Me.Panel64.PerformLayout()
        Me.Panel63.ResumeLayout(False)
        Me.Panel63.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.Panel56.ResumeLayout(False)
        Me.Panel56.PerformLayout()
        Me.Panel55.ResumeLayout(False)
        Me.Panel55.PerformLayout()
        Me.Panel53.ResumeLayout(False)
        Me.Panel53.PerformLayout()
        Me.Panel51.ResumeLayout(False)
        Me.Panel51.PerformLayout()
        Me.Panel50.ResumeLayout(False)
        Me.Panel50.PerformLayout()
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage35.ResumeLayout(False)
        Me.TabPage35.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel30.ResumeLayout(False)
        Me.TabControl6.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.Panel61.ResumeLayout(False)
        Me.Panel61.PerformLayout()
        Me.Panel59.ResumeLayout(False)
        Me.Panel59.PerformLayout()
        Me.Panel60.ResumeLayout(False)
        Me.Panel60.PerformLayout()
        Me.Panel57.ResumeLayout(False)
        Me.Panel57.PerformLayout()
        Me.Panel58.ResumeLayout(False)
        Me.Panel58.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.TabControl7.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.TabPage19.PerformLayout()
        Me.TabControl8.ResumeLayout(False)
        Me.TabPage20.ResumeLayout(False)
        Me.TabPage20.PerformLayout()
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.TabPage21.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.TabPage22.PerformLayout()
        Me.Panel39.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabControl9.ResumeLayout(False)
        Me.TabPage23.ResumeLayout(False)
        Me.TabPage23.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.TabPage24.ResumeLayout(False)
        Me.TabPage24.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.TabPage25.ResumeLayout(False)
        Me.TabPage25.PerformLayout()
        Me.Panel47.ResumeLayout(False)
        Me.TabControl10.ResumeLayout(False)
        Me.TabPage26.ResumeLayout(False)
        Me.TabPage26.PerformLayout()
        Me.Panel52.ResumeLayout(False)
        Me.Panel52.PerformLayout()
        Me.Panel48.ResumeLayout(False)
        Me.Panel48.PerformLayout()
        Me.TabPage27.ResumeLayout(False)
        Me.TabPage27.PerformLayout()
        Me.Panel49.ResumeLayout(False)
        Me.Panel49.PerformLayout()
        Me.TabPage28.ResumeLayout(False)
        Me.TabPage28.PerformLayout()
        Me.Panel65.ResumeLayout(False)
        Me.Panel65.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
