Partial Class Form88
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'Label85
        '
        Label85.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label85.Location = New System.Drawing.Point(385, 227)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(267, 35)
        Label85.TabIndex = 14
        Label85.Text = "الطابق"
        Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox63
        '
        TextBox63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox63.Location = New System.Drawing.Point(22, 187)
        TextBox63.Multiline = True
        TextBox63.Name = "TextBox63"
        TextBox63.Size = New System.Drawing.Size(357, 35)
        TextBox63.TabIndex = 2
        '
        'Label86
        '
        Label86.BackColor = System.Drawing.Color.LightSteelBlue
        Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label86.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label86.Location = New System.Drawing.Point(385, 187)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(267, 35)
        Label86.TabIndex = 12
        Label86.Text = "اسم البناء"
        Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox64
        '
        TextBox64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox64.Location = New System.Drawing.Point(22, 107)
        TextBox64.Multiline = True
        TextBox64.Name = "TextBox64"
        TextBox64.Size = New System.Drawing.Size(357, 35)
        TextBox64.TabIndex = 1
        '
        'Label87
        '
        Label87.BackColor = System.Drawing.Color.LightSteelBlue
        Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label87.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label87.Location = New System.Drawing.Point(385, 107)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(267, 35)
        Label87.TabIndex = 10
        Label87.Text = "المنطقة العقارية"
        Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Panel1.AutoScroll = True
        Panel1.BackColor = System.Drawing.Color.Ivory
        Panel1.Controls.Add(TextBox111)
        Panel1.Controls.Add(TextBox112)
        Panel1.Controls.Add(TextBox110)
        Panel1.Controls.Add(TextBox102)
        Panel1.Controls.Add(Panel7)
        Panel1.Controls.Add(Label147)
        Panel1.Controls.Add(TextBox17)
        Panel1.Controls.Add(Label23)
        Panel1.Controls.Add(TextBox18)
        Panel1.Controls.Add(Label24)
        Panel1.Controls.Add(TextBox19)
        Panel1.Controls.Add(Label25)
        Panel1.Controls.Add(TextBox20)
        Panel1.Controls.Add(TextBox21)
        Panel1.Controls.Add(TextBox22)
        Panel1.Controls.Add(Label28)
        Panel1.Controls.Add(TextBox27)
        Panel1.Controls.Add(Label33)
        Panel1.Controls.Add(TextBox29)
        Panel1.Controls.Add(Label36)
        Panel1.Controls.Add(TextBox30)
        Panel1.Controls.Add(Label37)
        Panel1.Controls.Add(TextBox31)
        Panel1.Controls.Add(Label38)
        Panel1.Controls.Add(TextBox32)
        Panel1.Controls.Add(Label39)
        Panel1.Controls.Add(TextBox33)
        Panel1.Controls.Add(Label40)
        Panel1.Controls.Add(TextBox34)
        Panel1.Controls.Add(Label41)
        Panel1.Controls.Add(TextBox35)
        Panel1.Controls.Add(TextBox36)
        Panel1.Controls.Add(Label43)
        Panel1.Controls.Add(TextBox53)
        Panel1.Controls.Add(Label44)
        Panel1.Controls.Add(TextBox54)
        Panel1.Controls.Add(Label45)
        Panel1.Controls.Add(TextBox55)
        Panel1.Controls.Add(Label66)
        Panel1.Controls.Add(TextBox56)
        Panel1.Controls.Add(Label67)
        Panel1.Controls.Add(TextBox90)
        Panel1.Controls.Add(Label68)
        Panel1.Controls.Add(TextBox92)
        Panel1.Controls.Add(Label139)
        Panel1.Controls.Add(TextBox93)
        Panel1.Controls.Add(Label140)
        Panel1.Controls.Add(TextBox94)
        Panel1.Controls.Add(Label141)
        Panel1.Controls.Add(Label142)
        Panel1.Controls.Add(Label143)
        Panel1.Controls.Add(Label144)
        Panel1.Controls.Add(TextBox95)
        Panel1.Controls.Add(Label145)
        Panel1.Controls.Add(TextBox101)
        Panel1.Controls.Add(Label146)
        Panel1.Controls.Add(TextBox103)
        Panel1.Controls.Add(Label148)
        Panel1.Controls.Add(TextBox105)
        Panel1.Controls.Add(Label149)
        Panel1.Controls.Add(TextBox106)
        Panel1.Controls.Add(Label150)
        Panel1.Controls.Add(TextBox107)
        Panel1.Controls.Add(Label151)
        Panel1.Controls.Add(TextBox108)
        Panel1.Controls.Add(Label152)
        Panel1.Controls.Add(TextBox109)
        Panel1.Controls.Add(Label153)
        Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Panel1.Location = New System.Drawing.Point(1, 1)
        Panel1.Name = "Panel1"
        Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Panel1.Size = New System.Drawing.Size(692, 583)
        Panel1.TabIndex = 620
        '
        'TextBox111
        '
        TextBox111.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox111.Location = New System.Drawing.Point(372, 1063)
        TextBox111.Multiline = True
        TextBox111.Name = "TextBox111"
        TextBox111.Size = New System.Drawing.Size(267, 35)
        TextBox111.TabIndex = 155
        TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox112
        '
        TextBox112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox112.Location = New System.Drawing.Point(372, 1022)
        TextBox112.Multiline = True
        TextBox112.Name = "TextBox112"
        TextBox112.Size = New System.Drawing.Size(267, 35)
        TextBox112.TabIndex = 154
        TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox110
        '
        TextBox110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox110.Location = New System.Drawing.Point(372, 982)
        TextBox110.Multiline = True
        TextBox110.Name = "TextBox110"
        TextBox110.Size = New System.Drawing.Size(267, 35)
        TextBox110.TabIndex = 153
        TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox102
        '
        TextBox102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox102.Location = New System.Drawing.Point(372, 941)
        TextBox102.Multiline = True
        TextBox102.Name = "TextBox102"
        TextBox102.Size = New System.Drawing.Size(267, 35)
        TextBox102.TabIndex = 152
        TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel7
        '
        Panel7.Controls.Add(RadioButton1)
        Panel7.Controls.Add(RadioButton2)
        Panel7.Controls.Add(RadioButton8)
        Panel7.Controls.Add(RadioButton7)
        Panel7.Location = New System.Drawing.Point(9, 214)
        Panel7.Name = "Panel7"
        Panel7.Size = New System.Drawing.Size(357, 35)
        Panel7.TabIndex = 4
        '
        'RadioButton1
        '
        RadioButton1.AutoSize = True
        RadioButton1.Location = New System.Drawing.Point(67, 6)
        RadioButton1.Name = "RadioButton1"
        RadioButton1.Size = New System.Drawing.Size(80, 20)
        RadioButton1.TabIndex = 7
        RadioButton1.TabStop = True
        RadioButton1.Text = "مكتب تجاري"
        RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        RadioButton2.AutoSize = True
        RadioButton2.Location = New System.Drawing.Point(3, 6)
        RadioButton2.Name = "RadioButton2"
        RadioButton2.Size = New System.Drawing.Size(48, 20)
        RadioButton2.TabIndex = 8
        RadioButton2.TabStop = True
        RadioButton2.Text = "عيادة"
        RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        RadioButton8.AutoSize = True
        RadioButton8.Location = New System.Drawing.Point(269, 6)
        RadioButton8.Name = "RadioButton8"
        RadioButton8.Size = New System.Drawing.Size(76, 20)
        RadioButton8.TabIndex = 5
        RadioButton8.TabStop = True
        RadioButton8.Text = "محل تجاري"
        RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        RadioButton7.AutoSize = True
        RadioButton7.Location = New System.Drawing.Point(168, 6)
        RadioButton7.Name = "RadioButton7"
        RadioButton7.Size = New System.Drawing.Size(78, 20)
        RadioButton7.TabIndex = 6
        RadioButton7.TabStop = True
        RadioButton7.Text = "صالة عرض"
        RadioButton7.UseVisualStyleBackColor = True
        '
        'Label147
        '
        Label147.BackColor = System.Drawing.Color.LightSteelBlue
        Label147.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label147.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label147.Location = New System.Drawing.Point(372, 214)
        Label147.Name = "Label147"
        Label147.Size = New System.Drawing.Size(267, 35)
        Label147.TabIndex = 150
        Label147.Text = "نوع العقار"
        Label147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox17
        '
        TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox17.Location = New System.Drawing.Point(9, 614)
        TextBox17.Multiline = True
        TextBox17.Name = "TextBox17"
        TextBox17.Size = New System.Drawing.Size(357, 35)
        TextBox17.TabIndex = 18
        '
        'Label23
        '
        Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.Location = New System.Drawing.Point(372, 614)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(267, 35)
        Label23.TabIndex = 148
        Label23.Text = "كراج للبناء"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox18
        '
        TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox18.Location = New System.Drawing.Point(9, 574)
        TextBox18.Multiline = True
        TextBox18.Name = "TextBox18"
        TextBox18.Size = New System.Drawing.Size(357, 35)
        TextBox18.TabIndex = 17
        '
        'Label24
        '
        Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label24.Location = New System.Drawing.Point(372, 574)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(267, 35)
        Label24.TabIndex = 146
        Label24.Text = "المرافق العامة المشتركة (سطح - قبو)"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox19
        '
        TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox19.Location = New System.Drawing.Point(9, 534)
        TextBox19.Multiline = True
        TextBox19.Name = "TextBox19"
        TextBox19.Size = New System.Drawing.Size(357, 35)
        TextBox19.TabIndex = 16
        '
        'Label25
        '
        Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.Location = New System.Drawing.Point(372, 534)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(267, 35)
        Label25.TabIndex = 144
        Label25.Text = "المصعد الكهربائي"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox20
        '
        TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox20.Location = New System.Drawing.Point(9, 1022)
        TextBox20.Multiline = True
        TextBox20.Name = "TextBox20"
        TextBox20.Size = New System.Drawing.Size(357, 35)
        TextBox20.TabIndex = 27
        '
        'TextBox21
        '
        TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox21.Location = New System.Drawing.Point(9, 1063)
        TextBox21.Multiline = True
        TextBox21.Name = "TextBox21"
        TextBox21.Size = New System.Drawing.Size(357, 35)
        TextBox21.TabIndex = 28
        '
        'TextBox22
        '
        TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox22.Location = New System.Drawing.Point(9, 1394)
        TextBox22.Multiline = True
        TextBox22.Name = "TextBox22"
        TextBox22.Size = New System.Drawing.Size(357, 35)
        TextBox22.TabIndex = 35
        '
        'Label28
        '
        Label28.BackColor = System.Drawing.Color.LightSteelBlue
        Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.Location = New System.Drawing.Point(372, 1394)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(267, 35)
        Label28.TabIndex = 137
        Label28.Text = "استقبال فضائي تلفزيوني (ستلايت)"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox27
        '
        TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox27.Location = New System.Drawing.Point(9, 134)
        TextBox27.Multiline = True
        TextBox27.Name = "TextBox27"
        TextBox27.Size = New System.Drawing.Size(357, 35)
        TextBox27.TabIndex = 2
        '
        'Label33
        '
        Label33.BackColor = System.Drawing.Color.LightSteelBlue
        Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label33.Location = New System.Drawing.Point(372, 134)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(267, 35)
        Label33.TabIndex = 128
        Label33.Text = "اسم الشارع"
        Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox29
        '
        TextBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox29.Location = New System.Drawing.Point(9, 1354)
        TextBox29.Multiline = True
        TextBox29.Name = "TextBox29"
        TextBox29.Size = New System.Drawing.Size(357, 35)
        TextBox29.TabIndex = 34
        '
        'Label36
        '
        Label36.BackColor = System.Drawing.Color.LightSteelBlue
        Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.Location = New System.Drawing.Point(372, 1354)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(267, 35)
        Label36.TabIndex = 122
        Label36.Text = "منظم كهربائي"
        Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox30
        '
        TextBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox30.Location = New System.Drawing.Point(9, 1313)
        TextBox30.Multiline = True
        TextBox30.Name = "TextBox30"
        TextBox30.Size = New System.Drawing.Size(357, 35)
        TextBox30.TabIndex = 33
        '
        'Label37
        '
        Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label37.Location = New System.Drawing.Point(372, 1313)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(267, 35)
        Label37.TabIndex = 120
        Label37.Text = "تكيف"
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox31
        '
        TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox31.Location = New System.Drawing.Point(9, 414)
        TextBox31.Multiline = True
        TextBox31.Name = "TextBox31"
        TextBox31.Size = New System.Drawing.Size(357, 35)
        TextBox31.TabIndex = 13
        '
        'Label38
        '
        Label38.BackColor = System.Drawing.Color.LightSteelBlue
        Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label38.Location = New System.Drawing.Point(372, 414)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(267, 35)
        Label38.TabIndex = 119
        Label38.Text = "مساحة العقار"
        Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox32
        '
        TextBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox32.Location = New System.Drawing.Point(9, 1272)
        TextBox32.Multiline = True
        TextBox32.Name = "TextBox32"
        TextBox32.Size = New System.Drawing.Size(357, 35)
        TextBox32.TabIndex = 32
        '
        'Label39
        '
        Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label39.Location = New System.Drawing.Point(372, 1272)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(267, 35)
        Label39.TabIndex = 117
        Label39.Text = "تدفئة مركزية"
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox33
        '
        TextBox33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox33.Location = New System.Drawing.Point(9, 1231)
        TextBox33.Multiline = True
        TextBox33.Name = "TextBox33"
        TextBox33.Size = New System.Drawing.Size(357, 35)
        TextBox33.TabIndex = 31
        '
        'Label40
        '
        Label40.BackColor = System.Drawing.Color.LightSteelBlue
        Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label40.Location = New System.Drawing.Point(372, 1231)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(267, 35)
        Label40.TabIndex = 115
        Label40.Text = "خط هاتف"
        Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox34
        '
        TextBox34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox34.Location = New System.Drawing.Point(9, 1189)
        TextBox34.Multiline = True
        TextBox34.Name = "TextBox34"
        TextBox34.Size = New System.Drawing.Size(357, 35)
        TextBox34.TabIndex = 30
        '
        'Label41
        '
        Label41.BackColor = System.Drawing.Color.LightSteelBlue
        Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label41.Location = New System.Drawing.Point(372, 1189)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(267, 35)
        Label41.TabIndex = 113
        Label41.Text = "عداد ماء"
        Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox35
        '
        TextBox35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox35.Location = New System.Drawing.Point(9, 941)
        TextBox35.Multiline = True
        TextBox35.Name = "TextBox35"
        TextBox35.Size = New System.Drawing.Size(357, 35)
        TextBox35.TabIndex = 25
        '
        'TextBox36
        '
        TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox36.Location = New System.Drawing.Point(9, 900)
        TextBox36.Multiline = True
        TextBox36.Name = "TextBox36"
        TextBox36.Size = New System.Drawing.Size(357, 35)
        TextBox36.TabIndex = 24
        '
        'Label43
        '
        Label43.BackColor = System.Drawing.Color.LightSteelBlue
        Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label43.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label43.Location = New System.Drawing.Point(372, 900)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(267, 35)
        Label43.TabIndex = 109
        Label43.Text = "الحمامات"
        Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox53
        '
        TextBox53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox53.Location = New System.Drawing.Point(9, 859)
        TextBox53.Multiline = True
        TextBox53.Name = "TextBox53"
        TextBox53.Size = New System.Drawing.Size(357, 35)
        TextBox53.TabIndex = 23
        '
        'Label44
        '
        Label44.BackColor = System.Drawing.Color.LightSteelBlue
        Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label44.Location = New System.Drawing.Point(372, 859)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(267, 35)
        Label44.TabIndex = 107
        Label44.Text = "قبو"
        Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox54
        '
        TextBox54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox54.Location = New System.Drawing.Point(9, 818)
        TextBox54.Multiline = True
        TextBox54.Name = "TextBox54"
        TextBox54.Size = New System.Drawing.Size(357, 35)
        TextBox54.TabIndex = 22
        '
        'Label45
        '
        Label45.BackColor = System.Drawing.Color.LightSteelBlue
        Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label45.Location = New System.Drawing.Point(372, 818)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(267, 35)
        Label45.TabIndex = 105
        Label45.Text = "سقيفة"
        Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox55
        '
        TextBox55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox55.Location = New System.Drawing.Point(9, 777)
        TextBox55.Multiline = True
        TextBox55.Name = "TextBox55"
        TextBox55.Size = New System.Drawing.Size(357, 35)
        TextBox55.TabIndex = 21
        '
        'Label66
        '
        Label66.BackColor = System.Drawing.Color.LightSteelBlue
        Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label66.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label66.Location = New System.Drawing.Point(372, 777)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(267, 35)
        Label66.TabIndex = 103
        Label66.Text = "مستودع"
        Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox56
        '
        TextBox56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox56.Location = New System.Drawing.Point(9, 53)
        TextBox56.Multiline = True
        TextBox56.Name = "TextBox56"
        TextBox56.Size = New System.Drawing.Size(357, 35)
        TextBox56.TabIndex = 0
        '
        'Label67
        '
        Label67.BackColor = System.Drawing.Color.LightSteelBlue
        Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label67.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label67.Location = New System.Drawing.Point(372, 53)
        Label67.Name = "Label67"
        Label67.Size = New System.Drawing.Size(267, 35)
        Label67.TabIndex = 101
        Label67.Text = "رقم العقار"
        Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox90
        '
        TextBox90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox90.Location = New System.Drawing.Point(9, 1148)
        TextBox90.Multiline = True
        TextBox90.Name = "TextBox90"
        TextBox90.Size = New System.Drawing.Size(357, 35)
        TextBox90.TabIndex = 29
        '
        'Label68
        '
        Label68.BackColor = System.Drawing.Color.LightSteelBlue
        Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label68.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label68.Location = New System.Drawing.Point(372, 1148)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(267, 35)
        Label68.TabIndex = 99
        Label68.Text = "عداد كهرباء"
        Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox92
        '
        TextBox92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox92.Location = New System.Drawing.Point(9, 982)
        TextBox92.Multiline = True
        TextBox92.Name = "TextBox92"
        TextBox92.Size = New System.Drawing.Size(357, 35)
        TextBox92.TabIndex = 26
        '
        'Label139
        '
        Label139.BackColor = System.Drawing.Color.LightSteelBlue
        Label139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label139.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label139.Location = New System.Drawing.Point(9, 1104)
        Label139.Name = "Label139"
        Label139.Size = New System.Drawing.Size(630, 35)
        Label139.TabIndex = 96
        Label139.Text = "تجهيزات العقار الإضافية"
        Label139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox93
        '
        TextBox93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox93.Location = New System.Drawing.Point(9, 736)
        TextBox93.Multiline = True
        TextBox93.Name = "TextBox93"
        TextBox93.Size = New System.Drawing.Size(357, 35)
        TextBox93.TabIndex = 20
        '
        'Label140
        '
        Label140.BackColor = System.Drawing.Color.LightSteelBlue
        Label140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label140.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label140.Location = New System.Drawing.Point(372, 736)
        Label140.Name = "Label140"
        Label140.Size = New System.Drawing.Size(267, 35)
        Label140.TabIndex = 80
        Label140.Text = "صالات العرض"
        Label140.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox94
        '
        TextBox94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox94.Location = New System.Drawing.Point(9, 695)
        TextBox94.Multiline = True
        TextBox94.Name = "TextBox94"
        TextBox94.Size = New System.Drawing.Size(357, 35)
        TextBox94.TabIndex = 19
        '
        'Label141
        '
        Label141.BackColor = System.Drawing.Color.LightSteelBlue
        Label141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label141.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label141.Location = New System.Drawing.Point(372, 695)
        Label141.Name = "Label141"
        Label141.Size = New System.Drawing.Size(267, 35)
        Label141.TabIndex = 78
        Label141.Text = "عدد الغرف والمكاتب"
        Label141.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label142
        '
        Label142.BackColor = System.Drawing.Color.LightSteelBlue
        Label142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label142.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label142.Location = New System.Drawing.Point(9, 654)
        Label142.Name = "Label142"
        Label142.Size = New System.Drawing.Size(630, 35)
        Label142.TabIndex = 77
        Label142.Text = "تقسيم العقار"
        Label142.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label143
        '
        Label143.BackColor = System.Drawing.Color.LightSteelBlue
        Label143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label143.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label143.Location = New System.Drawing.Point(9, 12)
        Label143.Name = "Label143"
        Label143.Size = New System.Drawing.Size(630, 35)
        Label143.TabIndex = 76
        Label143.Text = "معلومات ومواصفات العقار"
        Label143.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label144
        '
        Label144.AutoSize = True
        Label144.Location = New System.Drawing.Point(4, 1656)
        Label144.Name = "Label144"
        Label144.Size = New System.Drawing.Size(0, 16)
        Label144.TabIndex = 43
        '
        'TextBox95
        '
        TextBox95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox95.Location = New System.Drawing.Point(9, 494)
        TextBox95.Multiline = True
        TextBox95.Name = "TextBox95"
        TextBox95.Size = New System.Drawing.Size(357, 35)
        TextBox95.TabIndex = 15
        '
        'Label145
        '
        Label145.BackColor = System.Drawing.Color.LightSteelBlue
        Label145.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label145.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label145.Location = New System.Drawing.Point(372, 494)
        Label145.Name = "Label145"
        Label145.Size = New System.Drawing.Size(267, 35)
        Label145.TabIndex = 26
        Label145.Text = "الإكساء الخارجي للبناء وبيت الدرج"
        Label145.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox101
        '
        TextBox101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox101.Location = New System.Drawing.Point(9, 454)
        TextBox101.Multiline = True
        TextBox101.Name = "TextBox101"
        TextBox101.Size = New System.Drawing.Size(357, 35)
        TextBox101.TabIndex = 14
        '
        'Label146
        '
        Label146.BackColor = System.Drawing.Color.LightSteelBlue
        Label146.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label146.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label146.Location = New System.Drawing.Point(372, 454)
        Label146.Name = "Label146"
        Label146.Size = New System.Drawing.Size(267, 35)
        Label146.TabIndex = 24
        Label146.Text = "مدة التسليم"
        Label146.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox103
        '
        TextBox103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox103.Location = New System.Drawing.Point(9, 374)
        TextBox103.Multiline = True
        TextBox103.Name = "TextBox103"
        TextBox103.Size = New System.Drawing.Size(357, 35)
        TextBox103.TabIndex = 12
        '
        'Label148
        '
        Label148.BackColor = System.Drawing.Color.LightSteelBlue
        Label148.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label148.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label148.Location = New System.Drawing.Point(372, 374)
        Label148.Name = "Label148"
        Label148.Size = New System.Drawing.Size(267, 35)
        Label148.TabIndex = 20
        Label148.Text = "اتجاهات العقار"
        Label148.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox105
        '
        TextBox105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox105.Location = New System.Drawing.Point(9, 334)
        TextBox105.Multiline = True
        TextBox105.Name = "TextBox105"
        TextBox105.Size = New System.Drawing.Size(357, 35)
        TextBox105.TabIndex = 11
        '
        'Label149
        '
        Label149.BackColor = System.Drawing.Color.LightSteelBlue
        Label149.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label149.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label149.Location = New System.Drawing.Point(372, 334)
        Label149.Name = "Label149"
        Label149.Size = New System.Drawing.Size(267, 35)
        Label149.TabIndex = 18
        Label149.Text = "حالة الاكساء العقار ونوعيته"
        Label149.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox106
        '
        TextBox106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox106.Location = New System.Drawing.Point(9, 294)
        TextBox106.Multiline = True
        TextBox106.Name = "TextBox106"
        TextBox106.Size = New System.Drawing.Size(357, 35)
        TextBox106.TabIndex = 10
        '
        'Label150
        '
        Label150.BackColor = System.Drawing.Color.LightSteelBlue
        Label150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label150.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label150.Location = New System.Drawing.Point(372, 294)
        Label150.Name = "Label150"
        Label150.Size = New System.Drawing.Size(267, 35)
        Label150.TabIndex = 16
        Label150.Text = "الحالة العقارية والقانونية"
        Label150.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox107
        '
        TextBox107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox107.Location = New System.Drawing.Point(9, 254)
        TextBox107.Multiline = True
        TextBox107.Name = "TextBox107"
        TextBox107.Size = New System.Drawing.Size(357, 35)
        TextBox107.TabIndex = 9
        '
        'Label151
        '
        Label151.BackColor = System.Drawing.Color.LightSteelBlue
        Label151.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label151.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label151.Location = New System.Drawing.Point(372, 254)
        Label151.Name = "Label151"
        Label151.Size = New System.Drawing.Size(267, 35)
        Label151.TabIndex = 14
        Label151.Text = "الطابق"
        Label151.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox108
        '
        TextBox108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox108.Location = New System.Drawing.Point(9, 174)
        TextBox108.Multiline = True
        TextBox108.Name = "TextBox108"
        TextBox108.Size = New System.Drawing.Size(357, 35)
        TextBox108.TabIndex = 3
        '
        'Label152
        '
        Label152.BackColor = System.Drawing.Color.LightSteelBlue
        Label152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label152.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label152.Location = New System.Drawing.Point(372, 174)
        Label152.Name = "Label152"
        Label152.Size = New System.Drawing.Size(267, 35)
        Label152.TabIndex = 12
        Label152.Text = "اسم البناء"
        Label152.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox109
        '
        TextBox109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox109.Location = New System.Drawing.Point(9, 94)
        TextBox109.Multiline = True
        TextBox109.Name = "TextBox109"
        TextBox109.Size = New System.Drawing.Size(357, 35)
        TextBox109.TabIndex = 1
        '
        'Label153
        '
        Label153.BackColor = System.Drawing.Color.LightSteelBlue
        Label153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label153.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label153.Location = New System.Drawing.Point(372, 94)
        Label153.Name = "Label153"
        Label153.Size = New System.Drawing.Size(267, 35)
        Label153.TabIndex = 10
        Label153.Text = "المنطقة العقارية"
        Label153.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Panel2.AutoScroll = True
        Panel2.BackColor = System.Drawing.Color.Ivory
        Panel2.Controls.Add(TextBox121)
        Panel2.Controls.Add(TextBox149)
        Panel2.Controls.Add(TextBox150)
        Panel2.Controls.Add(TextBox145)
        Panel2.Controls.Add(TextBox148)
        Panel2.Controls.Add(Panel6)
        Panel2.Controls.Add(TextBox113)
        Panel2.Controls.Add(TextBox114)
        Panel2.Controls.Add(TextBox115)
        Panel2.Controls.Add(TextBox116)
        Panel2.Controls.Add(TextBox117)
        Panel2.Controls.Add(Label27)
        Panel2.Controls.Add(TextBox118)
        Panel2.Controls.Add(Label42)
        Panel2.Controls.Add(TextBox119)
        Panel2.Controls.Add(TextBox120)
        Panel2.Controls.Add(TextBox122)
        Panel2.Controls.Add(Label154)
        Panel2.Controls.Add(TextBox127)
        Panel2.Controls.Add(Label159)
        Panel2.Controls.Add(TextBox129)
        Panel2.Controls.Add(Label162)
        Panel2.Controls.Add(TextBox130)
        Panel2.Controls.Add(Label163)
        Panel2.Controls.Add(TextBox131)
        Panel2.Controls.Add(Label164)
        Panel2.Controls.Add(TextBox132)
        Panel2.Controls.Add(Label165)
        Panel2.Controls.Add(TextBox133)
        Panel2.Controls.Add(Label166)
        Panel2.Controls.Add(TextBox134)
        Panel2.Controls.Add(Label167)
        Panel2.Controls.Add(TextBox135)
        Panel2.Controls.Add(TextBox136)
        Panel2.Controls.Add(TextBox137)
        Panel2.Controls.Add(TextBox138)
        Panel2.Controls.Add(TextBox139)
        Panel2.Controls.Add(TextBox140)
        Panel2.Controls.Add(Label172)
        Panel2.Controls.Add(TextBox141)
        Panel2.Controls.Add(Label173)
        Panel2.Controls.Add(TextBox142)
        Panel2.Controls.Add(Label174)
        Panel2.Controls.Add(TextBox143)
        Panel2.Controls.Add(TextBox144)
        Panel2.Controls.Add(Label177)
        Panel2.Controls.Add(Label178)
        Panel2.Controls.Add(Label179)
        Panel2.Controls.Add(TextBox146)
        Panel2.Controls.Add(Label181)
        Panel2.Controls.Add(TextBox147)
        Panel2.Controls.Add(Label182)
        Panel2.Controls.Add(Label183)
        Panel2.Controls.Add(TextBox151)
        Panel2.Controls.Add(Label186)
        Panel2.Controls.Add(TextBox152)
        Panel2.Controls.Add(Label187)
        Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(1, 1)
        Panel2.Name = "Panel2"
        Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Panel2.Size = New System.Drawing.Size(692, 583)
        Panel2.TabIndex = 621
        '
        'TextBox121
        '
        TextBox121.BackColor = System.Drawing.Color.LightSteelBlue
        TextBox121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox121.Location = New System.Drawing.Point(372, 867)
        TextBox121.Multiline = True
        TextBox121.Name = "TextBox121"
        TextBox121.Size = New System.Drawing.Size(267, 35)
        TextBox121.TabIndex = 30
        TextBox121.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox149
        '
        TextBox149.BackColor = System.Drawing.Color.LightSteelBlue
        TextBox149.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox149.Location = New System.Drawing.Point(372, 663)
        TextBox149.Multiline = True
        TextBox149.Name = "TextBox149"
        TextBox149.Size = New System.Drawing.Size(267, 35)
        TextBox149.TabIndex = 20
        TextBox149.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox150
        '
        TextBox150.BackColor = System.Drawing.Color.LightSteelBlue
        TextBox150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox150.Location = New System.Drawing.Point(372, 622)
        TextBox150.Multiline = True
        TextBox150.Name = "TextBox150"
        TextBox150.Size = New System.Drawing.Size(267, 35)
        TextBox150.TabIndex = 18
        TextBox150.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox145
        '
        TextBox145.BackColor = System.Drawing.Color.LightSteelBlue
        TextBox145.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox145.Location = New System.Drawing.Point(372, 581)
        TextBox145.Multiline = True
        TextBox145.Name = "TextBox145"
        TextBox145.Size = New System.Drawing.Size(267, 35)
        TextBox145.TabIndex = 16
        TextBox145.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox148
        '
        TextBox148.BackColor = System.Drawing.Color.LightSteelBlue
        TextBox148.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox148.Location = New System.Drawing.Point(372, 540)
        TextBox148.Multiline = True
        TextBox148.Name = "TextBox148"
        TextBox148.Size = New System.Drawing.Size(267, 35)
        TextBox148.TabIndex = 14
        TextBox148.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel6
        '
        Panel6.Controls.Add(RadioButton3)
        Panel6.Controls.Add(RadioButton5)
        Panel6.Controls.Add(RadioButton6)
        Panel6.Location = New System.Drawing.Point(9, 295)
        Panel6.Name = "Panel6"
        Panel6.Size = New System.Drawing.Size(357, 35)
        Panel6.TabIndex = 6
        '
        'RadioButton3
        '
        RadioButton3.AutoSize = True
        RadioButton3.Location = New System.Drawing.Point(14, 6)
        RadioButton3.Name = "RadioButton3"
        RadioButton3.Size = New System.Drawing.Size(79, 20)
        RadioButton3.TabIndex = 9
        RadioButton3.TabStop = True
        RadioButton3.Text = "منظمة للبناء"
        RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        RadioButton5.AutoSize = True
        RadioButton5.Location = New System.Drawing.Point(273, 6)
        RadioButton5.Name = "RadioButton5"
        RadioButton5.Size = New System.Drawing.Size(61, 20)
        RadioButton5.TabIndex = 7
        RadioButton5.TabStop = True
        RadioButton5.Text = "مزروعة"
        RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        RadioButton6.AutoSize = True
        RadioButton6.Location = New System.Drawing.Point(136, 6)
        RadioButton6.Name = "RadioButton6"
        RadioButton6.Size = New System.Drawing.Size(91, 20)
        RadioButton6.TabIndex = 8
        RadioButton6.TabStop = True
        RadioButton6.Text = "صالحة للزراعة"
        RadioButton6.UseVisualStyleBackColor = True
        '
        'TextBox113
        '
        TextBox113.BackColor = System.Drawing.Color.LightSteelBlue
        TextBox113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox113.Location = New System.Drawing.Point(372, 827)
        TextBox113.Multiline = True
        TextBox113.Name = "TextBox113"
        TextBox113.Size = New System.Drawing.Size(267, 35)
        TextBox113.TabIndex = 28
        TextBox113.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox114
        '
        TextBox114.BackColor = System.Drawing.Color.LightSteelBlue
        TextBox114.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox114.Location = New System.Drawing.Point(372, 785)
        TextBox114.Multiline = True
        TextBox114.Name = "TextBox114"
        TextBox114.Size = New System.Drawing.Size(267, 35)
        TextBox114.TabIndex = 26
        TextBox114.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox115
        '
        TextBox115.BackColor = System.Drawing.Color.LightSteelBlue
        TextBox115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox115.Location = New System.Drawing.Point(372, 745)
        TextBox115.Multiline = True
        TextBox115.Name = "TextBox115"
        TextBox115.Size = New System.Drawing.Size(267, 35)
        TextBox115.TabIndex = 24
        TextBox115.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox116
        '
        TextBox116.BackColor = System.Drawing.Color.LightSteelBlue
        TextBox116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox116.Location = New System.Drawing.Point(372, 704)
        TextBox116.Multiline = True
        TextBox116.Name = "TextBox116"
        TextBox116.Size = New System.Drawing.Size(267, 35)
        TextBox116.TabIndex = 22
        TextBox116.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox117
        '
        TextBox117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox117.Location = New System.Drawing.Point(9, 458)
        TextBox117.Multiline = True
        TextBox117.Name = "TextBox117"
        TextBox117.Size = New System.Drawing.Size(357, 35)
        TextBox117.TabIndex = 13
        '
        'Label27
        '
        Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label27.Location = New System.Drawing.Point(372, 458)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(267, 35)
        Label27.TabIndex = 148
        Label27.Text = "معلومات اخرى"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox118
        '
        TextBox118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox118.Location = New System.Drawing.Point(9, 418)
        TextBox118.Multiline = True
        TextBox118.Name = "TextBox118"
        TextBox118.Size = New System.Drawing.Size(357, 35)
        TextBox118.TabIndex = 12
        '
        'Label42
        '
        Label42.BackColor = System.Drawing.Color.LightSteelBlue
        Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label42.Location = New System.Drawing.Point(372, 418)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(267, 35)
        Label42.TabIndex = 146
        Label42.Text = "تصوينة"
        Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox119
        '
        TextBox119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox119.Location = New System.Drawing.Point(9, 336)
        TextBox119.Multiline = True
        TextBox119.Name = "TextBox119"
        TextBox119.Size = New System.Drawing.Size(630, 35)
        TextBox119.TabIndex = 10
        '
        'TextBox120
        '
        TextBox120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox120.Location = New System.Drawing.Point(9, 867)
        TextBox120.Multiline = True
        TextBox120.Name = "TextBox120"
        TextBox120.Size = New System.Drawing.Size(357, 35)
        TextBox120.TabIndex = 31
        '
        'TextBox122
        '
        TextBox122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox122.Location = New System.Drawing.Point(9, 1152)
        TextBox122.Multiline = True
        TextBox122.Name = "TextBox122"
        TextBox122.Size = New System.Drawing.Size(357, 35)
        TextBox122.TabIndex = 37
        '
        'Label154
        '
        Label154.BackColor = System.Drawing.Color.LightSteelBlue
        Label154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label154.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label154.Location = New System.Drawing.Point(372, 1152)
        Label154.Name = "Label154"
        Label154.Size = New System.Drawing.Size(267, 35)
        Label154.TabIndex = 137
        Label154.Text = "خزان ماء"
        Label154.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox127
        '
        TextBox127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox127.Location = New System.Drawing.Point(9, 134)
        TextBox127.Multiline = True
        TextBox127.Name = "TextBox127"
        TextBox127.Size = New System.Drawing.Size(357, 35)
        TextBox127.TabIndex = 2
        '
        'Label159
        '
        Label159.BackColor = System.Drawing.Color.LightSteelBlue
        Label159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label159.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label159.Location = New System.Drawing.Point(372, 134)
        Label159.Name = "Label159"
        Label159.Size = New System.Drawing.Size(267, 35)
        Label159.TabIndex = 128
        Label159.Text = "اسم الشارع"
        Label159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox129
        '
        TextBox129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox129.Location = New System.Drawing.Point(9, 1033)
        TextBox129.Multiline = True
        TextBox129.Name = "TextBox129"
        TextBox129.Size = New System.Drawing.Size(357, 35)
        TextBox129.TabIndex = 34
        '
        'Label162
        '
        Label162.BackColor = System.Drawing.Color.LightSteelBlue
        Label162.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label162.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label162.Location = New System.Drawing.Point(372, 1033)
        Label162.Name = "Label162"
        Label162.Size = New System.Drawing.Size(267, 35)
        Label162.TabIndex = 122
        Label162.Text = "منظم كهربائي"
        Label162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox130
        '
        TextBox130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox130.Location = New System.Drawing.Point(9, 993)
        TextBox130.Multiline = True
        TextBox130.Name = "TextBox130"
        TextBox130.Size = New System.Drawing.Size(357, 35)
        TextBox130.TabIndex = 33
        '
        'Label163
        '
        Label163.BackColor = System.Drawing.Color.LightSteelBlue
        Label163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label163.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label163.Location = New System.Drawing.Point(372, 993)
        Label163.Name = "Label163"
        Label163.Size = New System.Drawing.Size(267, 35)
        Label163.TabIndex = 120
        Label163.Text = "مولدة كهربائية"
        Label163.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox131
        '
        TextBox131.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox131.Location = New System.Drawing.Point(9, 254)
        TextBox131.Multiline = True
        TextBox131.Name = "TextBox131"
        TextBox131.Size = New System.Drawing.Size(357, 35)
        TextBox131.TabIndex = 5
        '
        'Label164
        '
        Label164.BackColor = System.Drawing.Color.LightSteelBlue
        Label164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label164.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label164.Location = New System.Drawing.Point(372, 254)
        Label164.Name = "Label164"
        Label164.Size = New System.Drawing.Size(267, 35)
        Label164.TabIndex = 119
        Label164.Text = "مساحة العقار"
        Label164.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox132
        '
        TextBox132.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox132.Location = New System.Drawing.Point(9, 1192)
        TextBox132.Multiline = True
        TextBox132.Name = "TextBox132"
        TextBox132.Size = New System.Drawing.Size(357, 35)
        TextBox132.TabIndex = 38
        '
        'Label165
        '
        Label165.BackColor = System.Drawing.Color.LightSteelBlue
        Label165.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label165.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label165.Location = New System.Drawing.Point(372, 1192)
        Label165.Name = "Label165"
        Label165.Size = New System.Drawing.Size(267, 35)
        Label165.TabIndex = 117
        Label165.Text = "خط هاتف"
        Label165.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox133
        '
        TextBox133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox133.Location = New System.Drawing.Point(9, 1113)
        TextBox133.Multiline = True
        TextBox133.Name = "TextBox133"
        TextBox133.Size = New System.Drawing.Size(357, 35)
        TextBox133.TabIndex = 36
        '
        'Label166
        '
        Label166.BackColor = System.Drawing.Color.LightSteelBlue
        Label166.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label166.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label166.Location = New System.Drawing.Point(372, 1113)
        Label166.Name = "Label166"
        Label166.Size = New System.Drawing.Size(267, 35)
        Label166.TabIndex = 115
        Label166.Text = "بير ماء"
        Label166.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox134
        '
        TextBox134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox134.Location = New System.Drawing.Point(9, 1073)
        TextBox134.Multiline = True
        TextBox134.Name = "TextBox134"
        TextBox134.Size = New System.Drawing.Size(357, 35)
        TextBox134.TabIndex = 35
        '
        'Label167
        '
        Label167.BackColor = System.Drawing.Color.LightSteelBlue
        Label167.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label167.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label167.Location = New System.Drawing.Point(372, 1073)
        Label167.Name = "Label167"
        Label167.Size = New System.Drawing.Size(267, 35)
        Label167.TabIndex = 113
        Label167.Text = "عداد ماء"
        Label167.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox135
        '
        TextBox135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox135.Location = New System.Drawing.Point(9, 785)
        TextBox135.Multiline = True
        TextBox135.Name = "TextBox135"
        TextBox135.Size = New System.Drawing.Size(357, 35)
        TextBox135.TabIndex = 27
        '
        'TextBox136
        '
        TextBox136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox136.Location = New System.Drawing.Point(9, 745)
        TextBox136.Multiline = True
        TextBox136.Name = "TextBox136"
        TextBox136.Size = New System.Drawing.Size(357, 35)
        TextBox136.TabIndex = 25
        '
        'TextBox137
        '
        TextBox137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox137.Location = New System.Drawing.Point(9, 704)
        TextBox137.Multiline = True
        TextBox137.Name = "TextBox137"
        TextBox137.Size = New System.Drawing.Size(357, 35)
        TextBox137.TabIndex = 23
        '
        'TextBox138
        '
        TextBox138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox138.Location = New System.Drawing.Point(9, 663)
        TextBox138.Multiline = True
        TextBox138.Name = "TextBox138"
        TextBox138.Size = New System.Drawing.Size(357, 35)
        TextBox138.TabIndex = 21
        '
        'TextBox139
        '
        TextBox139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox139.Location = New System.Drawing.Point(9, 622)
        TextBox139.Multiline = True
        TextBox139.Name = "TextBox139"
        TextBox139.Size = New System.Drawing.Size(357, 35)
        TextBox139.TabIndex = 19
        '
        'TextBox140
        '
        TextBox140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub
End Class
