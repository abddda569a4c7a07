Partial Class Form72
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.ComboBox59.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox59.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox59.Items.AddRange(New Object() {"محلي افراد", "محلي عوائل", "طاولة", "سفري", "توصيل", "هاتف", "التطبيقات"})
        Me.ComboBox59.Location = New System.Drawing.Point(401, 255)
        Me.ComboBox59.Name = "ComboBox59"
        Me.ComboBox59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox59.Size = New System.Drawing.Size(139, 26)
        Me.ComboBox59.TabIndex = 779
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(545, 34)
        Me.Label76.Name = "Label76"
        Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label76.Size = New System.Drawing.Size(90, 18)
        Me.Label76.TabIndex = 194
        Me.Label76.Text = "الفرع الأفتراضي"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox54
        '
        Me.ComboBox54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox54.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox54.FormattingEnabled = True
        Me.ComboBox54.Location = New System.Drawing.Point(401, 30)
        Me.ComboBox54.Name = "ComboBox54"
        Me.ComboBox54.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox54.Size = New System.Drawing.Size(139, 26)
        Me.ComboBox54.TabIndex = 195
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.ForeColor = System.Drawing.Color.Black
        Me.Label151.Location = New System.Drawing.Point(298, 154)
        Me.Label151.Name = "Label151"
        Me.Label151.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label151.Size = New System.Drawing.Size(94, 18)
        Me.Label151.TabIndex = 154
        Me.Label151.Text = "حـ مصاريف النقل"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox102
        '
        Me.TextBox102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox102.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox102.Location = New System.Drawing.Point(37, 191)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox102.Size = New System.Drawing.Size(257, 25)
        Me.TextBox102.TabIndex = 187
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.ForeColor = System.Drawing.Color.Black
        Me.Label145.Location = New System.Drawing.Point(298, 189)
        Me.Label145.Name = "Label145"
        Me.Label145.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label145.Size = New System.Drawing.Size(82, 36)
        Me.Label145.TabIndex = 188
        Me.Label145.Text = "حـ ضريبة" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "القيمة المضافة"
        Me.Label145.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.ForeColor = System.Drawing.Color.Black
        Me.Label148.Location = New System.Drawing.Point(545, 214)
        Me.Label148.Name = "Label148"
        Me.Label148.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label148.Size = New System.Drawing.Size(93, 18)
        Me.Label148.TabIndex = 166
        Me.Label148.Text = "العملة الافتراضية"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox32
        '
        Me.ComboBox32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox32.FormattingEnabled = True
        Me.ComboBox32.Location = New System.Drawing.Point(401, 210)
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox32.Size = New System.Drawing.Size(139, 26)
        Me.ComboBox32.TabIndex = 167
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.ForeColor = System.Drawing.Color.Black
        Me.Label152.Location = New System.Drawing.Point(298, 72)
        Me.Label152.Name = "Label152"
        Me.Label152.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label152.Size = New System.Drawing.Size(75, 18)
        Me.Label152.TabIndex = 129
        Me.Label152.Text = "حـ الخصميات"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label153.ForeColor = System.Drawing.Color.Black
        Me.Label153.Location = New System.Drawing.Point(545, 79)
        Me.Label153.Name = "Label153"
        Me.Label153.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label153.Size = New System.Drawing.Size(110, 18)
        Me.Label153.TabIndex = 131
        Me.Label153.Text = "المستودع الأفتراضي"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox104
        '
        Me.TextBox104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox104.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox104.Location = New System.Drawing.Point(37, 68)
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox104.Size = New System.Drawing.Size(257, 25)
        Me.TextBox104.TabIndex = 128
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.ForeColor = System.Drawing.Color.Black
        Me.Label156.Location = New System.Drawing.Point(298, 21)
        Me.Label156.Name = "Label156"
        Me.Label156.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label156.Size = New System.Drawing.Size(58, 36)
        Me.Label156.TabIndex = 125
        Me.Label156.Text = "حـ مبيعات" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نقطة البيع"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox106
        '
        Me.TextBox106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox106.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox106.Location = New System.Drawing.Point(37, 27)
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox106.Size = New System.Drawing.Size(257, 25)
        Me.TextBox106.TabIndex = 124
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.ForeColor = System.Drawing.Color.Black
        Me.Label157.Location = New System.Drawing.Point(545, 170)
        Me.Label157.Name = "Label157"
        Me.Label157.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label157.Size = New System.Drawing.Size(91, 18)
        Me.Label157.TabIndex = 136
        Me.Label157.Text = "السعر الأفتراضي"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox33
        '
        Me.ComboBox33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox33.FormattingEnabled = True
        Me.ComboBox33.Items.AddRange(New Object() {"مستهلك", "مفرق", "تصدير", "موزع", "1/2جملة", "جملة", "آخر بيع", "سعرآخر بيع للزبون", "السعر الوسطي", "آخر شراء", ""})
        Me.ComboBox33.Location = New System.Drawing.Point(401, 165)
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox33.Size = New System.Drawing.Size(139, 26)
        Me.ComboBox33.TabIndex = 137
        '
        'TextBox107
        '
        Me.TextBox107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox107.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox107.Location = New System.Drawing.Point(37, 112)
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox107.Size = New System.Drawing.Size(257, 25)
        Me.TextBox107.TabIndex = 159
        '
        'ComboBox34
        '
        Me.ComboBox34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox34.FormattingEnabled = True
        Me.ComboBox34.Location = New System.Drawing.Point(401, 75)
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox34.Size = New System.Drawing.Size(139, 26)
        Me.ComboBox34.TabIndex = 148
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.ForeColor = System.Drawing.Color.Black
        Me.Label159.Location = New System.Drawing.Point(298, 113)
        Me.Label159.Name = "Label159"
        Me.Label159.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label159.Size = New System.Drawing.Size(59, 18)
        Me.Label159.TabIndex = 160
        Me.Label159.Text = "حـ النقدية "
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.ForeColor = System.Drawing.Color.Black
        Me.Label160.Location = New System.Drawing.Point(545, 125)
        Me.Label160.Name = "Label160"
        Me.Label160.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label160.Size = New System.Drawing.Size(66, 18)
        Me.Label160.TabIndex = 150
        Me.Label160.Text = "طريقة الدفع"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox35
        '
        Me.ComboBox35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox35.FormattingEnabled = True
        Me.ComboBox35.Items.AddRange(New Object() {"نقدي", "بطاقة"})
        Me.ComboBox35.Location = New System.Drawing.Point(401, 120)
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox35.Size = New System.Drawing.Size(139, 26)
        Me.ComboBox35.TabIndex = 151
        '
        'Label161
        '
        Me.Label161.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label161.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.Image = CType(resources.GetObject("Label161.Image"), System.Drawing.Image)
        Me.Label161.Location = New System.Drawing.Point(5, 146)
        Me.Label161.Name = "Label161"
        Me.Label161.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label161.Size = New System.Drawing.Size(28, 32)
        Me.Label161.TabIndex = 155
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label144
        '
        Me.Label144.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label144.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.Image = CType(resources.GetObject("Label144.Image"), System.Drawing.Image)
        Me.Label144.Location = New System.Drawing.Point(5, 187)
        Me.Label144.Name = "Label144"
        Me.Label144.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label144.Size = New System.Drawing.Size(35, 32)
        Me.Label144.TabIndex = 189
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label149
        '
        Me.Label149.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label149.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Image = CType(resources.GetObject("Label149.Image"), System.Drawing.Image)
        Me.Label149.Location = New System.Drawing.Point(5, 23)
        Me.Label149.Name = "Label149"
        Me.Label149.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label149.Size = New System.Drawing.Size(28, 32)
        Me.Label149.TabIndex = 126
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label154
        '
        Me.Label154.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label154.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.Image = CType(resources.GetObject("Label154.Image"), System.Drawing.Image)
        Me.Label154.Location = New System.Drawing.Point(6, 64)
        Me.Label154.Name = "Label154"
        Me.Label154.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label154.Size = New System.Drawing.Size(28, 32)
        Me.Label154.TabIndex = 130
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label158
        '
        Me.Label158.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label158.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Image = CType(resources.GetObject("Label158.Image"), System.Drawing.Image)
        Me.Label158.Location = New System.Drawing.Point(6, 105)
        Me.Label158.Name = "Label158"
        Me.Label158.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label158.Size = New System.Drawing.Size(28, 32)
        Me.Label158.TabIndex = 161
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox41
        '
        Me.ListBox41.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox41.ItemHeight = 18
        Me.ListBox41.Location = New System.Drawing.Point(7, 177)
        Me.ListBox41.Name = "ListBox41"
        Me.ListBox41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox41.Size = New System.Drawing.Size(287, 166)
        Me.ListBox41.TabIndex = 135
        Me.ListBox41.Visible = False
        '
        'TextBox108
        '
        Me.TextBox108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox108.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox108.Location = New System.Drawing.Point(37, 150)
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox108.Size = New System.Drawing.Size(257, 25)
        Me.TextBox108.TabIndex = 153
        '
        'ListBox40
        '
        Me.ListBox40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox40.ItemHeight = 18
        Me.ListBox40.Location = New System.Drawing.Point(7, 136)
        Me.ListBox40.Name = "ListBox40"
        Me.ListBox40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox40.Size = New System.Drawing.Size(287, 166)
        Me.ListBox40.TabIndex = 158
        Me.ListBox40.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.ItemHeight = 18
        Me.ListBox3.Location = New System.Drawing.Point(7, 95)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox3.Size = New System.Drawing.Size(287, 184)
        Me.ListBox3.TabIndex = 193
        Me.ListBox3.Visible = False
        '
        'ListBox42
        '
        Me.ListBox42.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox42.ItemHeight = 18
        Me.ListBox42.Location = New System.Drawing.Point(7, 53)
        Me.ListBox42.Name = "ListBox42"
        Me.ListBox42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox42.Size = New System.Drawing.Size(287, 166)
        Me.ListBox42.TabIndex = 134
        Me.ListBox42.Visible = False
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.TabControl6)
        Me.Panel30.Location = New System.Drawing.Point(5, 50)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(680, 524)
        Me.Panel30.TabIndex = 77
        '
        'TabControl6
        '
        Me.TabControl6.Controls.Add(Me.TabPage14)
        Me.TabControl6.Controls.Add(Me.TabPage15)
        Me.TabControl6.Controls.Add(Me.TabPage16)
        Me.TabControl6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl6.Location = New System.Drawing.Point(5, 5)
        Me.TabControl6.Name = "TabControl6"
        Me.TabControl6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl6.RightToLeftLayout = True
        Me.TabControl6.SelectedIndex = 0
        Me.TabControl6.Size = New System.Drawing.Size(673, 516)
        Me.TabControl6.TabIndex = 175
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Label273)
        Me.TabPage14.Controls.Add(Me.Panel61)
        Me.TabPage14.Controls.Add(Me.Label271)
        Me.TabPage14.Controls.Add(Me.Label272)
        Me.TabPage14.Controls.Add(Me.Panel59)
        Me.TabPage14.Controls.Add(Me.Panel60)
        Me.TabPage14.Controls.Add(Me.Label269)
        Me.TabPage14.Controls.Add(Me.Panel57)
        Me.TabPage14.Controls.Add(Me.Label270)
        Me.TabPage14.Controls.Add(Me.Panel58)
        Me.TabPage14.Controls.Add(Me.CheckBox276)
        Me.TabPage14.Controls.Add(Me.TextBox249)
        Me.TabPage14.Controls.Add(Me.CheckBox275)
        Me.TabPage14.Controls.Add(Me.TextBox247)
        Me.TabPage14.Controls.Add(Me.TextBox248)
        Me.TabPage14.Controls.Add(Me.CheckBox273)
        Me.TabPage14.Controls.Add(Me.TextBox245)
        Me.TabPage14.Controls.Add(Me.TextBox246)
        Me.TabPage14.Controls.Add(Me.Label177)
        Me.TabPage14.Controls.Add(Me.CheckedListBox3)
        Me.TabPage14.Controls.Add(Me.CheckBox152)
        Me.TabPage14.Controls.Add(Me.TextBox127)
        Me.TabPage14.Controls.Add(Me.TextBox128)
        Me.TabPage14.Controls.Add(Me.CheckBox153)
        Me.TabPage14.Controls.Add(Me.TextBox129)
        Me.TabPage14.Controls.Add(Me.CheckBox154)
        Me.TabPage14.Controls.Add(Me.TextBox130)
        Me.TabPage14.Controls.Add(Me.CheckBox155)
        Me.TabPage14.Controls.Add(Me.TextBox131)
        Me.TabPage14.Controls.Add(Me.TextBox132)
        Me.TabPage14.Controls.Add(Me.CheckBox156)
        Me.TabPage14.Controls.Add(Me.CheckBox157)
        Me.TabPage14.Controls.Add(Me.TextBox133)
        Me.TabPage14.Controls.Add(Me.TextBox134)
        Me.TabPage14.Controls.Add(Me.TextBox135)
        Me.TabPage14.Controls.Add(Me.CheckBox158)
        Me.TabPage14.Controls.Add(Me.CheckBox159)
        Me.TabPage14.Controls.Add(Me.TextBox136)
        Me.TabPage14.Controls.Add(Me.Label179)
        Me.TabPage14.Controls.Add(Me.TextBox137)
        Me.TabPage14.Controls.Add(Me.TextBox138)
        Me.TabPage14.Controls.Add(Me.TextBox139)
        Me.TabPage14.Controls.Add(Me.TextBox140)
        Me.TabPage14.Controls.Add(Me.TextBox141)
        Me.TabPage14.Controls.Add(Me.TextBox142)
        Me.TabPage14.Controls.Add(Me.TextBox143)
        Me.TabPage14.Controls.Add(Me.TextBox144)
        Me.TabPage14.Controls.Add(Me.CheckBox160)
        Me.TabPage14.Controls.Add(Me.CheckBox162)
        Me.TabPage14.Controls.Add(Me.CheckBox163)
        Me.TabPage14.Controls.Add(Me.CheckBox164)
        Me.TabPage14.Controls.Add(Me.CheckBox165)
        Me.TabPage14.Controls.Add(Me.CheckBox166)
        Me.TabPage14.Controls.Add(Me.CheckBox167)
        Me.TabPage14.Controls.Add(Me.CheckBox168)
        Me.TabPage14.Controls.Add(Me.CheckBox169)
        Me.TabPage14.Controls.Add(Me.Label180)
        Me.TabPage14.Controls.Add(Me.Label181)
        Me.TabPage14.Controls.Add(Me.Label182)
        Me.TabPage14.Controls.Add(Me.Panel32)
        Me.TabPage14.Controls.Add(Me.Panel33)
        Me.TabPage14.Controls.Add(Me.CheckBox171)
        Me.TabPage14.Controls.Add(Me.CheckBox173)
        Me.TabPage14.Controls.Add(Me.CheckBox174)
        Me.TabPage14.Controls.Add(Me.Label183)
        Me.TabPage14.Location = New System.Drawing.Point(4, 28)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(665, 484)
        Me.TabPage14.TabIndex = 1
        Me.TabPage14.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label273.ForeColor = System.Drawing.Color.Black
        Me.Label273.Location = New System.Drawing.Point(299, 302)
        Me.Label273.Name = "Label273"
        Me.Label273.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label273.Size = New System.Drawing.Size(35, 16)
        Me.Label273.TabIndex = 238
        Me.Label273.Text = "عرض"
        Me.Label273.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel61
        '
        Me.Panel61.Controls.Add(Me.RadioButton82)
        Me.Panel61.Controls.Add(Me.RadioButton81)
        Me.Panel61.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel61.Location = New System.Drawing.Point(54, 296)
        Me.Panel61.Name = "Panel61"
        Me.Panel61.Size = New System.Drawing.Size(238, 26)
        Me.Panel61.TabIndex = 237
        '
        'RadioButton82
        '
        Me.RadioButton82.AutoSize = True
        Me.RadioButton82.Checked = True
        Me.RadioButton82.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton82.Location = New System.Drawing.Point(109, 3)
        Me.RadioButton82.Name = "RadioButton82"
        Me.RadioButton82.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton82.Size = New System.Drawing.Size(116, 20)
        Me.RadioButton82.TabIndex = 212
        Me.RadioButton82.TabStop = True
        Me.RadioButton82.Text = "اظهار معلومات المادة"
        Me.RadioButton82.UseVisualStyleBackColor = True
        '
        'RadioButton81
        '
        Me.RadioButton81.AutoSize = True
        Me.RadioButton81.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton81.Location = New System.Drawing.Point(14, 3)
        Me.RadioButton81.Name = "RadioButton81"
        Me.RadioButton81.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton81.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton81.TabIndex = 213
        Me.RadioButton81.Text = "اخفاء "
        Me.RadioButton81.UseVisualStyleBackColor = True
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label271.ForeColor = System.Drawing.Color.Black
        Me.Label271.Location = New System.Drawing.Point(300, 358)
        Me.Label271.Name = "Label271"
        Me.Label271.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label271.Size = New System.Drawing.Size(68, 16)
        Me.Label271.TabIndex = 233
        Me.Label271.Text = "اظهار الكميات"
        Me.Label271.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label272.ForeColor = System.Drawing.Color.Black
        Me.Label272.Location = New System.Drawing.Point(300, 328)
        Me.Label272.Name = "Label272"
        Me.Label272.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label272.Size = New System.Drawing.Size(69, 16)
        Me.Label272.TabIndex = 235
        Me.Label272.Text = "طريقة العرض"
        Me.Label272.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel59
        '
        Me.Panel59.Controls.Add(Me.RadioButton129)
        Me.Panel59.Controls.Add(Me.RadioButton130)
        Me.Panel59.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel59.Location = New System.Drawing.Point(54, 323)
        Me.Panel59.Name = "Panel59"
        Me.Panel59.Size = New System.Drawing.Size(238, 26)
        Me.Panel59.TabIndex = 236
        '
        'RadioButton129
        '
        Me.RadioButton129.AutoSize = True
        Me.RadioButton129.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton129.Location = New System.Drawing.Point(38, 3)
        Me.RadioButton129.Name = "RadioButton129"
        Me.RadioButton129.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton129.Size = New System.Drawing.Size(85, 20)
        Me.RadioButton129.TabIndex = 142
        Me.RadioButton129.Text = "بطاقة عضوية"
        Me.RadioButton129.UseVisualStyleBackColor = True
        '
        'RadioButton130
        '
        Me.RadioButton130.AutoSize = True
        Me.RadioButton130.Checked = True
        Me.RadioButton130.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton130.Location = New System.Drawing.Point(166, 4)
        Me.RadioButton130.Name = "RadioButton130"
        Me.RadioButton130.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton130.Size = New System.Drawing.Size(59, 20)
        Me.RadioButton130.TabIndex = 141
        Me.RadioButton130.TabStop = True
        Me.RadioButton130.Text = "حسابات"
        Me.RadioButton130.UseVisualStyleBackColor = True
        '
        'Panel60
        '
        Me.Panel60.Controls.Add(Me.RadioButton131)
        Me.Panel60.Controls.Add(Me.RadioButton132)
        Me.Panel60.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel60.Location = New System.Drawing.Point(54, 351)
        Me.Panel60.Name = "Panel60"
        Me.Panel60.Size = New System.Drawing.Size(238, 24)
        Me.Panel60.TabIndex = 234
        '
        'RadioButton131
        '
        Me.RadioButton131.AutoSize = True
        Me.RadioButton131.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton131.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton131.Name = "RadioButton131"
        Me.RadioButton131.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton131.Size = New System.Drawing.Size(119, 20)
        Me.RadioButton131.TabIndex = 142
        Me.RadioButton131.Text = "لمستودع الفاتورة فقط"
        Me.RadioButton131.UseVisualStyleBackColor = True
        '
        'RadioButton132
        '
        Me.RadioButton132.AutoSize = True
        Me.RadioButton132.Checked = True
        Me.RadioButton132.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton132.Location = New System.Drawing.Point(130, 2)
        Me.RadioButton132.Name = "RadioButton132"
        Me.RadioButton132.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton132.Size = New System.Drawing.Size(95, 20)
        Me.RadioButton132.TabIndex = 141
        Me.RadioButton132.TabStop = True
        Me.RadioButton132.Text = "لكل المستودعات"
        Me.RadioButton132.UseVisualStyleBackColor = True
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label269.ForeColor = System.Drawing.Color.Black
        Me.Label269.Location = New System.Drawing.Point(300, 433)
        Me.Label269.Name = "Label269"
        Me.Label269.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label269.Size = New System.Drawing.Size(75, 16)
        Me.Label269.TabIndex = 231
        Me.Label269.Text = "الخصم المقطوع"
        Me.Label269.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel57
        '
        Me.Panel57.Controls.Add(Me.TextBox251)
        Me.Panel57.Controls.Add(Me.RadioButton58)
        Me.Panel57.Controls.Add(Me.RadioButton124)
        Me.Panel57.Controls.Add(Me.RadioButton125)
        Me.Panel57.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel57.Location = New System.Drawing.Point(20, 429)
        Me.Panel57.Name = "Panel57"
        Me.Panel57.Size = New System.Drawing.Size(272, 24)
        Me.Panel57.TabIndex = 232
        '
        'TextBox251
        '
        Me.TextBox251.Location = New System.Drawing.Point(81, 1)
        Me.TextBox251.Name = "TextBox251"
        Me.TextBox251.Size = New System.Drawing.Size(43, 22)
        Me.TextBox251.TabIndex = 182
        Me.TextBox251.Text = "10"
        Me.TextBox251.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RadioButton58
        '
        Me.RadioButton58.AutoSize = True
        Me.RadioButton58.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton58.Location = New System.Drawing.Point(18, 2)
        Me.RadioButton58.Name = "RadioButton58"
        Me.RadioButton58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton58.Size = New System.Drawing.Size(49, 20)
        Me.RadioButton58.TabIndex = 145
        Me.RadioButton58.Text = "اخفاء"
        Me.RadioButton58.UseVisualStyleBackColor = True
        '
        'RadioButton124
        '
        Me.RadioButton124.AutoSize = True
        Me.RadioButton124.Checked = True
        Me.RadioButton124.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton124.Location = New System.Drawing.Point(206, 2)
        Me.RadioButton124.Name = "RadioButton124"
        Me.RadioButton124.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton124.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton124.TabIndex = 143
        Me.RadioButton124.TabStop = True
        Me.RadioButton124.Text = "مفتوح"
        Me.RadioButton124.UseVisualStyleBackColor = True
        '
        'RadioButton125
        '
        Me.RadioButton125.AutoSize = True
        Me.RadioButton125.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton125.Location = New System.Drawing.Point(125, 2)
        Me.RadioButton125.Name = "RadioButton125"
        Me.RadioButton125.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton125.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton125.TabIndex = 144
        Me.RadioButton125.Text = "محدود"
        Me.RadioButton125.UseVisualStyleBackColor = True
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label270.ForeColor = System.Drawing.Color.Black
        Me.Label270.Location = New System.Drawing.Point(300, 459)
        Me.Label270.Name = "Label270"
        Me.Label270.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label270.Size = New System.Drawing.Size(57, 16)
        Me.Label270.TabIndex = 229
        Me.Label270.Text = "مركز الكلفة"
        Me.Label270.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel58
        '
        Me.Panel58.Controls.Add(Me.RadioButton126)
        Me.Panel58.Controls.Add(Me.RadioButton127)
        Me.Panel58.Controls.Add(Me.RadioButton128)
        Me.Panel58.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel58.Location = New System.Drawing.Point(54, 455)
        Me.Panel58.Name = "Panel58"
        Me.Panel58.Size = New System.Drawing.Size(238, 25)
        Me.Panel58.TabIndex = 230
        '
        'RadioButton126
        '
        Me.RadioButton126.AutoSize = True
        Me.RadioButton126.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton126.Location = New System.Drawing.Point(14, 2)
        Me.RadioButton126.Name = "RadioButton126"
        Me.RadioButton126.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton126.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton126.TabIndex = 145
        Me.RadioButton126.Text = "كلاهما"
        Me.RadioButton126.UseVisualStyleBackColor = True
        '
        'RadioButton127
        '
        Me.RadioButton127.AutoSize = True
        Me.RadioButton127.Checked = True
        Me.RadioButton127.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton127.Location = New System.Drawing.Point(179, 2)
        Me.RadioButton127.Name = "RadioButton127"
        Me.RadioButton127.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton127.Size = New System.Drawing.Size(46, 20)
        Me.RadioButton127.TabIndex = 143
        Me.RadioButton127.TabStop = True
        Me.RadioButton127.Text = "مدين"
        Me.RadioButton127.UseVisualStyleBackColor = True
        '
        'RadioButton128
        '
        Me.RadioButton128.AutoSize = True
        Me.RadioButton128.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton128.Location = New System.Drawing.Point(99, 2)
        Me.RadioButton128.Name = "RadioButton128"
        Me.RadioButton128.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton128.Size = New System.Drawing.Size(44, 20)
        Me.RadioButton128.TabIndex = 144
        Me.RadioButton128.Text = "دائن"
        Me.RadioButton128.UseVisualStyleBackColor = True
        '
        'CheckBox276
        '
        Me.CheckBox276.AutoSize = True
        Me.CheckBox276.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox276.Location = New System.Drawing.Point(459, 444)
        Me.CheckBox276.Name = "CheckBox276"
        Me.CheckBox276.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox276.Size = New System.Drawing.Size(172, 20)
        Me.CheckBox276.TabIndex = 221
        Me.CheckBox276.Text = "إظهار عمود السعر شامل الضريبة"
        '
        'TextBox249
        '
        Me.TextBox249.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox249.Location = New System.Drawing.Point(403, 421)
        Me.TextBox249.Name = "TextBox249"
        Me.TextBox249.Size = New System.Drawing.Size(46, 22)
        Me.TextBox249.TabIndex = 220
        '
        'CheckBox275
        '
        Me.CheckBox275.AutoSize = True
        Me.CheckBox275.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox275.Location = New System.Drawing.Point(521, 420)
        Me.CheckBox275.Name = "CheckBox275"
        Me.CheckBox275.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox275.Size = New System.Drawing.Size(110, 20)
        Me.CheckBox275.TabIndex = 219
        Me.CheckBox275.Text = "إظهار عمود التعبئة"
        '
        'TextBox247
        '
        Me.TextBox247.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox247.Location = New System.Drawing.Point(452, 181)
        Me.TextBox247.Name = "TextBox247"
        Me.TextBox247.Size = New System.Drawing.Size(88, 22)
        Me.TextBox247.TabIndex = 218
        Me.TextBox247.Text = "الرقم التسلسلي"
        '
        'TextBox248
        '
        Me.TextBox248.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox248.Location = New System.Drawing.Point(403, 181)
        Me.TextBox248.Name = "TextBox248"
        Me.TextBox248.Size = New System.Drawing.Size(46, 22)
        Me.TextBox248.TabIndex = 217
        '
        'CheckBox273
        '
        Me.CheckBox273.AutoSize = True
        Me.CheckBox273.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox273.Location = New System.Drawing.Point(549, 182)
        Me.CheckBox273.Name = "CheckBox273"
        Me.CheckBox273.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox273.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox273.TabIndex = 216
        Me.CheckBox273.Text = "إظهار عمود "
        '
        'TextBox245
        '
        Me.TextBox245.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox245.Location = New System.Drawing.Point(454, 61)
        Me.TextBox245.Name = "TextBox245"
        Me.TextBox245.Size = New System.Drawing.Size(88, 22)
        Me.TextBox245.TabIndex = 215
        Me.TextBox245.Text = "اسم المادة"
        '
        'TextBox246
        '
        Me.TextBox246.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox246.Location = New System.Drawing.Point(454, 36)
        Me.TextBox246.Name = "TextBox246"
        Me.TextBox246.Size = New System.Drawing.Size(88, 22)
        Me.TextBox246.TabIndex = 214
        Me.TextBox246.Text = "رمز المادة"
        '
        'Label177
        '
        Me.Label177.BackColor = System.Drawing.Color.Lavender
        Me.Label177.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.ForeColor = System.Drawing.Color.Red
        Me.Label177.Location = New System.Drawing.Point(54, 123)
        Me.Label177.Name = "Label177"
        Me.Label177.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label177.Size = New System.Drawing.Size(241, 27)
        Me.Label177.TabIndex = 211
        Me.Label177.Text = "نافذة البحث"
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckedListBox3
        '
        Me.CheckedListBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox3.FormattingEnabled = True
        Me.CheckedListBox3.Items.AddRange(New Object() {"اسم المادة", "اللون ", "المصدر ", "الاوصاف", "الوحدة", "باركود 2", "وحدة 2", "باركود 3", "وحدة 3", "الكمية الحالية ", "سعر الجملة ", "سعر 1/2 الجملة", "سعر الموزع", "سعر التصدير", "سعر المفرق", "سعر المستهلك", "الوسطي", "اخر شراء", "اخر بيع"})
        Me.CheckedListBox3.Location = New System.Drawing.Point(55, 154)
        Me.CheckedListBox3.Name = "CheckedListBox3"
        Me.CheckedListBox3.Size = New System.Drawing.Size(237, 138)
        Me.CheckedListBox3.TabIndex = 210
        '
        'CheckBox152
        '
        Me.CheckBox152.AutoSize = True
        Me.CheckBox152.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox152.Location = New System.Drawing.Point(511, 86)
        Me.CheckBox152.Name = "CheckBox152"
        Me.CheckBox152.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox152.Size = New System.Drawing.Size(120, 20)
        Me.CheckBox152.TabIndex = 207
        Me.CheckBox152.Text = "إظهار عمود الأوصاف" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox127
        '
        Me.TextBox127.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox127.Location = New System.Drawing.Point(403, 85)
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.Size = New System.Drawing.Size(46, 22)
        Me.TextBox127.TabIndex = 206
        '
        'TextBox128
        '
        Me.TextBox128.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox128.Location = New System.Drawing.Point(403, 397)
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Size = New System.Drawing.Size(46, 22)
        Me.TextBox128.TabIndex = 205
        '
        'CheckBox153
        '
        Me.CheckBox153.AutoSize = True
        Me.CheckBox153.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox153.Location = New System.Drawing.Point(522, 396)
        Me.CheckBox153.Name = "CheckBox153"
        Me.CheckBox153.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox153.Size = New System.Drawing.Size(109, 20)
        Me.CheckBox153.TabIndex = 204
        Me.CheckBox153.Text = "إظهار عمود الموقع"
        '
        'TextBox129
        '
        Me.TextBox129.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox129.Location = New System.Drawing.Point(403, 373)
        Me.TextBox129.Name = "TextBox129"
        Me.TextBox129.Size = New System.Drawing.Size(46, 22)
        Me.TextBox129.TabIndex = 203
        '
        'CheckBox154
        '
        Me.CheckBox154.AutoSize = True
        Me.CheckBox154.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox154.Location = New System.Drawing.Point(467, 372)
        Me.CheckBox154.Name = "CheckBox154"
        Me.CheckBox154.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox154.Size = New System.Drawing.Size(164, 20)
        Me.CheckBox154.TabIndex = 202
        Me.CheckBox154.Text = "إظهار عمود سعر الوحدة العددية"
        '
        'TextBox130
        '
        Me.TextBox130.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox130.Location = New System.Drawing.Point(403, 205)
        Me.TextBox130.Name = "TextBox130"
        Me.TextBox130.Size = New System.Drawing.Size(46, 22)
        Me.TextBox130.TabIndex = 201
        '
        'CheckBox155
        '
        Me.CheckBox155.AutoSize = True
        Me.CheckBox155.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox155.Location = New System.Drawing.Point(469, 206)
        Me.CheckBox155.Name = "CheckBox155"
        Me.CheckBox155.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox155.Size = New System.Drawing.Size(162, 20)
        Me.CheckBox155.TabIndex = 200
        Me.CheckBox155.Text = "إظهار عمود العرض × الارتفاع"
        '
        'TextBox131
        '
        Me.TextBox131.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox131.Location = New System.Drawing.Point(452, 157)
        Me.TextBox131.Name = "TextBox131"
        Me.TextBox131.Size = New System.Drawing.Size(88, 22)
        Me.TextBox131.TabIndex = 199
        Me.TextBox131.Text = "اللون"
        '
        'TextBox132
        '
        Me.TextBox132.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox132.Location = New System.Drawing.Point(403, 157)
        Me.TextBox132.Name = "TextBox132"
        Me.TextBox132.Size = New System.Drawing.Size(46, 22)
        Me.TextBox132.TabIndex = 198
        '
        'CheckBox156
        '
        Me.CheckBox156.AutoSize = True
        Me.CheckBox156.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox156.Location = New System.Drawing.Point(549, 158)
        Me.CheckBox156.Name = "CheckBox156"
        Me.CheckBox156.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox156.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox156.TabIndex = 197
        Me.CheckBox156.Text = "إظهار عمود "
        '
        'CheckBox157
        '
        Me.CheckBox157.AutoSize = True
        Me.CheckBox157.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox157.Location = New System.Drawing.Point(200, 58)
        Me.CheckBox157.Name = "CheckBox157"
        Me.CheckBox157.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox157.Size = New System.Drawing.Size(93, 20)
        Me.CheckBox157.TabIndex = 196
        Me.CheckBox157.Text = "استخدام باركود"
        '
        'TextBox133
        '
        Me.TextBox133.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox133.Location = New System.Drawing.Point(403, 301)
        Me.TextBox133.Name = "TextBox133"
        Me.TextBox133.Size = New System.Drawing.Size(46, 22)
        Me.TextBox133.TabIndex = 195
        '
        'TextBox134
        '
        Me.TextBox134.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox134.Location = New System.Drawing.Point(452, 133)
        Me.TextBox134.Name = "TextBox134"
        Me.TextBox134.Size = New System.Drawing.Size(88, 22)
        Me.TextBox134.TabIndex = 194
        Me.TextBox134.Text = "القياس"
        '
        'TextBox135
        '
        Me.TextBox135.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox135.Location = New System.Drawing.Point(452, 109)
        Me.TextBox135.Name = "TextBox135"
        Me.TextBox135.Size = New System.Drawing.Size(88, 22)
        Me.TextBox135.TabIndex = 193
        Me.TextBox135.Text = "البيـان"
        '
        'CheckBox158
        '
        Me.CheckBox158.AutoSize = True
        Me.CheckBox158.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox158.Location = New System.Drawing.Point(510, 302)
        Me.CheckBox158.Name = "CheckBox158"
        Me.CheckBox158.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox158.Size = New System.Drawing.Size(121, 20)
        Me.CheckBox158.TabIndex = 192
        Me.CheckBox158.Text = "إظهار عمود الصلاحية"
        '
        'CheckBox159
        '
        Me.CheckBox159.AutoSize = True
        Me.CheckBox159.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox159.Location = New System.Drawing.Point(553, 62)
        Me.CheckBox159.Name = "CheckBox159"
        Me.CheckBox159.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox159.Size = New System.Drawing.Size(78, 20)
        Me.CheckBox159.TabIndex = 191
        Me.CheckBox159.Text = "إظهار عمود"
        '
        'TextBox136
        '
        Me.TextBox136.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox136.Location = New System.Drawing.Point(403, 61)
        Me.TextBox136.Name = "TextBox136"
        Me.TextBox136.Size = New System.Drawing.Size(46, 22)
        Me.TextBox136.TabIndex = 190
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.BackColor = System.Drawing.Color.Lavender
        Me.Label179.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.ForeColor = System.Drawing.Color.Black
        Me.Label179.Location = New System.Drawing.Point(393, 10)
        Me.Label179.Name = "Label179"
        Me.Label179.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label179.Size = New System.Drawing.Size(73, 18)
        Me.Label179.TabIndex = 189
        Me.Label179.Text = "عرض العمود"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox137
        '
        Me.TextBox137.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox137.Location = New System.Drawing.Point(403, 325)
        Me.TextBox137.Name = "TextBox137"
        Me.TextBox137.Size = New System.Drawing.Size(46, 22)
        Me.TextBox137.TabIndex = 188
        '
        'TextBox138
        '
        Me.TextBox138.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox138.Location = New System.Drawing.Point(403, 277)
        Me.TextBox138.Name = "TextBox138"
        Me.TextBox138.Size = New System.Drawing.Size(46, 22)
        Me.TextBox138.TabIndex = 187
        '
        'TextBox139
        '
        Me.TextBox139.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox139.Location = New System.Drawing.Point(403, 349)
        Me.TextBox139.Name = "TextBox139"
        Me.TextBox139.Size = New System.Drawing.Size(46, 22)
        Me.TextBox139.TabIndex = 186
        '
        'TextBox140
        '
        Me.TextBox140.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox140.Location = New System.Drawing.Point(403, 253)
        Me.TextBox140.Name = "TextBox140"
        Me.TextBox140.Size = New System.Drawing.Size(46, 22)
        Me.TextBox140.TabIndex = 185
        '
        'TextBox141
        '
        Me.TextBox141.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox141.Location = New System.Drawing.Point(403, 229)
        Me.TextBox141.Name = "TextBox141"
        Me.TextBox141.Size = New System.Drawing.Size(46, 22)
        Me.TextBox141.TabIndex = 184
        '
        'TextBox142
        '
        Me.TextBox142.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox142.Location = New System.Drawing.Point(403, 133)
        Me.TextBox142.Name = "TextBox142"
        Me.TextBox142.Size = New System.Drawing.Size(46, 22)
        Me.TextBox142.TabIndex = 183
        '
        'TextBox143
        '
        Me.TextBox143.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox143.Location = New System.Drawing.Point(403, 109)
        Me.TextBox143.Name = "TextBox143"
        Me.TextBox143.Size = New System.Drawing.Size(46, 22)
        Me.TextBox143.TabIndex = 182
        '
        'TextBox144
        '
        Me.TextBox144.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox144.Location = New System.Drawing.Point(403, 36)
        Me.TextBox144.Name = "TextBox144"
        Me.TextBox144.Size = New System.Drawing.Size(46, 22)
        Me.TextBox144.TabIndex = 181
        '
        'CheckBox160
        '
        Me.CheckBox160.AutoSize = True
        Me.CheckBox160.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox160.Location = New System.Drawing.Point(206, 37)
        Me.CheckBox160.Name = "CheckBox160"
        Me.CheckBox160.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox160.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox160.TabIndex = 180
        Me.CheckBox160.Text = "إظهار العملات"
        '
        'CheckBox162
        '
        Me.CheckBox162.AutoSize = True
        Me.CheckBox162.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox162.Location = New System.Drawing.Point(553, 37)
        Me.CheckBox162.Name = "CheckBox162"
        Me.CheckBox162.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox162.Size = New System.Drawing.Size(78, 20)
        Me.CheckBox162.TabIndex = 178
        Me.CheckBox162.Text = "إظهار عمود"
        '
        'CheckBox163
        '
        Me.CheckBox163.AutoSize = True
        Me.CheckBox163.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox163.Location = New System.Drawing.Point(509, 326)
        Me.CheckBox163.Name = "CheckBox163"
        Me.CheckBox163.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox163.Size = New System.Drawing.Size(122, 20)
        Me.CheckBox163.TabIndex = 177
        Me.CheckBox163.Text = "إظهار عمود المستودع"
        '
        'CheckBox164
        '
        Me.CheckBox164.AutoSize = True
        Me.CheckBox164.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox164.Location = New System.Drawing.Point(490, 350)
        Me.CheckBox164.Name = "CheckBox164"
        Me.CheckBox164.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox164.Size = New System.Drawing.Size(141, 20)
        Me.CheckBox164.TabIndex = 176
        Me.CheckBox164.Text = "إظهار عمود الوحدة العددية"
        '
        'CheckBox165
        '
        Me.CheckBox165.AutoSize = True
        Me.CheckBox165.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox165.Location = New System.Drawing.Point(481, 254)
        Me.CheckBox165.Name = "CheckBox165"
        Me.CheckBox165.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox165.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox165.TabIndex = 175
        Me.CheckBox165.Text = "إظهار عمود الوحدة الحسابية"
        '
        'CheckBox166
        '
        Me.CheckBox166.AutoSize = True
        Me.CheckBox166.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox166.Location = New System.Drawing.Point(521, 278)
        Me.CheckBox166.Name = "CheckBox166"
        Me.CheckBox166.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox166.Size = New System.Drawing.Size(110, 20)
        Me.CheckBox166.TabIndex = 174
        Me.CheckBox166.Text = "إظهار عمود الخصم"
        '
        'CheckBox167
        '
        Me.CheckBox167.AutoSize = True
        Me.CheckBox167.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox167.Location = New System.Drawing.Point(524, 230)
        Me.CheckBox167.Name = "CheckBox167"
        Me.CheckBox167.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox167.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox167.TabIndex = 173
        Me.CheckBox167.Text = "إظهار عمود الهدية"
        '
        'CheckBox168
        '
        Me.CheckBox168.AutoSize = True
        Me.CheckBox168.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox168.Location = New System.Drawing.Point(549, 134)
        Me.CheckBox168.Name = "CheckBox168"
        Me.CheckBox168.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox168.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox168.TabIndex = 172
        Me.CheckBox168.Text = "إظهار عمود "
        '
        'CheckBox169
        '
        Me.CheckBox169.AutoSize = True
        Me.CheckBox169.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox169.Location = New System.Drawing.Point(549, 110)
        Me.CheckBox169.Name = "CheckBox169"
        Me.CheckBox169.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox169.Size = New System.Drawing.Size(82, 20)
        Me.CheckBox169.TabIndex = 171
        Me.CheckBox169.Text = "إظهار عمود "
        '
        'Label180
        '
        Me.Label180.BackColor = System.Drawing.Color.Lavender
        Me.Label180.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.ForeColor = System.Drawing.Color.Red
        Me.Label180.Location = New System.Drawing.Point(24, 6)
        Me.Label180.Name = "Label180"
        Me.Label180.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label180.Size = New System.Drawing.Size(288, 27)
        Me.Label180.TabIndex = 170
        Me.Label180.Text = "خيارات العمل"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.ForeColor = System.Drawing.Color.Black
        Me.Label181.Location = New System.Drawing.Point(300, 383)
        Me.Label181.Name = "Label181"
        Me.Label181.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label181.Size = New System.Drawing.Size(76, 16)
        Me.Label181.TabIndex = 138
        Me.Label181.Text = "اللغة الأفتراضية"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.ForeColor = System.Drawing.Color.Black
        Me.Label182.Location = New System.Drawing.Point(303, 408)
        Me.Label182.Name = "Label182"
        Me.Label182.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label182.Size = New System.Drawing.Size(57, 16)
        Me.Label182.TabIndex = 142
        Me.Label182.Text = "نوع الخصم"
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.RadioButton56)
        Me.Panel32.Controls.Add(Me.RadioButton57)
        Me.Panel32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel32.Location = New System.Drawing.Point(54, 377)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(238, 24)
        Me.Panel32.TabIndex = 156
        '
        'RadioButton56
        '
        Me.RadioButton56.AutoSize = True
        Me.RadioButton56.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton56.Location = New System.Drawing.Point(32, 2)
        Me.RadioButton56.Name = "RadioButton56"
        Me.RadioButton56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton56.Size = New System.Drawing.Size(89, 20)
        Me.RadioButton56.TabIndex = 142
        Me.RadioButton56.Text = "اللغة الأنكليزية"
        Me.RadioButton56.UseVisualStyleBackColor = True
        '
        'RadioButton57
        '
        Me.RadioButton57.AutoSize = True
        Me.RadioButton57.Checked = True
    End Sub

End Class
