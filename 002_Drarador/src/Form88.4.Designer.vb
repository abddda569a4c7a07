Partial Class Form88
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form88))
        '
        'TextBox140
        '
        Me.TextBox140.Location = New System.Drawing.Point(9, 53)
        Me.TextBox140.Multiline = True
        Me.TextBox140.Name = "TextBox140"
        Me.TextBox140.Size = New System.Drawing.Size(357, 35)
        Me.TextBox140.TabIndex = 0
        '
        'Label172
        '
        Me.Label172.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label172.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label172.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.Location = New System.Drawing.Point(372, 53)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(267, 35)
        Me.Label172.TabIndex = 101
        Me.Label172.Text = "رقم العقار"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox141
        '
        Me.TextBox141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox141.Location = New System.Drawing.Point(9, 953)
        Me.TextBox141.Multiline = True
        Me.TextBox141.Name = "TextBox141"
        Me.TextBox141.Size = New System.Drawing.Size(357, 35)
        Me.TextBox141.TabIndex = 32
        '
        'Label173
        '
        Me.Label173.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label173.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label173.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.Location = New System.Drawing.Point(372, 953)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(267, 35)
        Me.Label173.TabIndex = 99
        Me.Label173.Text = "عداد كهرباء"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox142
        '
        Me.TextBox142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox142.Location = New System.Drawing.Point(9, 827)
        Me.TextBox142.Multiline = True
        Me.TextBox142.Name = "TextBox142"
        Me.TextBox142.Size = New System.Drawing.Size(357, 35)
        Me.TextBox142.TabIndex = 29
        '
        'Label174
        '
        Me.Label174.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label174.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label174.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.Location = New System.Drawing.Point(9, 909)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(630, 35)
        Me.Label174.TabIndex = 96
        Me.Label174.Text = "تجهيزات العقار الإضافية"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox143
        '
        Me.TextBox143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox143.Location = New System.Drawing.Point(9, 581)
        Me.TextBox143.Multiline = True
        Me.TextBox143.Name = "TextBox143"
        Me.TextBox143.Size = New System.Drawing.Size(357, 35)
        Me.TextBox143.TabIndex = 17
        '
        'TextBox144
        '
        Me.TextBox144.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox144.Location = New System.Drawing.Point(9, 540)
        Me.TextBox144.Multiline = True
        Me.TextBox144.Name = "TextBox144"
        Me.TextBox144.Size = New System.Drawing.Size(357, 35)
        Me.TextBox144.TabIndex = 15
        '
        'Label177
        '
        Me.Label177.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label177.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label177.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.Location = New System.Drawing.Point(9, 499)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(630, 35)
        Me.Label177.TabIndex = 77
        Me.Label177.Text = "محتويات الارض"
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label178
        '
        Me.Label178.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label178.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label178.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.Location = New System.Drawing.Point(9, 12)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(630, 35)
        Me.Label178.TabIndex = 76
        Me.Label178.Text = "معلومات ومواصفات الأرض"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(8, 1456)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(0, 16)
        Me.Label179.TabIndex = 43
        '
        'TextBox146
        '
        Me.TextBox146.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox146.Location = New System.Drawing.Point(9, 377)
        Me.TextBox146.Multiline = True
        Me.TextBox146.Name = "TextBox146"
        Me.TextBox146.Size = New System.Drawing.Size(357, 35)
        Me.TextBox146.TabIndex = 11
        '
        'Label181
        '
        Me.Label181.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label181.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label181.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(372, 377)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(267, 35)
        Me.Label181.TabIndex = 24
        Me.Label181.Text = "مدة التسليم"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox147
        '
        Me.TextBox147.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox147.Location = New System.Drawing.Point(9, 214)
        Me.TextBox147.Multiline = True
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Size = New System.Drawing.Size(357, 35)
        Me.TextBox147.TabIndex = 4
        '
        'Label182
        '
        Me.Label182.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label182.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label182.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.Location = New System.Drawing.Point(372, 214)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(267, 35)
        Me.Label182.TabIndex = 20
        Me.Label182.Text = "اتجاهات العقار"
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label183
        '
        Me.Label183.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label183.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label183.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label183.Location = New System.Drawing.Point(372, 295)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(267, 35)
        Me.Label183.TabIndex = 18
        Me.Label183.Text = "حالة الأرض"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox151
        '
        Me.TextBox151.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox151.Location = New System.Drawing.Point(9, 174)
        Me.TextBox151.Multiline = True
        Me.TextBox151.Name = "TextBox151"
        Me.TextBox151.Size = New System.Drawing.Size(357, 35)
        Me.TextBox151.TabIndex = 3
        '
        'Label186
        '
        Me.Label186.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label186.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label186.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.Location = New System.Drawing.Point(372, 174)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(267, 35)
        Me.Label186.TabIndex = 12
        Me.Label186.Text = "الحالة العقارية والقانونية"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox152
        '
        Me.TextBox152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox152.Location = New System.Drawing.Point(9, 94)
        Me.TextBox152.Multiline = True
        Me.TextBox152.Name = "TextBox152"
        Me.TextBox152.Size = New System.Drawing.Size(357, 35)
        Me.TextBox152.TabIndex = 1
        '
        'Label187
        '
        Me.Label187.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label187.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label187.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.Location = New System.Drawing.Point(372, 94)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(267, 35)
        Me.Label187.TabIndex = 10
        Me.Label187.Text = "المنطقة العقارية"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Location = New System.Drawing.Point(13, 459)
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox13.Size = New System.Drawing.Size(417, 108)
        Me.TextBox13.TabIndex = 163
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(436, 458)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(222, 109)
        Me.Label35.TabIndex = 162
        Me.Label35.Text = "ملاحظات قانونية أخرى"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(13, 418)
        Me.TextBox12.Multiline = True
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(417, 35)
        Me.TextBox12.TabIndex = 161
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(13, 378)
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(417, 35)
        Me.TextBox11.TabIndex = 160
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(13, 338)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(417, 35)
        Me.TextBox10.TabIndex = 159
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(13, 298)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(417, 35)
        Me.TextBox9.TabIndex = 158
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(436, 298)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(222, 35)
        Me.Label34.TabIndex = 157
        Me.Label34.Text = "قيمة الرهن"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(436, 219)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(222, 35)
        Me.Label32.TabIndex = 156
        Me.Label32.Text = "قضية 5"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(436, 179)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(222, 35)
        Me.Label31.TabIndex = 155
        Me.Label31.Text = "قضية 4"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(436, 139)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(222, 35)
        Me.Label30.TabIndex = 154
        Me.Label30.Text = "قضية 3"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(436, 99)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(222, 35)
        Me.Label29.TabIndex = 153
        Me.Label29.Text = "قضية 2"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox123
        '
        Me.TextBox123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox123.Location = New System.Drawing.Point(13, 258)
        Me.TextBox123.Multiline = True
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.Size = New System.Drawing.Size(417, 35)
        Me.TextBox123.TabIndex = 146
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label155.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.Location = New System.Drawing.Point(436, 418)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(222, 35)
        Me.Label155.TabIndex = 152
        Me.Label155.Text = "ذمم مالية أخرى"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox124
        '
        Me.TextBox124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox124.Location = New System.Drawing.Point(13, 219)
        Me.TextBox124.Multiline = True
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.Size = New System.Drawing.Size(417, 35)
        Me.TextBox124.TabIndex = 145
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label156.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.Location = New System.Drawing.Point(436, 378)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(222, 35)
        Me.Label156.TabIndex = 151
        Me.Label156.Text = "عوائق قانونية اخرى"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox125
        '
        Me.TextBox125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox125.Location = New System.Drawing.Point(13, 179)
        Me.TextBox125.Multiline = True
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.Size = New System.Drawing.Size(417, 35)
        Me.TextBox125.TabIndex = 144
        '
        'Label157
        '
        Me.Label157.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label157.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.Location = New System.Drawing.Point(436, 338)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(222, 35)
        Me.Label157.TabIndex = 150
        Me.Label157.Text = "موانع تعيق عملية نقل الملكية"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox126
        '
        Me.TextBox126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox126.Location = New System.Drawing.Point(13, 139)
        Me.TextBox126.Multiline = True
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.Size = New System.Drawing.Size(417, 35)
        Me.TextBox126.TabIndex = 143
        '
        'Label158
        '
        Me.Label158.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label158.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(436, 258)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(222, 35)
        Me.Label158.TabIndex = 149
        Me.Label158.Text = "رهن على العقار لصالح"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox128
        '
        Me.TextBox128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox128.Location = New System.Drawing.Point(13, 59)
        Me.TextBox128.Multiline = True
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Size = New System.Drawing.Size(417, 35)
        Me.TextBox128.TabIndex = 142
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label160.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(436, 59)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(222, 35)
        Me.Label160.TabIndex = 148
        Me.Label160.Text = "قضية 1"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label161.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label161.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.Location = New System.Drawing.Point(13, 18)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(645, 35)
        Me.Label161.TabIndex = 147
        Me.Label161.Text = "حالة العقار االقانونية والقضايا والرهن"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox23
        '
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Location = New System.Drawing.Point(13, 99)
        Me.TextBox23.Multiline = True
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(417, 35)
        Me.TextBox23.TabIndex = 141
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox14.Location = New System.Drawing.Point(1, 1)
        Me.TextBox14.Multiline = True
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox14.Size = New System.Drawing.Size(692, 583)
        Me.TextBox14.TabIndex = 164
        '
        'TextBox24
        '
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Location = New System.Drawing.Point(20, 214)
        Me.TextBox24.Multiline = True
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(51, 35)
        Me.TextBox24.TabIndex = 144
        '
        'TextBox25
        '
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Location = New System.Drawing.Point(20, 173)
        Me.TextBox25.Multiline = True
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(51, 35)
        Me.TextBox25.TabIndex = 143
        '
        'TextBox26
        '
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox26.Location = New System.Drawing.Point(20, 132)
        Me.TextBox26.Multiline = True
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(51, 35)
        Me.TextBox26.TabIndex = 142
        '
        'TextBox28
        '
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox28.Location = New System.Drawing.Point(20, 91)
        Me.TextBox28.Multiline = True
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(51, 35)
        Me.TextBox28.TabIndex = 141
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label106.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(75, 214)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(72, 35)
        Me.Label106.TabIndex = 90
        Me.Label106.Text = "عدد الاسهم"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label101.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(75, 173)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(72, 35)
        Me.Label101.TabIndex = 89
        Me.Label101.Text = "عدد الاسهم"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label100.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(75, 132)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(72, 35)
        Me.Label100.TabIndex = 88
        Me.Label100.Text = "عدد الاسهم"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label99.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(75, 91)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(72, 35)
        Me.Label99.TabIndex = 87
        Me.Label99.Text = "عدد الاسهم"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label98.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(75, 50)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(72, 35)
        Me.Label98.TabIndex = 86
        Me.Label98.Text = "عدد الاسهم"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label97.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(451, 214)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(199, 35)
        Me.Label97.TabIndex = 85
        Me.Label97.Text = "اسم المالك 5"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label96.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(451, 173)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(199, 35)
        Me.Label96.TabIndex = 84
        Me.Label96.Text = "اسم المالك 4"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(451, 132)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(199, 35)
        Me.Label95.TabIndex = 83
        Me.Label95.Text = "اسم المالك 3"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(451, 91)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(199, 35)
        Me.Label94.TabIndex = 82
        Me.Label94.Text = "اسم المالك 2"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox40
        '
        Me.TextBox40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox40.Location = New System.Drawing.Point(20, 50)
        Me.TextBox40.Multiline = True
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(51, 35)
        Me.TextBox40.TabIndex = 81
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        Me.TextBox39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox39.Location = New System.Drawing.Point(153, 214)
        Me.TextBox39.Multiline = True
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(293, 35)
        Me.TextBox39.TabIndex = 80
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(153, 173)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(293, 35)
        Me.TextBox8.TabIndex = 79
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(153, 132)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(293, 35)
        Me.TextBox7.TabIndex = 78
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(153, 91)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(293, 35)
        Me.TextBox5.TabIndex = 77
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label93.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(20, 9)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(630, 35)
        Me.Label93.TabIndex = 76
        Me.Label93.Text = "بطاقة المالك"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox74
        '
        Me.TextBox74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox74.Location = New System.Drawing.Point(20, 378)
        Me.TextBox74.Multiline = True
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(426, 35)
        Me.TextBox74.TabIndex = 4
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label102.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(451, 378)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(199, 35)
        Me.Label102.TabIndex = 18
        Me.Label102.Text = "رقم الجوال"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox75
        '
        Me.TextBox75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox75.Location = New System.Drawing.Point(20, 337)
        Me.TextBox75.Multiline = True
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(426, 35)
        Me.TextBox75.TabIndex = 3
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label103.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(451, 337)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(199, 35)
        Me.Label103.TabIndex = 16
        Me.Label103.Text = "رقم الهاتف"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox76
        '
        Me.TextBox76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox76.Location = New System.Drawing.Point(20, 297)
        Me.TextBox76.Multiline = True
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(426, 35)
        Me.TextBox76.TabIndex = 2
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label104.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(451, 297)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(199, 35)
        Me.Label104.TabIndex = 14
        Me.Label104.Text = "العنوان/ الشارع"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox77
        '
        Me.TextBox77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox77.Location = New System.Drawing.Point(20, 256)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(426, 35)
        Me.TextBox77.TabIndex = 1
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label105.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(451, 256)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(199, 35)
        Me.Label105.TabIndex = 12
        Me.Label105.Text = "المدينة"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox78
        '
        Me.TextBox78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox78.Location = New System.Drawing.Point(153, 50)
        Me.TextBox78.Multiline = True
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(293, 35)
        Me.TextBox78.TabIndex = 0
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label137.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.Location = New System.Drawing.Point(451, 50)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(199, 35)
        Me.Label137.TabIndex = 10
        Me.Label137.Text = "اسم المالك 1"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridView2
        '
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column1, Me.Column2, Me.Column17, Me.Column3, Me.Column9, Me.Column11, Me.Column14, Me.Column4, Me.Column15})
        Me.DataGridView2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(1, 1)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridView2.RowHeadersWidth = 65
        Me.DataGridView2.Size = New System.Drawing.Size(692, 583)
        Me.DataGridView2.TabIndex = 707
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(82, 40)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(81, 36)
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(239, 6)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(56, 19)
        Me.Label65.TabIndex = 633
        Me.Label65.Text = "المحافظة"
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(9, 1)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox6.Size = New System.Drawing.Size(231, 27)
        Me.ComboBox6.TabIndex = 1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(240, 92)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 19)
        Me.Label19.TabIndex = 635
        Me.Label19.Text = "الشارع/الجزيرة"
        '
        'ComboBox12
        '
        Me.ComboBox12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(9, 88)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox12.Size = New System.Drawing.Size(231, 27)
        Me.ComboBox12.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(237, 122)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 19)
        Me.Label20.TabIndex = 637
        Me.Label20.Text = "اسم البناء" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ComboBox13
        '
        Me.ComboBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(9, 117)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox13.Size = New System.Drawing.Size(231, 27)
        Me.ComboBox13.TabIndex = 5
        '
        'tabControlPanel2
        '
        Me.tabControlPanel2.Controls.Add(Me.Button5)
        Me.tabControlPanel2.Controls.Add(Me.Button4)
        Me.tabControlPanel2.Controls.Add(Me.TextBox184)
        Me.tabControlPanel2.Controls.Add(Me.Label222)
        Me.tabControlPanel2.Controls.Add(Me.Button3)
        Me.tabControlPanel2.Controls.Add(Me.TextBox15)
        Me.tabControlPanel2.Controls.Add(Me.Label50)
        Me.tabControlPanel2.Controls.Add(Me.Button2)
        Me.tabControlPanel2.Controls.Add(Me.TextBox1)
        Me.tabControlPanel2.Controls.Add(Me.Label26)
        Me.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControlPanel2.Location = New System.Drawing.Point(0, 35)
        Me.tabControlPanel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabControlPanel2.Name = "tabControlPanel2"
        Me.tabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.tabControlPanel2.Size = New System.Drawing.Size(338, 268)
        Me.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(255, 244, 213)
        Me.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(255, 216, 105)
        Me.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156)
        Me.tabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.tabControlPanel2.Style.GradientAngle = -90
        Me.tabControlPanel2.TabIndex = 2
        Me.tabControlPanel2.TabItem = Me.tabItem2
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.Location = New System.Drawing.Point(120, 194)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(116, 34)
        Me.Button5.TabIndex = 15
        Me.Button5.Text = "عرض الكل"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(9, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 34)
        Me.Button4.TabIndex = 14
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox184
        '
        Me.TextBox184.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox184.Location = New System.Drawing.Point(55, 33)
        Me.TextBox184.Name = "TextBox184"
        Me.TextBox184.Size = New System.Drawing.Size(274, 22)
        Me.TextBox184.TabIndex = 12
        '
        'Label222
        '
        Me.Label222.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label222.AutoSize = True
        Me.Label222.BackColor = System.Drawing.Color.Transparent
        Me.Label222.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label222.Location = New System.Drawing.Point(266, 8)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(67, 19)
        Me.Label222.TabIndex = 13
        Me.Label222.Text = "رقم البطاقة"
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(9, 136)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(40, 34)
        Me.Button3.TabIndex = 11
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox15
        '
        Me.TextBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox15.Location = New System.Drawing.Point(55, 143)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(274, 22)
        Me.TextBox15.TabIndex = 9
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(269, 118)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(55, 19)
        Me.Label50.TabIndex = 10
        Me.Label50.Text = "ملاحظات"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(9, 80)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 34)
        Me.Button2.TabIndex = 8
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(55, 87)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(274, 22)
        Me.TextBox1.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(266, 62)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(63, 19)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "اسم العقار"
        '
        'tabItem2
        '
        Me.tabItem2.AttachedControl = Me.tabControlPanel2
        Me.tabItem2.BackColor = System.Drawing.Color.FromArgb(255, 244, 213)
        Me.tabItem2.BackColor2 = System.Drawing.Color.FromArgb(255, 216, 105)
        Me.tabItem2.Name = "tabItem2"
        Me.tabItem2.PredefinedColor = DevComponents.DotNetBar.eTabItemColor.Yellow
        Me.tabItem2.Text = "بحث مخصص"
        Me.tabItem2.TextColor = System.Drawing.Color.Black
        '
        'tabControlPanel1
        '
        Me.tabControlPanel1.Controls.Add(Me.ComboBox15)
        Me.tabControlPanel1.Controls.Add(Me.buttonX11)
        Me.tabControlPanel1.Controls.Add(Me.TextBox83)
        Me.tabControlPanel1.Controls.Add(Me.TextBox82)
        Me.tabControlPanel1.Controls.Add(Me.Label138)
        Me.tabControlPanel1.Controls.Add(Me.Label120)
        Me.tabControlPanel1.Controls.Add(Me.ComboBox16)
        Me.tabControlPanel1.Controls.Add(Me.Label21)
        Me.tabControlPanel1.Controls.Add(Me.Label22)
        Me.tabControlPanel1.Controls.Add(Me.ComboBox6)
        Me.tabControlPanel1.Controls.Add(Me.ComboBox13)
        Me.tabControlPanel1.Controls.Add(Me.Label20)
        Me.tabControlPanel1.Controls.Add(Me.Label19)
        Me.tabControlPanel1.Controls.Add(Me.ComboBox1)
        Me.tabControlPanel1.Controls.Add(Me.ComboBox12)
        Me.tabControlPanel1.Controls.Add(Me.Label1)
        Me.tabControlPanel1.Controls.Add(Me.Label65)
        Me.tabControlPanel1.Controls.Add(Me.ComboBox2)
        Me.tabControlPanel1.Controls.Add(Me.Label2)
        Me.tabControlPanel1.Controls.Add(Me.ComboBox3)
        Me.tabControlPanel1.Controls.Add(Me.Label3)
        Me.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControlPanel1.Location = New System.Drawing.Point(0, 35)
        Me.tabControlPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabControlPanel1.Name = "tabControlPanel1"
        Me.tabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.tabControlPanel1.Size = New System.Drawing.Size(338, 268)
        Me.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231)
        Me.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254)
        Me.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156)
        Me.tabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.tabControlPanel1.Style.GradientAngle = 90
        Me.tabControlPanel1.TabIndex = 1
        Me.tabControlPanel1.TabItem = Me.tabItem1
        '
        'ComboBox15
        '
        Me.ComboBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Items.AddRange(New Object() {"بيع", "آجار"})
        Me.ComboBox15.Location = New System.Drawing.Point(9, 175)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox15.Size = New System.Drawing.Size(231, 27)
        Me.ComboBox15.TabIndex = 7
        '
        'buttonX11
        '
        Me.buttonX11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.buttonX11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonX11.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.buttonX11.FocusCuesEnabled = False
        Me.buttonX11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonX11.Location = New System.Drawing.Point(9, 236)
        Me.buttonX11.Name = "buttonX11"
        Me.buttonX11.Size = New System.Drawing.Size(231, 27)
        Me.buttonX11.TabIndex = 649
        Me.buttonX11.Text = "ابــحــث >>"
        '
        'TextBox83
        '
        Me.TextBox83.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox83.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox83.Location = New System.Drawing.Point(9, 205)
        Me.TextBox83.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TextBox83.Multiline = True
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(90, 27)
        Me.TextBox83.TabIndex = 648
        Me.TextBox83.Text = "0"
        '
        'TextBox82
        '
        Me.TextBox82.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox82.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox82.Location = New System.Drawing.Point(150, 205)
        Me.TextBox82.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TextBox82.Multiline = True
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(90, 27)
        Me.TextBox82.TabIndex = 647
        Me.TextBox82.Text = "0"
        '
        'Label138
        '
        Me.Label138.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label138.AutoSize = True
        Me.Label138.BackColor = System.Drawing.Color.Transparent
        Me.Label138.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.Location = New System.Drawing.Point(111, 209)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(26, 19)
        Me.Label138.TabIndex = 646
        Me.Label138.Text = "إلى"
        '
        'Label120
        '
        Me.Label120.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label120.AutoSize = True
        Me.Label120.BackColor = System.Drawing.Color.Transparent
        Me.Label120.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(101, 180)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(34, 19)
        Me.Label120.TabIndex = 645
        Me.Label120.Text = "المدة"
        Me.Label120.Visible = False
        '
        'ComboBox16
        '
        Me.ComboBox16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Items.AddRange(New Object() {"", "يومي", "اسبوعي", "شهري", "سنوي"})
        Me.ComboBox16.Location = New System.Drawing.Point(9, 175)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox16.Size = New System.Drawing.Size(90, 27)
        Me.ComboBox16.TabIndex = 644
        Me.ComboBox16.Visible = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(244, 209)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 19)
        Me.Label21.TabIndex = 643
        Me.Label21.Text = "السعر من"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(239, 180)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 19)
        Me.Label22.TabIndex = 641
        Me.Label22.Text = "نوع العرض"
        '
        'tabItem1
        '
        Me.tabItem1.AttachedControl = Me.tabControlPanel1
        Me.tabItem1.Name = "tabItem1"
        Me.tabItem1.Text = "بحث تصفية"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TabControl2.CanReorderTabs = True
        Me.TabControl2.Controls.Add(Me.tabControlPanel1)
        Me.TabControl2.Controls.Add(Me.tabControlPanel2)
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.ForeColor = System.Drawing.Color.Black
        Me.TabControl2.Location = New System.Drawing.Point(3, 70)
        Me.TabControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl2.SelectedTabFont = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.SelectedTabIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(338, 303)
        Me.TabControl2.TabIndex = 638
        Me.TabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl2.Tabs.Add(Me.tabItem1)
        Me.TabControl2.Tabs.Add(Me.tabItem2)
        '
        'GroupBox23
        '
        Me.GroupBox23.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox23.Controls.Add(Me.Button52)
        Me.GroupBox23.Controls.Add(Me.Button51)
        Me.GroupBox23.Controls.Add(Me.Label218)
        Me.GroupBox23.Controls.Add(Me.Label169)
        Me.GroupBox23.Controls.Add(Me.Label185)
        Me.GroupBox23.Controls.Add(Me.Label191)
        Me.GroupBox23.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox23.ForeColor = System.Drawing.Color.Red
        Me.GroupBox23.Location = New System.Drawing.Point(360, 254)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox23.Size = New System.Drawing.Size(313, 184)
        Me.GroupBox23.TabIndex = 743
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "تحذير"
        Me.GroupBox23.Visible = False
        '
        'Button52
        '
        Me.Button52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button52.ForeColor = System.Drawing.Color.Black
        Me.Button52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button52.Location = New System.Drawing.Point(60, 145)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(75, 25)
        Me.Button52.TabIndex = 15
        Me.Button52.Text = "عودة"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button51.ForeColor = System.Drawing.Color.Black
        Me.Button51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button51.Location = New System.Drawing.Point(178, 145)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(75, 25)
        Me.Button51.TabIndex = 14
        Me.Button51.Text = "الاتصال بنا"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Label218
        '
        Me.Label218.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label218.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label218.Location = New System.Drawing.Point(229, 29)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(2, 90)
        Me.Label218.TabIndex = 13
        '
        'Label169
        '
        Me.Label169.BackColor = System.Drawing.Color.Transparent
        Me.Label169.Image = CType(resources.GetObject("Label169.Image"), System.Drawing.Image)
        Me.Label169.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label169.Location = New System.Drawing.Point(239, 33)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(57, 83)
        Me.Label169.TabIndex = 9
    End Sub

End Class
