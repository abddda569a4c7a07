Partial Class Form72
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.ComboBox56.TabIndex = 151
        Me.Label250.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label250.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label250.Image = CType(resources.GetObject("Label250.Image"), System.Drawing.Image)
        Me.Label250.Location = New System.Drawing.Point(10, 114)
        Me.Label250.Name = "Label250"
        Me.Label250.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label250.Size = New System.Drawing.Size(28, 32)
        Me.Label250.TabIndex = 161
        Me.Label250.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox210.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox210.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox210.Location = New System.Drawing.Point(41, 74)
        Me.TextBox210.Name = "TextBox210"
        Me.TextBox210.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox210.Size = New System.Drawing.Size(266, 25)
        Me.TextBox210.TabIndex = 1169
        Me.Label204.AutoSize = True
        Me.Label204.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label204.ForeColor = System.Drawing.Color.Black
        Me.Label204.Location = New System.Drawing.Point(310, 71)
        Me.Label204.Name = "Label204"
        Me.Label204.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label204.Size = New System.Drawing.Size(66, 36)
        Me.Label204.TabIndex = 176
        Me.Label204.Text = "حـ مصاريف" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " الاستيراد"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label207.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label207.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label207.Image = CType(resources.GetObject("Label207.Image"), System.Drawing.Image)
        Me.Label207.Location = New System.Drawing.Point(9, 70)
        Me.Label207.Name = "Label207"
        Me.Label207.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label207.Size = New System.Drawing.Size(28, 32)
        Me.Label207.TabIndex = 177
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ListBox8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox8.ItemHeight = 18
        Me.ListBox8.Location = New System.Drawing.Point(11, 183)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox8.Size = New System.Drawing.Size(296, 256)
        Me.ListBox8.TabIndex = 1174
        Me.ListBox8.Visible = False
        Me.ListBox50.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox50.ItemHeight = 18
        Me.ListBox50.Location = New System.Drawing.Point(10, 143)
        Me.ListBox50.Name = "ListBox50"
        Me.ListBox50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox50.Size = New System.Drawing.Size(297, 292)
        Me.ListBox50.TabIndex = 1172
        Me.ListBox50.Visible = False
        Me.ListBox20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox20.ItemHeight = 18
        Me.ListBox20.Location = New System.Drawing.Point(11, 101)
        Me.ListBox20.Name = "ListBox20"
        Me.ListBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox20.Size = New System.Drawing.Size(296, 328)
        Me.ListBox20.TabIndex = 1170
        Me.ListBox20.Visible = False
        Me.ListBox5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox5.ItemHeight = 18
        Me.ListBox5.Location = New System.Drawing.Point(13, 63)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox5.Size = New System.Drawing.Size(294, 346)
        Me.ListBox5.TabIndex = 1168
        Me.ListBox5.Visible = False
        Me.Panel39.Controls.Add(Me.TabControl8)
        Me.Panel39.Location = New System.Drawing.Point(5, 50)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(680, 524)
        Me.Panel39.TabIndex = 79
        Me.Panel6.Controls.Add(Me.TabControl9)
        Me.Panel6.Location = New System.Drawing.Point(5, 50)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(680, 524)
        Me.Panel6.TabIndex = 80
        Me.TabControl9.Controls.Add(Me.TabPage23)
        Me.TabControl9.Controls.Add(Me.TabPage24)
        Me.TabControl9.Controls.Add(Me.TabPage25)
        Me.TabControl9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl9.Location = New System.Drawing.Point(5, 5)
        Me.TabControl9.Name = "TabControl9"
        Me.TabControl9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl9.RightToLeftLayout = True
        Me.TabControl9.SelectedIndex = 0
        Me.TabControl9.Size = New System.Drawing.Size(673, 516)
        Me.TabControl9.TabIndex = 175
        Me.TabPage23.Controls.Add(Me.CheckBox42)
        Me.TabPage23.Controls.Add(Me.TextBox250)
        Me.TabPage23.Controls.Add(Me.Label15)
        Me.TabPage23.Controls.Add(Me.CheckedListBox6)
        Me.TabPage23.Controls.Add(Me.CheckBox12)
        Me.TabPage23.Controls.Add(Me.TextBox4)
        Me.TabPage23.Controls.Add(Me.TextBox5)
        Me.TabPage23.Controls.Add(Me.CheckBox17)
        Me.TabPage23.Controls.Add(Me.TextBox14)
        Me.TabPage23.Controls.Add(Me.CheckBox32)
        Me.TabPage23.Controls.Add(Me.TextBox172)
        Me.TabPage23.Controls.Add(Me.TextBox176)
        Me.TabPage23.Controls.Add(Me.CheckBox57)
        Me.TabPage23.Controls.Add(Me.CheckBox58)
        Me.TabPage23.Controls.Add(Me.TextBox177)
        Me.TabPage23.Controls.Add(Me.TextBox178)
        Me.TabPage23.Controls.Add(Me.TextBox179)
        Me.TabPage23.Controls.Add(Me.CheckBox59)
        Me.TabPage23.Controls.Add(Me.CheckBox60)
        Me.TabPage23.Controls.Add(Me.TextBox180)
        Me.TabPage23.Controls.Add(Me.Label17)
        Me.TabPage23.Controls.Add(Me.TextBox181)
        Me.TabPage23.Controls.Add(Me.TextBox183)
        Me.TabPage23.Controls.Add(Me.TextBox185)
        Me.TabPage23.Controls.Add(Me.TextBox187)
        Me.TabPage23.Controls.Add(Me.TextBox189)
        Me.TabPage23.Controls.Add(Me.TextBox190)
        Me.TabPage23.Controls.Add(Me.CheckBox62)
        Me.TabPage23.Controls.Add(Me.CheckBox64)
        Me.TabPage23.Controls.Add(Me.CheckBox65)
        Me.TabPage23.Controls.Add(Me.CheckBox106)
        Me.TabPage23.Controls.Add(Me.CheckBox215)
        Me.TabPage23.Controls.Add(Me.CheckBox216)
        Me.TabPage23.Controls.Add(Me.Label20)
        Me.TabPage23.Controls.Add(Me.Label46)
        Me.TabPage23.Controls.Add(Me.Panel17)
        Me.TabPage23.Controls.Add(Me.CheckBox217)
        Me.TabPage23.Controls.Add(Me.CheckBox218)
        Me.TabPage23.Controls.Add(Me.CheckBox219)
        Me.TabPage23.Controls.Add(Me.CheckBox221)
        Me.TabPage23.Controls.Add(Me.Label48)
        Me.TabPage23.Location = New System.Drawing.Point(4, 28)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage23.Size = New System.Drawing.Size(665, 484)
        Me.TabPage23.TabIndex = 1
        Me.TabPage23.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage23.UseVisualStyleBackColor = True
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox42.Location = New System.Drawing.Point(523, 282)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox42.Size = New System.Drawing.Size(118, 22)
        Me.CheckBox42.TabIndex = 213
        Me.CheckBox42.Text = "إظهار عمود السعر"
        Me.TextBox250.Location = New System.Drawing.Point(405, 280)
        Me.TextBox250.Name = "TextBox250"
        Me.TextBox250.Size = New System.Drawing.Size(46, 26)
        Me.TextBox250.TabIndex = 212
        Me.Label15.BackColor = System.Drawing.Color.Lavender
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(36, 187)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(241, 27)
        Me.Label15.TabIndex = 211
        Me.Label15.Text = "نافذة البحث"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckedListBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox6.FormattingEnabled = True
        Me.CheckedListBox6.Items.AddRange(New Object() {"اسم المادة", "اللون ", "المصدر ", "الاوصاف", "الوحدة", "باركود 2", "وحدة 2", "باركود 3", "وحدة 3", "الكمية الحالية "})
        Me.CheckedListBox6.Location = New System.Drawing.Point(42, 215)
        Me.CheckedListBox6.Name = "CheckedListBox6"
        Me.CheckedListBox6.Size = New System.Drawing.Size(231, 142)
        Me.CheckedListBox6.TabIndex = 210
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(475, 107)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox12.Size = New System.Drawing.Size(165, 22)
        Me.CheckBox12.TabIndex = 207
        Me.CheckBox12.Text = "إظهار عمود الرقم التسلسلي"
        Me.TextBox4.Location = New System.Drawing.Point(405, 106)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(46, 26)
        Me.TextBox4.TabIndex = 206
        Me.TextBox5.Location = New System.Drawing.Point(405, 397)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(46, 26)
        Me.TextBox5.TabIndex = 205
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox17.Location = New System.Drawing.Point(517, 399)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox17.Size = New System.Drawing.Size(123, 22)
        Me.CheckBox17.TabIndex = 204
        Me.CheckBox17.Text = "إظهار عمود الموقع"
        Me.TextBox14.Location = New System.Drawing.Point(405, 222)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(46, 26)
        Me.TextBox14.TabIndex = 201
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox32.Location = New System.Drawing.Point(460, 224)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox32.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox32.TabIndex = 200
        Me.CheckBox32.Text = "إظهار عمود العرض × الارتفاع"
        Me.TextBox172.Location = New System.Drawing.Point(455, 193)
        Me.TextBox172.Name = "TextBox172"
        Me.TextBox172.Size = New System.Drawing.Size(88, 26)
        Me.TextBox172.TabIndex = 199
        Me.TextBox172.Text = "اللون"
        Me.TextBox176.Location = New System.Drawing.Point(405, 193)
        Me.TextBox176.Name = "TextBox176"
        Me.TextBox176.Size = New System.Drawing.Size(46, 26)
        Me.TextBox176.TabIndex = 198
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox57.Location = New System.Drawing.Point(550, 195)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox57.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox57.TabIndex = 197
        Me.CheckBox57.Text = "إظهار عمود "
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox58.Location = New System.Drawing.Point(164, 61)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox58.Size = New System.Drawing.Size(101, 22)
        Me.CheckBox58.TabIndex = 196
        Me.CheckBox58.Text = "استخدام باركود"
        Me.TextBox177.Location = New System.Drawing.Point(405, 309)
        Me.TextBox177.Name = "TextBox177"
        Me.TextBox177.Size = New System.Drawing.Size(46, 26)
        Me.TextBox177.TabIndex = 195
        Me.TextBox178.Location = New System.Drawing.Point(455, 164)
        Me.TextBox178.Name = "TextBox178"
        Me.TextBox178.Size = New System.Drawing.Size(88, 26)
        Me.TextBox178.TabIndex = 194
        Me.TextBox178.Text = "القياس"
        Me.TextBox179.Location = New System.Drawing.Point(455, 135)
        Me.TextBox179.Name = "TextBox179"
        Me.TextBox179.Size = New System.Drawing.Size(88, 26)
        Me.TextBox179.TabIndex = 193
        Me.TextBox179.Text = "البيـان"
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox59.Location = New System.Drawing.Point(504, 311)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox59.Size = New System.Drawing.Size(136, 22)
        Me.CheckBox59.TabIndex = 192
        Me.CheckBox59.Text = "إظهار عمود الصلاحية"
        Me.CheckBox60.AutoSize = True
        Me.CheckBox60.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox60.Location = New System.Drawing.Point(500, 79)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox60.Size = New System.Drawing.Size(140, 22)
        Me.CheckBox60.TabIndex = 191
        Me.CheckBox60.Text = "إظهار عمود اسم المادة"
        Me.TextBox180.Location = New System.Drawing.Point(405, 77)
        Me.TextBox180.Name = "TextBox180"
        Me.TextBox180.Size = New System.Drawing.Size(46, 26)
        Me.TextBox180.TabIndex = 190
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Lavender
        Me.Label17.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(393, 14)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(66, 24)
        Me.Label17.TabIndex = 189
        Me.Label17.Text = "عرض العمود"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox181.Location = New System.Drawing.Point(405, 338)
        Me.TextBox181.Name = "TextBox181"
        Me.TextBox181.Size = New System.Drawing.Size(46, 26)
        Me.TextBox181.TabIndex = 188
        Me.TextBox183.Location = New System.Drawing.Point(405, 367)
        Me.TextBox183.Name = "TextBox183"
        Me.TextBox183.Size = New System.Drawing.Size(46, 26)
        Me.TextBox183.TabIndex = 186
        Me.TextBox185.Location = New System.Drawing.Point(405, 251)
        Me.TextBox185.Name = "TextBox185"
        Me.TextBox185.Size = New System.Drawing.Size(46, 26)
        Me.TextBox185.TabIndex = 185
        Me.TextBox187.Location = New System.Drawing.Point(405, 164)
        Me.TextBox187.Name = "TextBox187"
        Me.TextBox187.Size = New System.Drawing.Size(46, 26)
        Me.TextBox187.TabIndex = 183
        Me.TextBox189.Location = New System.Drawing.Point(405, 135)
        Me.TextBox189.Name = "TextBox189"
        Me.TextBox189.Size = New System.Drawing.Size(46, 26)
        Me.TextBox189.TabIndex = 182
        Me.TextBox190.Location = New System.Drawing.Point(405, 48)
        Me.TextBox190.Name = "TextBox190"
        Me.TextBox190.Size = New System.Drawing.Size(46, 26)
        Me.TextBox190.TabIndex = 181
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox62.Location = New System.Drawing.Point(500, 50)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox62.Size = New System.Drawing.Size(140, 22)
        Me.CheckBox62.TabIndex = 178
        Me.CheckBox62.Text = "إظهار عمود رمز المادة"
        Me.CheckBox64.AutoSize = True
        Me.CheckBox64.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox64.Location = New System.Drawing.Point(503, 340)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox64.Size = New System.Drawing.Size(137, 22)
        Me.CheckBox64.TabIndex = 177
        Me.CheckBox64.Text = "إظهار عمود المستودع"
        Me.CheckBox65.AutoSize = True
        Me.CheckBox65.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox65.Location = New System.Drawing.Point(480, 369)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox65.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox65.TabIndex = 176
        Me.CheckBox65.Text = "إظهار عمود الوحدة العددية"
        Me.CheckBox106.AutoSize = True
        Me.CheckBox106.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox106.Location = New System.Drawing.Point(470, 253)
        Me.CheckBox106.Name = "CheckBox106"
        Me.CheckBox106.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox106.Size = New System.Drawing.Size(170, 22)
        Me.CheckBox106.TabIndex = 175
        Me.CheckBox106.Text = "إظهار عمود الوحدة الحسابية"
        Me.CheckBox215.AutoSize = True
        Me.CheckBox215.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox215.Location = New System.Drawing.Point(550, 166)
        Me.CheckBox215.Name = "CheckBox215"
        Me.CheckBox215.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox215.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox215.TabIndex = 172
        Me.CheckBox215.Text = "إظهار عمود "
        Me.CheckBox216.AutoSize = True
        Me.CheckBox216.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox216.Location = New System.Drawing.Point(550, 137)
        Me.CheckBox216.Name = "CheckBox216"
        Me.CheckBox216.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox216.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox216.TabIndex = 171
        Me.CheckBox216.Text = "إظهار عمود "
        Me.Label20.BackColor = System.Drawing.Color.Lavender
        Me.Label20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(36, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label20.Size = New System.Drawing.Size(241, 27)
        Me.Label20.TabIndex = 170
        Me.Label20.Text = "خيارات العمل"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(282, 381)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label46.Size = New System.Drawing.Size(87, 18)
        Me.Label46.TabIndex = 138
        Me.Label46.Text = "اللغة الأفتراضية"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel17.Controls.Add(Me.RadioButton87)
        Me.Panel17.Controls.Add(Me.RadioButton88)
        Me.Panel17.Location = New System.Drawing.Point(36, 372)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(238, 39)
        Me.Panel17.TabIndex = 156
        Me.RadioButton87.AutoSize = True
        Me.RadioButton87.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton87.Location = New System.Drawing.Point(17, 8)
        Me.RadioButton87.Name = "RadioButton87"
        Me.RadioButton87.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton87.Size = New System.Drawing.Size(97, 22)
        Me.RadioButton87.TabIndex = 142
        Me.RadioButton87.Text = "اللغة الأنكليزية"
        Me.RadioButton87.UseVisualStyleBackColor = True
        Me.RadioButton88.AutoSize = True
        Me.RadioButton88.Checked = True
        Me.RadioButton88.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton88.Location = New System.Drawing.Point(136, 8)
        Me.RadioButton88.Name = "RadioButton88"
        Me.RadioButton88.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton88.Size = New System.Drawing.Size(86, 22)
        Me.RadioButton88.TabIndex = 141
        Me.RadioButton88.TabStop = True
        Me.RadioButton88.Text = "اللغة العربية"
        Me.RadioButton88.UseVisualStyleBackColor = True
        Me.CheckBox217.AutoSize = True
        Me.CheckBox217.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox217.Location = New System.Drawing.Point(90, 124)
        Me.CheckBox217.Name = "CheckBox217"
        Me.CheckBox217.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox217.Size = New System.Drawing.Size(175, 22)
        Me.CheckBox217.TabIndex = 167
        Me.CheckBox217.Text = "التحقق من حدود كميات المواد"
        Me.CheckBox218.AutoSize = True
        Me.CheckBox218.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox218.Location = New System.Drawing.Point(132, 145)
        Me.CheckBox218.Name = "CheckBox218"
        Me.CheckBox218.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox218.Size = New System.Drawing.Size(133, 22)
        Me.CheckBox218.TabIndex = 168
        Me.CheckBox218.Text = "التنبيه عند نفاذ الكمية"
        Me.CheckBox219.AutoSize = True
        Me.CheckBox219.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox219.Location = New System.Drawing.Point(111, 82)
        Me.CheckBox219.Name = "CheckBox219"
        Me.CheckBox219.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox219.Size = New System.Drawing.Size(154, 22)
        Me.CheckBox219.TabIndex = 149
        Me.CheckBox219.Text = "حفظ رقم الكشف مع البيان"
        Me.CheckBox221.AutoSize = True
        Me.CheckBox221.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox221.Location = New System.Drawing.Point(141, 103)
        Me.CheckBox221.Name = "CheckBox221"
        Me.CheckBox221.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox221.Size = New System.Drawing.Size(124, 22)
        Me.CheckBox221.TabIndex = 146
        Me.CheckBox221.Text = "إظهار رسائل التنبيه"
        Me.Label48.BackColor = System.Drawing.Color.Lavender
        Me.Label48.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Red
        Me.Label48.Location = New System.Drawing.Point(390, 14)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label48.Size = New System.Drawing.Size(255, 27)
        Me.Label48.TabIndex = 169
        Me.Label48.Text = "خيارات الإظهار"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TabPage24.Controls.Add(Me.Panel43)
        Me.TabPage24.Controls.Add(Me.Label50)
        Me.TabPage24.Controls.Add(Me.TextBox193)
        Me.TabPage24.Controls.Add(Me.CheckBox227)
        Me.TabPage24.Controls.Add(Me.CheckBox230)
        Me.TabPage24.Location = New System.Drawing.Point(4, 28)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Size = New System.Drawing.Size(665, 484)
        Me.TabPage24.TabIndex = 2
        Me.TabPage24.Text = "خيارات طباعة الفاتورة"
        Me.TabPage24.UseVisualStyleBackColor = True
        Me.Panel43.Controls.Add(Me.RadioButton92)
        Me.Panel43.Controls.Add(Me.RadioButton93)
        Me.Panel43.Controls.Add(Me.RadioButton97)
        Me.Panel43.Controls.Add(Me.RadioButton98)
        Me.Panel43.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel43.Location = New System.Drawing.Point(154, 267)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(356, 131)
        Me.Panel43.TabIndex = 175
        Me.RadioButton92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton92.AutoSize = True
        Me.RadioButton92.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton92.Location = New System.Drawing.Point(128, 41)
        Me.RadioButton92.Name = "RadioButton92"
        Me.RadioButton92.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton92.Size = New System.Drawing.Size(219, 23)
        Me.RadioButton92.TabIndex = 176
        Me.RadioButton92.Text = "طباعة فاتورة دوت ماتركس مع الحفظ"
        Me.RadioButton92.UseVisualStyleBackColor = True
        Me.RadioButton93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton93.AutoSize = True
        Me.RadioButton93.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton93.Location = New System.Drawing.Point(170, 66)
        Me.RadioButton93.Name = "RadioButton93"
        Me.RadioButton93.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton93.Size = New System.Drawing.Size(177, 23)
        Me.RadioButton93.TabIndex = 175
        Me.RadioButton93.Text = "طباعة فاتورة كبيرة مع الحفظ"
        Me.RadioButton93.UseVisualStyleBackColor = True
        Me.RadioButton97.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton97.AutoSize = True
        Me.RadioButton97.Checked = True
        Me.RadioButton97.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton97.Location = New System.Drawing.Point(176, 16)
        Me.RadioButton97.Name = "RadioButton97"
        Me.RadioButton97.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton97.Size = New System.Drawing.Size(171, 23)
        Me.RadioButton97.TabIndex = 174
        Me.RadioButton97.TabStop = True
        Me.RadioButton97.Text = "عدم طباعة فاتورة مع الحفظ"
        Me.RadioButton97.UseVisualStyleBackColor = True
        Me.RadioButton98.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton98.AutoSize = True
        Me.RadioButton98.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton98.Location = New System.Drawing.Point(14, 91)
        Me.RadioButton98.Name = "RadioButton98"
        Me.RadioButton98.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton98.Size = New System.Drawing.Size(333, 23)
        Me.RadioButton98.TabIndex = 173
        Me.RadioButton98.Text = "طباعة فاتورة صغيرة مع بيان وقياس بدون اسم ورمز المادة"
        Me.RadioButton98.UseVisualStyleBackColor = True
        Me.RadioButton98.Visible = False
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(312, 26)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label50.Size = New System.Drawing.Size(69, 18)
        Me.Label50.TabIndex = 171
        Me.Label50.Text = "اسم الفاتورة"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox193.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox193.Location = New System.Drawing.Point(259, 64)
        Me.TextBox193.Name = "TextBox193"
        Me.TextBox193.Size = New System.Drawing.Size(167, 25)
        Me.TextBox193.TabIndex = 86
        Me.TextBox193.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CheckBox227.AutoSize = True
        Me.CheckBox227.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox227.Location = New System.Drawing.Point(239, 140)
        Me.CheckBox227.Name = "CheckBox227"
        Me.CheckBox227.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox227.Size = New System.Drawing.Size(161, 22)
        Me.CheckBox227.TabIndex = 79
        Me.CheckBox227.Text = "إظهار تاريخ ووقت الطباعة"
        Me.CheckBox230.AutoSize = True
        Me.CheckBox230.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox230.Location = New System.Drawing.Point(273, 113)
        Me.CheckBox230.Name = "CheckBox230"
        Me.CheckBox230.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox230.Size = New System.Drawing.Size(127, 22)
        Me.CheckBox230.TabIndex = 81
        Me.CheckBox230.Text = "إظهار اسم المستخدم"
        Me.TabPage25.Controls.Add(Me.ComboBox63)
        Me.TabPage25.Controls.Add(Me.Label292)
        Me.TabPage25.Controls.Add(Me.TextBox252)
        Me.TabPage25.Controls.Add(Me.ListBox34)
        Me.TabPage25.Controls.Add(Me.Label290)
        Me.TabPage25.Controls.Add(Me.Label227)
        Me.TabPage25.Controls.Add(Me.ComboBox19)
        Me.TabPage25.Controls.Add(Me.Label240)
        Me.TabPage25.Controls.Add(Me.ComboBox53)
        Me.TabPage25.Controls.Add(Me.Label288)
        Me.TabPage25.Location = New System.Drawing.Point(4, 28)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage25.Size = New System.Drawing.Size(665, 484)
        Me.TabPage25.TabIndex = 0
        Me.TabPage25.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage25.UseVisualStyleBackColor = True
        Me.ComboBox63.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox63.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBox63.Items.AddRange(New Object() {"السعر الوسطي", "آخر شراء"})
        Me.ComboBox63.Location = New System.Drawing.Point(387, 104)
        Me.ComboBox63.Name = "ComboBox63"
        Me.ComboBox63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox63.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox63.TabIndex = 789
        Me.Label292.AutoSize = True
        Me.Label292.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label292.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label292.Location = New System.Drawing.Point(553, 108)
        Me.Label292.Name = "Label292"
        Me.Label292.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label292.Size = New System.Drawing.Size(91, 18)
        Me.Label292.TabIndex = 790
        Me.Label292.Text = "السعر الافتراضي"
        Me.TextBox252.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox252.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox252.Location = New System.Drawing.Point(34, 27)
        Me.TextBox252.Name = "TextBox252"
        Me.TextBox252.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox252.Size = New System.Drawing.Size(265, 25)
        Me.TextBox252.TabIndex = 781
        Me.ListBox34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox34.ItemHeight = 18
        Me.ListBox34.Location = New System.Drawing.Point(10, 55)
        Me.ListBox34.Name = "ListBox34"
        Me.ListBox34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox34.Size = New System.Drawing.Size(289, 256)
        Me.ListBox34.TabIndex = 782
        Me.ListBox34.Visible = False
        Me.Label290.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label290.BackColor = System.Drawing.Color.Transparent
        Me.Label290.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label290.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label290.Image = CType(resources.GetObject("Label290.Image"), System.Drawing.Image)
        Me.Label290.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label290.Location = New System.Drawing.Point(2, 23)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(32, 32)
        Me.Label290.TabIndex = 784
        Me.Label227.AutoSize = True
        Me.Label227.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label227.ForeColor = System.Drawing.Color.Black
        Me.Label227.Location = New System.Drawing.Point(551, 31)
        Me.Label227.Name = "Label227"
        Me.Label227.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label227.Size = New System.Drawing.Size(90, 18)
        Me.Label227.TabIndex = 507
        Me.Label227.Text = "الفرع الافتراضي"
        Me.Label227.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(387, 26)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox19.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox19.TabIndex = 508
        Me.Label240.AutoSize = True
        Me.Label240.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label240.ForeColor = System.Drawing.Color.Black
        Me.Label240.Location = New System.Drawing.Point(550, 70)
        Me.Label240.Name = "Label240"
        Me.Label240.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label240.Size = New System.Drawing.Size(110, 18)
        Me.Label240.TabIndex = 131
        Me.Label240.Text = "المستودع الأفتراضي"
        Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ComboBox53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox53.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox53.FormattingEnabled = True
        Me.ComboBox53.Location = New System.Drawing.Point(386, 66)
        Me.ComboBox53.Name = "ComboBox53"
        Me.ComboBox53.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox53.Size = New System.Drawing.Size(163, 26)
        Me.ComboBox53.TabIndex = 148
        Me.Label288.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label288.AutoSize = True
        Me.Label288.BackColor = System.Drawing.Color.Transparent
        Me.Label288.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label288.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label288.Location = New System.Drawing.Point(298, 30)
        Me.Label288.Name = "Label288"
        Me.Label288.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label288.Size = New System.Drawing.Size(85, 18)
        Me.Label288.TabIndex = 783
        Me.Label288.Text = "حـ مدين الادخال"
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Location = New System.Drawing.Point(312, 625)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 47)
        Me.Label12.TabIndex = 70
        Me.Label12.Text = "إغلاق"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(603, 625)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 47)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "حفظ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(711, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 40)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "نوع الفاتورة"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(880, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 40)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "المستخدمين"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintDialog1.UseEXDialog = True
        Me.Panel47.Controls.Add(Me.TabControl10)
        Me.Panel47.Location = New System.Drawing.Point(5, 50)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(680, 524)
        Me.Panel47.TabIndex = 81
        Me.TabControl10.Controls.Add(Me.TabPage26)
        Me.TabControl10.Controls.Add(Me.TabPage27)
        Me.TabControl10.Controls.Add(Me.TabPage28)
        Me.TabControl10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl10.Location = New System.Drawing.Point(5, 5)
        Me.TabControl10.Name = "TabControl10"
        Me.TabControl10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl10.RightToLeftLayout = True
        Me.TabControl10.SelectedIndex = 0
        Me.TabControl10.Size = New System.Drawing.Size(673, 516)
        Me.TabControl10.TabIndex = 175
        Me.TabPage26.Controls.Add(Me.Label106)
        Me.TabPage26.Controls.Add(Me.Panel52)
        Me.TabPage26.Controls.Add(Me.Label248)
        Me.TabPage26.Controls.Add(Me.CheckedListBox7)
        Me.TabPage26.Controls.Add(Me.CheckBox235)
        Me.TabPage26.Controls.Add(Me.TextBox199)
        Me.TabPage26.Controls.Add(Me.TextBox200)
        Me.TabPage26.Controls.Add(Me.CheckBox236)
        Me.TabPage26.Controls.Add(Me.TextBox201)
        Me.TabPage26.Controls.Add(Me.CheckBox237)
        Me.TabPage26.Controls.Add(Me.TextBox203)
        Me.TabPage26.Controls.Add(Me.TextBox204)
        Me.TabPage26.Controls.Add(Me.CheckBox239)
        Me.TabPage26.Controls.Add(Me.CheckBox240)
        Me.TabPage26.Controls.Add(Me.TextBox205)
        Me.TabPage26.Controls.Add(Me.TextBox206)
        Me.TabPage26.Controls.Add(Me.TextBox207)
        Me.TabPage26.Controls.Add(Me.CheckBox243)
        Me.TabPage26.Controls.Add(Me.CheckBox244)
        Me.TabPage26.Controls.Add(Me.TextBox208)
        Me.TabPage26.Controls.Add(Me.Label249)
        Me.TabPage26.Controls.Add(Me.TextBox209)
        Me.TabPage26.Controls.Add(Me.TextBox211)
        Me.TabPage26.Controls.Add(Me.TextBox212)
        Me.TabPage26.Controls.Add(Me.TextBox213)
        Me.TabPage26.Controls.Add(Me.TextBox214)
        Me.TabPage26.Controls.Add(Me.CheckBox245)
        Me.TabPage26.Controls.Add(Me.CheckBox246)
        Me.TabPage26.Controls.Add(Me.CheckBox248)
        Me.TabPage26.Controls.Add(Me.CheckBox249)
        Me.TabPage26.Controls.Add(Me.CheckBox250)
        Me.TabPage26.Controls.Add(Me.Label253)
        Me.TabPage26.Controls.Add(Me.Label254)
        Me.TabPage26.Controls.Add(Me.Panel48)
        Me.TabPage26.Controls.Add(Me.CheckBox251)
        Me.TabPage26.Controls.Add(Me.CheckBox252)
        Me.TabPage26.Controls.Add(Me.CheckBox253)
        Me.TabPage26.Controls.Add(Me.CheckBox254)
        Me.TabPage26.Controls.Add(Me.Label255)
        Me.TabPage26.Location = New System.Drawing.Point(4, 28)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage26.Size = New System.Drawing.Size(665, 484)
        Me.TabPage26.TabIndex = 1
        Me.TabPage26.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage26.UseVisualStyleBackColor = True
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label106.ForeColor = System.Drawing.Color.Black
        Me.Label106.Location = New System.Drawing.Point(282, 407)
        Me.Label106.Name = "Label106"
        Me.Label106.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label106.Size = New System.Drawing.Size(57, 16)
        Me.Label106.TabIndex = 212
        Me.Label106.Text = "مركز الكلفة"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel52.Controls.Add(Me.RadioButton111)
        Me.Panel52.Controls.Add(Me.RadioButton112)
        Me.Panel52.Controls.Add(Me.RadioButton113)
        Me.Panel52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Panel52.Location = New System.Drawing.Point(36, 403)
        Me.Panel52.Name = "Panel52"
        Me.Panel52.Size = New System.Drawing.Size(238, 25)
        Me.Panel52.TabIndex = 213
        Me.RadioButton111.AutoSize = True
        Me.RadioButton111.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton111.Location = New System.Drawing.Point(14, 2)
        Me.RadioButton111.Name = "RadioButton111"
        Me.RadioButton111.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton111.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton111.TabIndex = 145
        Me.RadioButton111.Text = "كلاهما"
        Me.RadioButton111.UseVisualStyleBackColor = True
        Me.RadioButton112.AutoSize = True
        Me.RadioButton112.Checked = True
        Me.RadioButton112.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton112.Location = New System.Drawing.Point(179, 2)
        Me.RadioButton112.Name = "RadioButton112"
        Me.RadioButton112.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton112.Size = New System.Drawing.Size(46, 20)
        Me.RadioButton112.TabIndex = 143
        Me.RadioButton112.TabStop = True
        Me.RadioButton112.Text = "مدين"
        Me.RadioButton112.UseVisualStyleBackColor = True
        Me.RadioButton113.AutoSize = True
        Me.RadioButton113.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton113.Location = New System.Drawing.Point(99, 2)
        Me.RadioButton113.Name = "RadioButton113"
        Me.RadioButton113.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton113.Size = New System.Drawing.Size(44, 20)
        Me.RadioButton113.TabIndex = 144
        Me.RadioButton113.Text = "دائن"
        Me.RadioButton113.UseVisualStyleBackColor = True
        Me.Label248.BackColor = System.Drawing.Color.Lavender
        Me.Label248.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label248.ForeColor = System.Drawing.Color.Red
        Me.Label248.Location = New System.Drawing.Point(36, 187)
        Me.Label248.Name = "Label248"
        Me.Label248.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label248.Size = New System.Drawing.Size(241, 27)
        Me.Label248.TabIndex = 211
        Me.Label248.Text = "نافذة البحث"
        Me.Label248.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckedListBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox7.FormattingEnabled = True
        Me.CheckedListBox7.Items.AddRange(New Object() {"اسم المادة", "اللون ", "المصدر ", "الاوصاف", "الوحدة", "باركود 2", "وحدة 2", "باركود 3", "وحدة 3", "الكمية الحالية "})
        Me.CheckedListBox7.Location = New System.Drawing.Point(42, 215)
        Me.CheckedListBox7.Name = "CheckedListBox7"
        Me.CheckedListBox7.Size = New System.Drawing.Size(231, 142)
        Me.CheckedListBox7.TabIndex = 210
        Me.CheckBox235.AutoSize = True
        Me.CheckBox235.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox235.Location = New System.Drawing.Point(522, 253)
        Me.CheckBox235.Name = "CheckBox235"
        Me.CheckBox235.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox235.Size = New System.Drawing.Size(118, 22)
        Me.CheckBox235.TabIndex = 207
        Me.CheckBox235.Text = "إظهار عمود السعر"
        Me.TextBox199.Location = New System.Drawing.Point(404, 251)
        Me.TextBox199.Name = "TextBox199"
        Me.TextBox199.Size = New System.Drawing.Size(46, 26)
        Me.TextBox199.TabIndex = 206
        Me.TextBox200.Location = New System.Drawing.Point(403, 337)
        Me.TextBox200.Name = "TextBox200"
        Me.TextBox200.Size = New System.Drawing.Size(46, 26)
        Me.TextBox200.TabIndex = 205
        Me.CheckBox236.AutoSize = True
        Me.CheckBox236.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox236.Location = New System.Drawing.Point(516, 339)
        Me.CheckBox236.Name = "CheckBox236"
        Me.CheckBox236.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox236.Size = New System.Drawing.Size(123, 22)
        Me.CheckBox236.TabIndex = 204
        Me.CheckBox236.Text = "إظهار عمود الموقع"
        Me.TextBox201.Location = New System.Drawing.Point(404, 193)
        Me.TextBox201.Name = "TextBox201"
        Me.TextBox201.Size = New System.Drawing.Size(46, 26)
        Me.TextBox201.TabIndex = 201
        Me.CheckBox237.AutoSize = True
        Me.CheckBox237.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox237.Location = New System.Drawing.Point(460, 195)
        Me.CheckBox237.Name = "CheckBox237"
        Me.CheckBox237.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox237.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox237.TabIndex = 200
        Me.CheckBox237.Text = "إظهار عمود العرض × الارتفاع"
        Me.TextBox203.Location = New System.Drawing.Point(454, 164)
        Me.TextBox203.Name = "TextBox203"
        Me.TextBox203.Size = New System.Drawing.Size(88, 26)
        Me.TextBox203.TabIndex = 199
        Me.TextBox203.Text = "اللون"
        Me.TextBox204.Location = New System.Drawing.Point(404, 164)
        Me.TextBox204.Name = "TextBox204"
        Me.TextBox204.Size = New System.Drawing.Size(46, 26)
        Me.TextBox204.TabIndex = 198
        Me.CheckBox239.AutoSize = True
        Me.CheckBox239.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox239.Location = New System.Drawing.Point(550, 166)
        Me.CheckBox239.Name = "CheckBox239"
        Me.CheckBox239.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox239.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox239.TabIndex = 197
        Me.CheckBox239.Text = "إظهار عمود "
        Me.CheckBox240.AutoSize = True
        Me.CheckBox240.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox240.Location = New System.Drawing.Point(164, 61)
        Me.CheckBox240.Name = "CheckBox240"
        Me.CheckBox240.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox240.Size = New System.Drawing.Size(101, 22)
        Me.CheckBox240.TabIndex = 196
        Me.CheckBox240.Text = "استخدام باركود"
        Me.TextBox205.Location = New System.Drawing.Point(404, 280)
        Me.TextBox205.Name = "TextBox205"
        Me.TextBox205.Size = New System.Drawing.Size(46, 26)
        Me.TextBox205.TabIndex = 195
        Me.TextBox206.Location = New System.Drawing.Point(454, 135)
        Me.TextBox206.Name = "TextBox206"
        Me.TextBox206.Size = New System.Drawing.Size(88, 26)
        Me.TextBox206.TabIndex = 194
        Me.TextBox206.Text = "القياس"
        Me.TextBox207.Location = New System.Drawing.Point(454, 106)
        Me.TextBox207.Name = "TextBox207"
        Me.TextBox207.Size = New System.Drawing.Size(88, 26)
        Me.TextBox207.TabIndex = 193
        Me.TextBox207.Text = "البيـان"
        Me.CheckBox243.AutoSize = True
        Me.CheckBox243.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox243.Location = New System.Drawing.Point(504, 282)
        Me.CheckBox243.Name = "CheckBox243"
        Me.CheckBox243.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox243.Size = New System.Drawing.Size(136, 22)
        Me.CheckBox243.TabIndex = 192
        Me.CheckBox243.Text = "إظهار عمود الصلاحية"
        Me.CheckBox244.AutoSize = True
        Me.CheckBox244.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox244.Location = New System.Drawing.Point(500, 79)
        Me.CheckBox244.Name = "CheckBox244"
        Me.CheckBox244.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox244.Size = New System.Drawing.Size(140, 22)
        Me.CheckBox244.TabIndex = 191
        Me.CheckBox244.Text = "إظهار عمود اسم المادة"
        Me.TextBox208.Location = New System.Drawing.Point(404, 77)
        Me.TextBox208.Name = "TextBox208"
        Me.TextBox208.Size = New System.Drawing.Size(46, 26)
        Me.TextBox208.TabIndex = 190
        Me.Label249.AutoSize = True
        Me.Label249.BackColor = System.Drawing.Color.Lavender
        Me.Label249.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label249.ForeColor = System.Drawing.Color.Black
        Me.Label249.Location = New System.Drawing.Point(395, 14)
        Me.Label249.Name = "Label249"
        Me.Label249.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label249.Size = New System.Drawing.Size(66, 24)
        Me.Label249.TabIndex = 189
        Me.Label249.Text = "عرض العمود"
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox209.Location = New System.Drawing.Point(404, 309)
        Me.TextBox209.Name = "TextBox209"
        Me.TextBox209.Size = New System.Drawing.Size(46, 26)
        Me.TextBox209.TabIndex = 188
        Me.TextBox211.Location = New System.Drawing.Point(404, 222)
        Me.TextBox211.Name = "TextBox211"
        Me.TextBox211.Size = New System.Drawing.Size(46, 26)
        Me.TextBox211.TabIndex = 185
        Me.TextBox212.Location = New System.Drawing.Point(404, 135)
        Me.TextBox212.Name = "TextBox212"
        Me.TextBox212.Size = New System.Drawing.Size(46, 26)
        Me.TextBox212.TabIndex = 183
        Me.TextBox213.Location = New System.Drawing.Point(404, 106)
        Me.TextBox213.Name = "TextBox213"
        Me.TextBox213.Size = New System.Drawing.Size(46, 26)
        Me.TextBox213.TabIndex = 182
        Me.TextBox214.Location = New System.Drawing.Point(404, 48)
        Me.TextBox214.Name = "TextBox214"
        Me.TextBox214.Size = New System.Drawing.Size(46, 26)
        Me.TextBox214.TabIndex = 181
        Me.CheckBox245.AutoSize = True
        Me.CheckBox245.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox245.Location = New System.Drawing.Point(500, 50)
        Me.CheckBox245.Name = "CheckBox245"
        Me.CheckBox245.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox245.Size = New System.Drawing.Size(140, 22)
        Me.CheckBox245.TabIndex = 178
        Me.CheckBox245.Text = "إظهار عمود رمز المادة"
        Me.CheckBox246.AutoSize = True
        Me.CheckBox246.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox246.Location = New System.Drawing.Point(503, 311)
        Me.CheckBox246.Name = "CheckBox246"
        Me.CheckBox246.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox246.Size = New System.Drawing.Size(137, 22)
        Me.CheckBox246.TabIndex = 177
        Me.CheckBox246.Text = "إظهار عمود المستودع"
        Me.CheckBox248.AutoSize = True
        Me.CheckBox248.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox248.Location = New System.Drawing.Point(470, 224)
        Me.CheckBox248.Name = "CheckBox248"
        Me.CheckBox248.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox248.Size = New System.Drawing.Size(170, 22)
        Me.CheckBox248.TabIndex = 175
        Me.CheckBox248.Text = "إظهار عمود الوحدة الحسابية"
        Me.CheckBox249.AutoSize = True
    End Sub

End Class
