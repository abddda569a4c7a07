Partial Class Form72
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(98, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 984
        Me.Label9.Text = "تباعد الأزرار"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox3.Location = New System.Drawing.Point(44, 167)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(46, 22)
        Me.TextBox3.TabIndex = 983
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(44, 191)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 22)
        Me.Label11.TabIndex = 982
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(96, 188)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(161, 25)
        Me.Label13.TabIndex = 981
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(261, 186)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(41, 29)
        Me.Button1.TabIndex = 980
        Me.Button1.Text = "الخط"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button1.UseVisualStyleBackColor = True
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(218, 139)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(87, 16)
        Me.Label14.TabIndex = 979
        Me.Label14.Text = "قياس ازرار المواد"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(98, 143)
        Me.Label77.Name = "Label77"
        Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label77.Size = New System.Drawing.Size(69, 16)
        Me.Label77.TabIndex = 978
        Me.Label77.Text = "ارتفاع الأزرار"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(228, 167)
        Me.Label78.Name = "Label78"
        Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label78.Size = New System.Drawing.Size(69, 16)
        Me.Label78.TabIndex = 977
        Me.Label78.Text = "عرض الأزرار"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox6.Location = New System.Drawing.Point(44, 144)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(46, 22)
        Me.TextBox6.TabIndex = 976
        Me.TextBox24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox24.Location = New System.Drawing.Point(177, 164)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(46, 22)
        Me.TextBox24.TabIndex = 975
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(94, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 974
        Me.Label8.Text = "تباعد الأزرار"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox2.Location = New System.Drawing.Point(44, 63)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(46, 22)
        Me.TextBox2.TabIndex = 973
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(44, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 22)
        Me.Label5.TabIndex = 972
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(96, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(161, 25)
        Me.Label6.TabIndex = 971
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button106.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button106.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button106.Location = New System.Drawing.Point(261, 108)
        Me.Button106.Name = "Button106"
        Me.Button106.Size = New System.Drawing.Size(41, 29)
        Me.Button106.TabIndex = 970
        Me.Button106.Text = "الخط"
        Me.Button106.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button106.UseVisualStyleBackColor = True
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(196, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(110, 16)
        Me.Label4.TabIndex = 193
        Me.Label4.Text = "قياس ازرار المجموعات"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label129.ForeColor = System.Drawing.Color.Black
        Me.Label129.Location = New System.Drawing.Point(94, 88)
        Me.Label129.Name = "Label129"
        Me.Label129.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label129.Size = New System.Drawing.Size(69, 16)
        Me.Label129.TabIndex = 192
        Me.Label129.Text = "ارتفاع الأزرار"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label126.ForeColor = System.Drawing.Color.Black
        Me.Label126.Location = New System.Drawing.Point(228, 88)
        Me.Label126.Name = "Label126"
        Me.Label126.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label126.Size = New System.Drawing.Size(69, 16)
        Me.Label126.TabIndex = 191
        Me.Label126.Text = "عرض الأزرار"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label69.BackColor = System.Drawing.Color.Lavender
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label69.ForeColor = System.Drawing.Color.Red
        Me.Label69.Location = New System.Drawing.Point(391, 31)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label69.Size = New System.Drawing.Size(255, 27)
        Me.Label69.TabIndex = 169
        Me.Label69.Text = "خيارات الإظهار"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox90.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox90.Location = New System.Drawing.Point(44, 88)
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(46, 22)
        Me.TextBox90.TabIndex = 190
        Me.TextBox98.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox98.Location = New System.Drawing.Point(177, 85)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(46, 22)
        Me.TextBox98.TabIndex = 181
        Me.Label125.BackColor = System.Drawing.Color.Lavender
        Me.Label125.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label125.ForeColor = System.Drawing.Color.Red
        Me.Label125.Location = New System.Drawing.Point(45, 32)
        Me.Label125.Name = "Label125"
        Me.Label125.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label125.Size = New System.Drawing.Size(258, 27)
        Me.Label125.TabIndex = 170
        Me.Label125.Text = "خيارات العمل"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TabPage12.Controls.Add(Me.RadioButton102)
        Me.TabPage12.Controls.Add(Me.RadioButton103)
        Me.TabPage12.Controls.Add(Me.RadioButton104)
        Me.TabPage12.Controls.Add(Me.TextBox123)
        Me.TabPage12.Controls.Add(Me.TextBox122)
        Me.TabPage12.Controls.Add(Me.CheckBox148)
        Me.TabPage12.Controls.Add(Me.TextBox113)
        Me.TabPage12.Controls.Add(Me.CheckBox147)
        Me.TabPage12.Controls.Add(Me.TextBox99)
        Me.TabPage12.Controls.Add(Me.CheckBox146)
        Me.TabPage12.Controls.Add(Me.TextBox97)
        Me.TabPage12.Controls.Add(Me.CheckBox145)
        Me.TabPage12.Controls.Add(Me.TextBox25)
        Me.TabPage12.Controls.Add(Me.CheckBox144)
        Me.TabPage12.Controls.Add(Me.Label83)
        Me.TabPage12.Controls.Add(Me.TextBox92)
        Me.TabPage12.Controls.Add(Me.CheckBox1)
        Me.TabPage12.Controls.Add(Me.TextBox96)
        Me.TabPage12.Controls.Add(Me.CheckBox78)
        Me.TabPage12.Controls.Add(Me.CheckBox81)
        Me.TabPage12.Controls.Add(Me.TextBox100)
        Me.TabPage12.Controls.Add(Me.TextBox105)
        Me.TabPage12.Controls.Add(Me.TextBox109)
        Me.TabPage12.Controls.Add(Me.TextBox110)
        Me.TabPage12.Controls.Add(Me.TextBox112)
        Me.TabPage12.Controls.Add(Me.CheckBox83)
        Me.TabPage12.Controls.Add(Me.CheckBox84)
        Me.TabPage12.Controls.Add(Me.CheckBox141)
        Me.TabPage12.Controls.Add(Me.CheckBox142)
        Me.TabPage12.Controls.Add(Me.Label130)
        Me.TabPage12.Controls.Add(Me.Label82)
        Me.TabPage12.Controls.Add(Me.CheckBox149)
        Me.TabPage12.Location = New System.Drawing.Point(4, 28)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(665, 503)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "خيارات طباعة الفاتورة"
        Me.TabPage12.UseVisualStyleBackColor = True
        Me.RadioButton102.AutoSize = True
        Me.RadioButton102.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton102.Location = New System.Drawing.Point(357, 111)
        Me.RadioButton102.Name = "RadioButton102"
        Me.RadioButton102.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton102.TabIndex = 1074
        Me.RadioButton102.TabStop = True
        Me.RadioButton102.Text = "كلاهما"
        Me.RadioButton102.UseVisualStyleBackColor = True
        Me.RadioButton103.AutoSize = True
        Me.RadioButton103.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton103.Location = New System.Drawing.Point(335, 92)
        Me.RadioButton103.Name = "RadioButton103"
        Me.RadioButton103.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton103.TabIndex = 1073
        Me.RadioButton103.Text = "اجنبي"
        Me.RadioButton103.UseVisualStyleBackColor = True
        Me.RadioButton104.AutoSize = True
        Me.RadioButton104.Checked = True
        Me.RadioButton104.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton104.Location = New System.Drawing.Point(388, 92)
        Me.RadioButton104.Name = "RadioButton104"
        Me.RadioButton104.Size = New System.Drawing.Size(51, 20)
        Me.RadioButton104.TabIndex = 1072
        Me.RadioButton104.TabStop = True
        Me.RadioButton104.Text = "عربي"
        Me.RadioButton104.UseVisualStyleBackColor = True
        Me.TextBox123.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox123.Location = New System.Drawing.Point(444, 389)
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.Size = New System.Drawing.Size(46, 22)
        Me.TextBox123.TabIndex = 1068
        Me.TextBox122.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox122.Location = New System.Drawing.Point(364, 62)
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Size = New System.Drawing.Size(46, 22)
        Me.TextBox122.TabIndex = 1049
        Me.CheckBox148.AutoSize = True
        Me.CheckBox148.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox148.Location = New System.Drawing.Point(491, 388)
        Me.CheckBox148.Name = "CheckBox148"
        Me.CheckBox148.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox148.Size = New System.Drawing.Size(145, 20)
        Me.CheckBox148.TabIndex = 1048
        Me.CheckBox148.Text = "طباعة حدود الجدول بسماكة"
        Me.TextBox113.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox113.Location = New System.Drawing.Point(444, 331)
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(46, 22)
        Me.TextBox113.TabIndex = 1037
        Me.CheckBox147.AutoSize = True
        Me.CheckBox147.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox147.Location = New System.Drawing.Point(515, 329)
        Me.CheckBox147.Name = "CheckBox147"
        Me.CheckBox147.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox147.Size = New System.Drawing.Size(121, 20)
        Me.CheckBox147.TabIndex = 1036
        Me.CheckBox147.Text = "طباعة عامود الاجمالي"
        Me.TextBox99.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox99.Location = New System.Drawing.Point(444, 301)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(46, 22)
        Me.TextBox99.TabIndex = 1035
        Me.CheckBox146.AutoSize = True
        Me.CheckBox146.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox146.Location = New System.Drawing.Point(516, 299)
        Me.CheckBox146.Name = "CheckBox146"
        Me.CheckBox146.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox146.Size = New System.Drawing.Size(120, 20)
        Me.CheckBox146.TabIndex = 1034
        Me.CheckBox146.Text = "طباعة عامود الافرادي"
        Me.TextBox97.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox97.Location = New System.Drawing.Point(444, 241)
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(46, 22)
        Me.TextBox97.TabIndex = 1033
        Me.CheckBox145.AutoSize = True
        Me.CheckBox145.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox145.Location = New System.Drawing.Point(525, 239)
        Me.CheckBox145.Name = "CheckBox145"
        Me.CheckBox145.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox145.Size = New System.Drawing.Size(111, 20)
        Me.CheckBox145.TabIndex = 1032
        Me.CheckBox145.Text = "طباعة عامود السعر"
        Me.TextBox25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(444, 181)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(46, 22)
        Me.TextBox25.TabIndex = 1031
        Me.CheckBox144.AutoSize = True
        Me.CheckBox144.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox144.Location = New System.Drawing.Point(525, 179)
        Me.CheckBox144.Name = "CheckBox144"
        Me.CheckBox144.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox144.Size = New System.Drawing.Size(111, 20)
        Me.CheckBox144.TabIndex = 1030
        Me.CheckBox144.Text = "طباعة عامود الكمية"
        Me.Label83.BackColor = System.Drawing.Color.Lavender
        Me.Label83.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Red
        Me.Label83.Location = New System.Drawing.Point(358, 14)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label83.Size = New System.Drawing.Size(286, 27)
        Me.Label83.TabIndex = 1029
        Me.Label83.Text = "خيارات الطباعة"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox92.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox92.Location = New System.Drawing.Point(444, 151)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(46, 22)
        Me.TextBox92.TabIndex = 1027
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(528, 149)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox1.Size = New System.Drawing.Size(108, 20)
        Me.CheckBox1.TabIndex = 1026
        Me.CheckBox1.Text = "طباعة عامود اللون"
        Me.TextBox96.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox96.Location = New System.Drawing.Point(444, 361)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(46, 22)
        Me.TextBox96.TabIndex = 1025
        Me.CheckBox78.AutoSize = True
        Me.CheckBox78.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox78.Location = New System.Drawing.Point(511, 359)
        Me.CheckBox78.Name = "CheckBox78"
        Me.CheckBox78.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox78.Size = New System.Drawing.Size(125, 20)
        Me.CheckBox78.TabIndex = 1022
        Me.CheckBox78.Text = "طباعة عامود الصلاحية"
        Me.CheckBox81.AutoSize = True
        Me.CheckBox81.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox81.Location = New System.Drawing.Point(509, 89)
        Me.CheckBox81.Name = "CheckBox81"
        Me.CheckBox81.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox81.Size = New System.Drawing.Size(128, 20)
        Me.CheckBox81.TabIndex = 1021
        Me.CheckBox81.Text = "طباعة عامود اسم المادة"
        Me.TextBox100.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox100.Location = New System.Drawing.Point(445, 91)
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(46, 22)
        Me.TextBox100.TabIndex = 1020
        Me.TextBox105.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox105.Location = New System.Drawing.Point(444, 271)
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(46, 22)
        Me.TextBox105.TabIndex = 1018
        Me.TextBox109.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox109.Location = New System.Drawing.Point(444, 211)
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(46, 22)
        Me.TextBox109.TabIndex = 1017
        Me.TextBox110.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox110.Location = New System.Drawing.Point(444, 121)
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(46, 22)
        Me.TextBox110.TabIndex = 1016
        Me.TextBox112.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox112.Location = New System.Drawing.Point(445, 61)
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(46, 22)
        Me.TextBox112.TabIndex = 1014
        Me.CheckBox83.AutoSize = True
        Me.CheckBox83.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox83.Location = New System.Drawing.Point(508, 59)
        Me.CheckBox83.Name = "CheckBox83"
        Me.CheckBox83.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox83.Size = New System.Drawing.Size(129, 20)
        Me.CheckBox83.TabIndex = 1013
        Me.CheckBox83.Text = "طباعة عامود رمز المادة"
        Me.CheckBox84.AutoSize = True
        Me.CheckBox84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox84.Location = New System.Drawing.Point(523, 209)
        Me.CheckBox84.Name = "CheckBox84"
        Me.CheckBox84.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox84.Size = New System.Drawing.Size(113, 20)
        Me.CheckBox84.TabIndex = 1012
        Me.CheckBox84.Text = "طباعة عامود الوحدة"
        Me.CheckBox141.AutoSize = True
        Me.CheckBox141.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox141.Location = New System.Drawing.Point(522, 269)
        Me.CheckBox141.Name = "CheckBox141"
        Me.CheckBox141.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox141.Size = New System.Drawing.Size(114, 20)
        Me.CheckBox141.TabIndex = 1011
        Me.CheckBox141.Text = "طباعة عامود الخصم"
        Me.CheckBox142.AutoSize = True
        Me.CheckBox142.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox142.Location = New System.Drawing.Point(521, 119)
        Me.CheckBox142.Name = "CheckBox142"
        Me.CheckBox142.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox142.Size = New System.Drawing.Size(115, 20)
        Me.CheckBox142.TabIndex = 1010
        Me.CheckBox142.Text = "طباعة عامود القياس"
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.Black
        Me.Label130.Location = New System.Drawing.Point(358, 44)
        Me.Label130.Name = "Label130"
        Me.Label130.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label130.Size = New System.Drawing.Size(66, 16)
        Me.Label130.TabIndex = 1050
        Me.Label130.Text = "ارتفاع السطر"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(439, 43)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label82.Size = New System.Drawing.Size(65, 16)
        Me.Label82.TabIndex = 1019
        Me.Label82.Text = "عرض العمود"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CheckBox149.AutoSize = True
        Me.CheckBox149.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox149.Location = New System.Drawing.Point(449, 415)
        Me.CheckBox149.Name = "CheckBox149"
        Me.CheckBox149.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox149.Size = New System.Drawing.Size(187, 20)
        Me.CheckBox149.TabIndex = 1069
        Me.CheckBox149.Text = "طباعة مباشرة الى الطابعة الافتراضية"
        Me.TabPage35.Controls.Add(Me.Label275)
        Me.TabPage35.Controls.Add(Me.Button15)
        Me.TabPage35.Controls.Add(Me.Label276)
        Me.TabPage35.Controls.Add(Me.Label282)
        Me.TabPage35.Controls.Add(Me.Button16)
        Me.TabPage35.Controls.Add(Me.Button14)
        Me.TabPage35.Controls.Add(Me.PictureBox1)
        Me.TabPage35.Controls.Add(Me.Button5)
        Me.TabPage35.Controls.Add(Me.Button13)
        Me.TabPage35.Controls.Add(Me.Label150)
        Me.TabPage35.Controls.Add(Me.TextBox114)
        Me.TabPage35.Controls.Add(Me.Label162)
        Me.TabPage35.Controls.Add(Me.Label84)
        Me.TabPage35.Controls.Add(Me.Label155)
        Me.TabPage35.Controls.Add(Me.TextBox115)
        Me.TabPage35.Controls.Add(Me.Button8)
        Me.TabPage35.Controls.Add(Me.TextBox116)
        Me.TabPage35.Controls.Add(Me.Button6)
        Me.TabPage35.Controls.Add(Me.TextBox117)
        Me.TabPage35.Controls.Add(Me.Label164)
        Me.TabPage35.Controls.Add(Me.ComboBox60)
        Me.TabPage35.Controls.Add(Me.Button3)
        Me.TabPage35.Controls.Add(Me.TextBox121)
        Me.TabPage35.Controls.Add(Me.Label163)
        Me.TabPage35.Controls.Add(Me.Label241)
        Me.TabPage35.Controls.Add(Me.Label135)
        Me.TabPage35.Controls.Add(Me.Label124)
        Me.TabPage35.Controls.Add(Me.Button7)
        Me.TabPage35.Controls.Add(Me.TextBox120)
        Me.TabPage35.Controls.Add(Me.Label142)
        Me.TabPage35.Controls.Add(Me.Button9)
        Me.TabPage35.Controls.Add(Me.Button10)
        Me.TabPage35.Controls.Add(Me.TextBox119)
        Me.TabPage35.Controls.Add(Me.Button4)
        Me.TabPage35.Controls.Add(Me.Label165)
        Me.TabPage35.Controls.Add(Me.Label166)
        Me.TabPage35.Controls.Add(Me.TextBox118)
        Me.TabPage35.Location = New System.Drawing.Point(4, 28)
        Me.TabPage35.Name = "TabPage35"
        Me.TabPage35.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage35.Size = New System.Drawing.Size(665, 503)
        Me.TabPage35.TabIndex = 3
        Me.TabPage35.Text = "مصمم الفاتورة"
        Me.TabPage35.UseVisualStyleBackColor = True
        Me.Label275.BackColor = System.Drawing.Color.Lavender
        Me.Label275.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label275.ForeColor = System.Drawing.Color.Red
        Me.Label275.Location = New System.Drawing.Point(20, 233)
        Me.Label275.Name = "Label275"
        Me.Label275.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label275.Size = New System.Drawing.Size(302, 27)
        Me.Label275.TabIndex = 1078
        Me.Label275.Text = "جدول فاتورة الطلب"
        Me.Label275.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(278, 262)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(41, 29)
        Me.Button15.TabIndex = 1079
        Me.Button15.Text = "الخط"
        Me.Button15.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button15.UseVisualStyleBackColor = True
        Me.Label276.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label276.BackColor = System.Drawing.Color.White
        Me.Label276.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label276.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label276.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label276.Location = New System.Drawing.Point(103, 263)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(171, 27)
        Me.Label276.TabIndex = 1080
        Me.Label276.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label282.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label282.BackColor = System.Drawing.Color.White
        Me.Label282.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label282.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label282.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label282.Location = New System.Drawing.Point(52, 263)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(46, 27)
        Me.Label282.TabIndex = 1081
        Me.Label282.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(21, 262)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(25, 29)
        Me.Button16.TabIndex = 1082
        Me.Button16.Text = "B"
        Me.Button16.UseVisualStyleBackColor = True
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(366, 14)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(73, 29)
        Me.Button14.TabIndex = 1077
        Me.Button14.Text = "مسح الشعار"
        Me.Button14.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button14.UseVisualStyleBackColor = True
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(455, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(70, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1075
        Me.PictureBox1.TabStop = False
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(21, 128)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 29)
        Me.Button5.TabIndex = 1058
        Me.Button5.Text = "B"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(541, 14)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(73, 29)
        Me.Button13.TabIndex = 1076
        Me.Button13.Text = "تغير الشعار"
        Me.Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button13.UseVisualStyleBackColor = True
        Me.Label150.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label150.BackColor = System.Drawing.Color.White
        Me.Label150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label150.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label150.Location = New System.Drawing.Point(52, 129)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(46, 27)
        Me.Label150.TabIndex = 1057
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox114.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox114.Location = New System.Drawing.Point(339, 84)
        Me.TextBox114.Multiline = True
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox114.Size = New System.Drawing.Size(302, 44)
        Me.TextBox114.TabIndex = 1038
        Me.TextBox114.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label162.BackColor = System.Drawing.Color.Lavender
        Me.Label162.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.ForeColor = System.Drawing.Color.Red
        Me.Label162.Location = New System.Drawing.Point(339, 232)
        Me.Label162.Name = "Label162"
        Me.Label162.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label162.Size = New System.Drawing.Size(302, 27)
        Me.Label162.TabIndex = 1059
        Me.Label162.Text = "جدول فاتورة العميل"
        Me.Label162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label84.BackColor = System.Drawing.Color.Lavender
        Me.Label84.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Red
        Me.Label84.Location = New System.Drawing.Point(339, 55)
        Me.Label84.Name = "Label84"
        Me.Label84.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label84.Size = New System.Drawing.Size(302, 27)
        Me.Label84.TabIndex = 1039
        Me.Label84.Text = "رأس الفاتورة"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label155.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label155.BackColor = System.Drawing.Color.White
        Me.Label155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label155.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label155.Location = New System.Drawing.Point(103, 129)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(171, 27)
        Me.Label155.TabIndex = 1056
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox115.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox115.Location = New System.Drawing.Point(339, 130)
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Size = New System.Drawing.Size(302, 22)
        Me.TextBox115.TabIndex = 1040
        Me.TextBox115.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(597, 261)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(41, 29)
        Me.Button8.TabIndex = 1060
        Me.Button8.Text = "الخط"
        Me.Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button8.UseVisualStyleBackColor = True
        Me.TextBox116.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox116.Location = New System.Drawing.Point(339, 154)
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Size = New System.Drawing.Size(302, 22)
        Me.TextBox116.TabIndex = 1041
        Me.TextBox116.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(278, 128)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(41, 29)
        Me.Button6.TabIndex = 1055
        Me.Button6.Text = "الخط"
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button6.UseVisualStyleBackColor = True
        Me.TextBox117.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox117.Location = New System.Drawing.Point(339, 178)
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.Size = New System.Drawing.Size(302, 22)
        Me.TextBox117.TabIndex = 1042
        Me.TextBox117.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label164.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label164.BackColor = System.Drawing.Color.White
        Me.Label164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label164.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label164.Location = New System.Drawing.Point(422, 262)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(171, 27)
        Me.Label164.TabIndex = 1061
        Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ComboBox60.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox60.FormattingEnabled = True
        Me.ComboBox60.Items.AddRange(New Object() {"الافراد", "العوائل"})
        Me.ComboBox60.Location = New System.Drawing.Point(407, 203)
        Me.ComboBox60.Name = "ComboBox60"
        Me.ComboBox60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox60.Size = New System.Drawing.Size(171, 26)
        Me.ComboBox60.TabIndex = 1071
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(22, 86)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 29)
        Me.Button3.TabIndex = 1054
        Me.Button3.Text = "B"
        Me.Button3.UseVisualStyleBackColor = True
        Me.TextBox121.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox121.Location = New System.Drawing.Point(339, 322)
        Me.TextBox121.Multiline = True
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox121.Size = New System.Drawing.Size(303, 97)
        Me.TextBox121.TabIndex = 1043
        Me.TextBox121.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label163.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label163.BackColor = System.Drawing.Color.White
        Me.Label163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label163.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label163.Location = New System.Drawing.Point(371, 262)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(46, 27)
        Me.Label163.TabIndex = 1062
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label241.AutoSize = True
        Me.Label241.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label241.ForeColor = System.Drawing.Color.Black
        Me.Label241.Location = New System.Drawing.Point(582, 208)
        Me.Label241.Name = "Label241"
        Me.Label241.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label241.Size = New System.Drawing.Size(55, 16)
        Me.Label241.TabIndex = 1070
        Me.Label241.Text = "اسم القسم "
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label135.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label135.BackColor = System.Drawing.Color.White
        Me.Label135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label135.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label135.Location = New System.Drawing.Point(53, 87)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(46, 27)
        Me.Label135.TabIndex = 1053
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label124.BackColor = System.Drawing.Color.Lavender
        Me.Label124.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.Red
        Me.Label124.Location = New System.Drawing.Point(339, 292)
        Me.Label124.Name = "Label124"
        Me.Label124.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label124.Size = New System.Drawing.Size(303, 27)
        Me.Label124.TabIndex = 1044
        Me.Label124.Text = "ذيل الفاتورة"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(340, 261)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(25, 29)
        Me.Button7.TabIndex = 1063
        Me.Button7.Text = "B"
        Me.Button7.UseVisualStyleBackColor = True
        Me.TextBox120.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox120.Location = New System.Drawing.Point(339, 424)
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Size = New System.Drawing.Size(303, 22)
        Me.TextBox120.TabIndex = 1045
        Me.TextBox120.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label142.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label142.BackColor = System.Drawing.Color.White
        Me.Label142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label142.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label142.Location = New System.Drawing.Point(104, 87)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(171, 27)
        Me.Label142.TabIndex = 1052
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(22, 465)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(25, 29)
        Me.Button9.TabIndex = 1067
        Me.Button9.Text = "B"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(279, 465)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(41, 29)
        Me.Button10.TabIndex = 1064
        Me.Button10.Text = "الخط"
        Me.Button10.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button10.UseVisualStyleBackColor = True
        Me.TextBox119.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox119.Location = New System.Drawing.Point(339, 448)
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Size = New System.Drawing.Size(303, 22)
        Me.TextBox119.TabIndex = 1046
        Me.TextBox119.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(279, 86)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(41, 29)
        Me.Button4.TabIndex = 1051
        Me.Button4.Text = "الخط"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button4.UseVisualStyleBackColor = True
        Me.Label165.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label165.BackColor = System.Drawing.Color.White
        Me.Label165.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label165.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label165.Location = New System.Drawing.Point(53, 466)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(46, 27)
        Me.Label165.TabIndex = 1066
        Me.Label165.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label166.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label166.BackColor = System.Drawing.Color.White
        Me.Label166.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label166.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label166.Location = New System.Drawing.Point(104, 466)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(171, 27)
        Me.Label166.TabIndex = 1065
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox118.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox118.Location = New System.Drawing.Point(339, 472)
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Size = New System.Drawing.Size(303, 22)
        Me.TextBox118.TabIndex = 1047
        Me.TextBox118.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TabPage13.Controls.Add(Me.Label274)
        Me.TabPage13.Controls.Add(Me.DataGridView7)
        Me.TabPage13.Controls.Add(Me.ListBox37)
        Me.TabPage13.Controls.Add(Me.Label239)
        Me.TabPage13.Controls.Add(Me.ComboBox59)
        Me.TabPage13.Controls.Add(Me.Label76)
        Me.TabPage13.Controls.Add(Me.ComboBox54)
        Me.TabPage13.Controls.Add(Me.Label151)
        Me.TabPage13.Controls.Add(Me.TextBox102)
        Me.TabPage13.Controls.Add(Me.Label145)
        Me.TabPage13.Controls.Add(Me.Label148)
        Me.TabPage13.Controls.Add(Me.ComboBox32)
        Me.TabPage13.Controls.Add(Me.Label152)
        Me.TabPage13.Controls.Add(Me.Label153)
        Me.TabPage13.Controls.Add(Me.TextBox104)
        Me.TabPage13.Controls.Add(Me.Label156)
        Me.TabPage13.Controls.Add(Me.TextBox106)
        Me.TabPage13.Controls.Add(Me.Label157)
        Me.TabPage13.Controls.Add(Me.ComboBox33)
        Me.TabPage13.Controls.Add(Me.TextBox107)
        Me.TabPage13.Controls.Add(Me.ComboBox34)
        Me.TabPage13.Controls.Add(Me.Label159)
        Me.TabPage13.Controls.Add(Me.Label160)
        Me.TabPage13.Controls.Add(Me.ComboBox35)
        Me.TabPage13.Controls.Add(Me.Label161)
        Me.TabPage13.Controls.Add(Me.Label144)
        Me.TabPage13.Controls.Add(Me.Label149)
        Me.TabPage13.Controls.Add(Me.Label154)
        Me.TabPage13.Controls.Add(Me.Label158)
        Me.TabPage13.Controls.Add(Me.ListBox41)
        Me.TabPage13.Controls.Add(Me.TextBox108)
        Me.TabPage13.Controls.Add(Me.ListBox40)
        Me.TabPage13.Controls.Add(Me.ListBox3)
        Me.TabPage13.Controls.Add(Me.ListBox42)
        Me.TabPage13.Location = New System.Drawing.Point(4, 28)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(665, 503)
        Me.TabPage13.TabIndex = 0
        Me.TabPage13.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage13.UseVisualStyleBackColor = True
        Me.Label274.AutoSize = True
        Me.Label274.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label274.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label274.Location = New System.Drawing.Point(542, 295)
        Me.Label274.Name = "Label274"
        Me.Label274.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label274.Size = New System.Drawing.Size(84, 18)
        Me.Label274.TabIndex = 782
        Me.Label274.Text = "تخصيص السعر"
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DataGridView7.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView7.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DataGridView7.Location = New System.Drawing.Point(206, 291)
        Me.DataGridView7.MultiSelect = False
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridView7.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView7.RowHeadersWidth = 50
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DataGridView7.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView7.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DataGridView7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView7.Size = New System.Drawing.Size(334, 183)
        Me.DataGridView7.TabIndex = 781
        Me.DataGridView7.Visible = False
        Me.Column1.HeaderText = "نوع الطلب"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 120
        Me.Column2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column2.HeaderText = "السعر الافتراضي"
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column2.Width = 120
        Me.ListBox37.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox37.ItemHeight = 18
        Me.ListBox37.Location = New System.Drawing.Point(7, 219)
        Me.ListBox37.Name = "ListBox37"
        Me.ListBox37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox37.Size = New System.Drawing.Size(287, 148)
        Me.ListBox37.TabIndex = 190
        Me.ListBox37.Visible = False
        Me.Label239.AutoSize = True
        Me.Label239.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label239.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label239.Location = New System.Drawing.Point(544, 259)
        Me.Label239.Name = "Label239"
        Me.Label239.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label239.Size = New System.Drawing.Size(116, 18)
        Me.Label239.TabIndex = 780
        Me.Label239.Text = "نوع الطلب الافتراضي"
    End Sub

End Class
