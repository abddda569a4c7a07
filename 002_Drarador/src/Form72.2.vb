Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Label33.Image = CType(resources.GetObject("Label33.Image"), System.Drawing.Image)
        Label33.Location = New System.Drawing.Point(5, 89)
        Label33.Name = "Label33"
        Label33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label33.Size = New System.Drawing.Size(32, 32)
        Label33.TabIndex = 192
        Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label291.AutoSize = True
        Label291.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label291.ForeColor = System.Drawing.Color.Black
        Label291.Location = New System.Drawing.Point(555, 206)
        Label291.Name = "Label291"
        Label291.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label291.Size = New System.Drawing.Size(93, 18)
        Label291.TabIndex = 166
        Label291.Text = "العملة الافتراضية"
        Label291.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox16.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox16.FormattingEnabled = True
        ComboBox16.Items.AddRange(New Object() {"مستهلك", "مفرق", "تصدير", "موزع", "1/2جملة", "جملة", "آخر بيع", "السعر الوسطي", "آخر شراء", "سعرآخر بيع للزبون", "سعر البونص"})
        ComboBox16.Location = New System.Drawing.Point(403, 161)
        ComboBox16.Name = "ComboBox16"
        ComboBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        ComboBox16.Size = New System.Drawing.Size(146, 26)
        ComboBox16.TabIndex = 180
        TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox18.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox18.Location = New System.Drawing.Point(37, 94)
        TextBox18.Name = "TextBox18"
        TextBox18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        TextBox18.Size = New System.Drawing.Size(260, 25)
        TextBox18.TabIndex = 190
        Label37.AutoSize = True
        Label37.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label37.ForeColor = System.Drawing.Color.Black
        Label37.Location = New System.Drawing.Point(555, 165)
        Label37.Name = "Label37"
        Label37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label37.Size = New System.Drawing.Size(91, 18)
        Label37.TabIndex = 179
        Label37.Text = "السعر الأفتراضي"
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ComboBox69.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox69.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox69.FormattingEnabled = True
        ComboBox69.Location = New System.Drawing.Point(403, 202)
        ComboBox69.Name = "ComboBox69"
        ComboBox69.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        ComboBox69.Size = New System.Drawing.Size(146, 26)
        ComboBox69.TabIndex = 167
        Label61.Cursor = System.Windows.Forms.Cursors.Hand
        Label61.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label61.Image = CType(resources.GetObject("Label61.Image"), System.Drawing.Image)
        Label61.Location = New System.Drawing.Point(4, 8)
        Label61.Name = "Label61"
        Label61.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label61.Size = New System.Drawing.Size(32, 32)
        Label61.TabIndex = 169
        Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label64.AutoSize = True
        Label64.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label64.ForeColor = System.Drawing.Color.Black
        Label64.Location = New System.Drawing.Point(555, 80)
        Label64.Name = "Label64"
        Label64.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label64.Size = New System.Drawing.Size(110, 18)
        Label64.TabIndex = 174
        Label64.Text = "المستودع الأفتراضي"
        Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label66.AutoSize = True
        Label66.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label66.ForeColor = System.Drawing.Color.Black
        Label66.Location = New System.Drawing.Point(302, 97)
        Label66.Name = "Label66"
        Label66.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label66.Size = New System.Drawing.Size(94, 18)
        Label66.TabIndex = 191
        Label66.Text = "حـ مصاريف النقل"
        Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label65.AutoSize = True
        Label65.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label65.ForeColor = System.Drawing.Color.Black
        Label65.Location = New System.Drawing.Point(302, 57)
        Label65.Name = "Label65"
        Label65.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label65.Size = New System.Drawing.Size(75, 18)
        Label65.TabIndex = 172
        Label65.Text = "حـ الخصميات"
        Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ListBox24.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListBox24.ItemHeight = 18
        ListBox24.Location = New System.Drawing.Point(7, 81)
        ListBox24.Name = "ListBox24"
        ListBox24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        ListBox24.Size = New System.Drawing.Size(290, 238)
        ListBox24.TabIndex = 170
        ListBox24.Visible = False
        TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox20.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox20.Location = New System.Drawing.Point(37, 54)
        TextBox20.Name = "TextBox20"
        TextBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        TextBox20.Size = New System.Drawing.Size(260, 25)
        TextBox20.TabIndex = 171
        Label63.Cursor = System.Windows.Forms.Cursors.Hand
        Label63.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label63.Image = CType(resources.GetObject("Label63.Image"), System.Drawing.Image)
        Label63.Location = New System.Drawing.Point(5, 49)
        Label63.Name = "Label63"
        Label63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label63.Size = New System.Drawing.Size(32, 32)
        Label63.TabIndex = 173
        Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox19.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox19.Location = New System.Drawing.Point(37, 13)
        TextBox19.Name = "TextBox19"
        TextBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        TextBox19.Size = New System.Drawing.Size(260, 25)
        TextBox19.TabIndex = 167
        Label62.AutoSize = True
        Label62.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label62.ForeColor = System.Drawing.Color.Black
        Label62.Location = New System.Drawing.Point(302, 16)
        Label62.Name = "Label62"
        Label62.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label62.Size = New System.Drawing.Size(101, 18)
        Label62.TabIndex = 168
        Label62.Text = "حـ مرتجع مشتريات"
        Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ListBox25.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListBox25.ItemHeight = 18
        ListBox25.Location = New System.Drawing.Point(7, 40)
        ListBox25.Name = "ListBox25"
        ListBox25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        ListBox25.Size = New System.Drawing.Size(290, 238)
        ListBox25.TabIndex = 177
        ListBox25.Visible = False
        ListBox14.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListBox14.ItemHeight = 18
        ListBox14.Location = New System.Drawing.Point(7, 164)
        ListBox14.Name = "ListBox14"
        ListBox14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        ListBox14.Size = New System.Drawing.Size(290, 238)
        ListBox14.TabIndex = 195
        ListBox14.Visible = False
        Panel5.Controls.Add(TabControl1)
        Panel5.Location = New System.Drawing.Point(5, 41)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(680, 567)
        Panel5.TabIndex = 65
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Font = New System.Drawing.Font("Arial", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TabControl1.Location = New System.Drawing.Point(5, 5)
        TabControl1.Name = "TabControl1"
        TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        TabControl1.RightToLeftLayout = True
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(673, 556)
        TabControl1.TabIndex = 175
        TabPage2.Controls.Add(Label294)
        TabPage2.Controls.Add(Panel65)
        TabPage2.Controls.Add(Label293)
        TabPage2.Controls.Add(CheckBox280)
        TabPage2.Controls.Add(SwitchButton2)
        TabPage2.Controls.Add(CheckBox247)
        TabPage2.Controls.Add(CheckBox19)
        TabPage2.Controls.Add(Label146)
        TabPage2.Controls.Add(TextBox222)
        TabPage2.Controls.Add(CheckBox265)
        TabPage2.Controls.Add(TextBox223)
        TabPage2.Controls.Add(CheckBox266)
        TabPage2.Controls.Add(TextBox224)
        TabPage2.Controls.Add(CheckBox267)
        TabPage2.Controls.Add(TextBox225)
        TabPage2.Controls.Add(CheckBox268)
        TabPage2.Controls.Add(CheckBox264)
        TabPage2.Controls.Add(TextBox220)
        TabPage2.Controls.Add(TextBox221)
        TabPage2.Controls.Add(TextBox218)
        TabPage2.Controls.Add(TextBox219)
        TabPage2.Controls.Add(CheckBox263)
        TabPage2.Controls.Add(CheckBox143)
        TabPage2.Controls.Add(CheckBox233)
        TabPage2.Controls.Add(TextBox198)
        TabPage2.Controls.Add(CheckBox225)
        TabPage2.Controls.Add(CheckBox51)
        TabPage2.Controls.Add(Label238)
        TabPage2.Controls.Add(Panel45)
        TabPage2.Controls.Add(Panel44)
        TabPage2.Controls.Add(Label237)
        TabPage2.Controls.Add(Label16)
        TabPage2.Controls.Add(Label236)
        TabPage2.Controls.Add(Panel42)
        TabPage2.Controls.Add(TextBox195)
        TabPage2.Controls.Add(CheckBox214)
        TabPage2.Controls.Add(TextBox196)
        TabPage2.Controls.Add(CheckBox224)
        TabPage2.Controls.Add(TextBox191)
        TabPage2.Controls.Add(CheckBox201)
        TabPage2.Controls.Add(TextBox186)
        TabPage2.Controls.Add(CheckBox61)
        TabPage2.Controls.Add(Panel15)
        TabPage2.Controls.Add(Label175)
        TabPage2.Controls.Add(CheckedListBox1)
        TabPage2.Controls.Add(Label173)
        TabPage2.Controls.Add(Panel19)
        TabPage2.Controls.Add(CheckBox151)
        TabPage2.Controls.Add(TextBox126)
        TabPage2.Controls.Add(TextBox125)
        TabPage2.Controls.Add(CheckBox150)
        TabPage2.Controls.Add(TextBox82)
        TabPage2.Controls.Add(CheckBox140)
        TabPage2.Controls.Add(TextBox81)
        TabPage2.Controls.Add(CheckBox139)
        TabPage2.Controls.Add(TextBox79)
        TabPage2.Controls.Add(TextBox80)
        TabPage2.Controls.Add(CheckBox138)
        TabPage2.Controls.Add(CheckBox56)
        TabPage2.Controls.Add(TextBox48)
        TabPage2.Controls.Add(TextBox47)
        TabPage2.Controls.Add(TextBox46)
        TabPage2.Controls.Add(CheckBox55)
        TabPage2.Controls.Add(CheckBox109)
        TabPage2.Controls.Add(TextBox45)
        TabPage2.Controls.Add(Label113)
        TabPage2.Controls.Add(TextBox44)
        TabPage2.Controls.Add(TextBox43)
        TabPage2.Controls.Add(TextBox42)
        TabPage2.Controls.Add(TextBox41)
        TabPage2.Controls.Add(TextBox40)
        TabPage2.Controls.Add(TextBox39)
        TabPage2.Controls.Add(TextBox38)
        TabPage2.Controls.Add(TextBox37)
        TabPage2.Controls.Add(CheckBox107)
        TabPage2.Controls.Add(CheckBox108)
        TabPage2.Controls.Add(CheckBox104)
        TabPage2.Controls.Add(CheckBox103)
        TabPage2.Controls.Add(CheckBox102)
        TabPage2.Controls.Add(CheckBox101)
        TabPage2.Controls.Add(CheckBox100)
        TabPage2.Controls.Add(CheckBox99)
        TabPage2.Controls.Add(Label112)
        TabPage2.Controls.Add(Label39)
        TabPage2.Controls.Add(Label38)
        TabPage2.Controls.Add(Panel9)
        TabPage2.Controls.Add(Panel10)
        TabPage2.Controls.Add(CheckBox41)
        TabPage2.Controls.Add(CheckBox96)
        TabPage2.Controls.Add(CheckBox43)
        TabPage2.Controls.Add(CheckBox45)
        TabPage2.Controls.Add(Label111)
        TabPage2.Controls.Add(CheckBox21)
        TabPage2.Location = New System.Drawing.Point(4, 28)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New System.Windows.Forms.Padding(3)
        TabPage2.Size = New System.Drawing.Size(665, 524)
        TabPage2.TabIndex = 1
        TabPage2.Text = "خيارات الإظهار والعمل للفاتورة"
        TabPage2.UseVisualStyleBackColor = True
        Label293.AutoSize = True
        Label293.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Label293.ForeColor = System.Drawing.Color.Black
        Label293.Location = New System.Drawing.Point(394, 9)
        Label293.Name = "Label293"
        Label293.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label293.Size = New System.Drawing.Size(62, 16)
        Label293.TabIndex = 1570
        Label293.Text = "نوع الفاتورة"
        Label293.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        CheckBox280.AutoSize = True
        CheckBox280.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        CheckBox280.Location = New System.Drawing.Point(7, 164)
        CheckBox280.Name = "CheckBox280"
        CheckBox280.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox280.Size = New System.Drawing.Size(159, 20)
        CheckBox280.TabIndex = 1569
        CheckBox280.Text = "ادراج المادة المجمعة بالمكونات"
        SwitchButton2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        SwitchButton2.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold)
        SwitchButton2.Location = New System.Drawing.Point(209, 6)
        SwitchButton2.Name = "SwitchButton2"
        SwitchButton2.OffText = "فاتورة تجارية"
        SwitchButton2.OnText = "فاتورة مقاولات"
        SwitchButton2.Size = New System.Drawing.Size(174, 22)
        SwitchButton2.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        SwitchButton2.SwitchWidth = 20
        SwitchButton2.TabIndex = 1562
        CheckBox247.AutoSize = True
        CheckBox247.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        CheckBox247.Location = New System.Drawing.Point(43, 145)
        CheckBox247.Name = "CheckBox247"
        CheckBox247.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox247.Size = New System.Drawing.Size(123, 20)
        CheckBox247.TabIndex = 1568
        CheckBox247.Text = "السماح بتعديل الاسعار"
        CheckBox19.AutoSize = True
        CheckBox19.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        CheckBox19.Location = New System.Drawing.Point(169, 145)
        CheckBox19.Name = "CheckBox19"
        CheckBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox19.Size = New System.Drawing.Size(212, 20)
        CheckBox19.TabIndex = 1567
        CheckBox19.Text = "السماح للمستخدم بتجاوز الحد الادنى للسعر"
        Label146.BackColor = System.Drawing.Color.Lavender
        Label146.Font = New System.Drawing.Font("Arial", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label146.ForeColor = System.Drawing.Color.Red
        Label146.Location = New System.Drawing.Point(186, 184)
        Label146.Name = "Label146"
        Label146.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label146.Size = New System.Drawing.Size(231, 27)
        Label146.TabIndex = 248
        Label146.Text = "تسمية الحقول الاضافية للفاتورة"
        Label146.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        TextBox222.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox222.Location = New System.Drawing.Point(188, 284)
        TextBox222.Name = "TextBox222"
        TextBox222.Size = New System.Drawing.Size(80, 21)
        TextBox222.TabIndex = 247
        TextBox222.Text = "حقل 8"
        CheckBox265.AutoSize = True
        CheckBox265.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox265.Location = New System.Drawing.Point(268, 285)
        CheckBox265.Name = "CheckBox265"
        CheckBox265.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox265.Size = New System.Drawing.Size(33, 19)
        CheckBox265.TabIndex = 246
        CheckBox265.Text = "8"
        TextBox223.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox223.Location = New System.Drawing.Point(188, 262)
        TextBox223.Name = "TextBox223"
        TextBox223.Size = New System.Drawing.Size(80, 21)
        TextBox223.TabIndex = 245
        TextBox223.Text = "حقل 7"
        CheckBox266.AutoSize = True
        CheckBox266.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox266.Location = New System.Drawing.Point(268, 263)
        CheckBox266.Name = "CheckBox266"
        CheckBox266.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox266.Size = New System.Drawing.Size(33, 19)
        CheckBox266.TabIndex = 244
        CheckBox266.Text = "7"
        TextBox224.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox224.Location = New System.Drawing.Point(188, 240)
        TextBox224.Name = "TextBox224"
        TextBox224.Size = New System.Drawing.Size(80, 21)
        TextBox224.TabIndex = 243
        TextBox224.Text = "حقل 6"
        CheckBox267.AutoSize = True
        CheckBox267.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox267.Location = New System.Drawing.Point(268, 241)
        CheckBox267.Name = "CheckBox267"
        CheckBox267.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox267.Size = New System.Drawing.Size(33, 19)
        CheckBox267.TabIndex = 242
        CheckBox267.Text = "6"
        TextBox225.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox225.Location = New System.Drawing.Point(188, 218)
        TextBox225.Name = "TextBox225"
        TextBox225.Size = New System.Drawing.Size(80, 21)
        TextBox225.TabIndex = 241
        TextBox225.Text = "حقل 5"
        CheckBox268.AutoSize = True
        CheckBox268.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox268.Location = New System.Drawing.Point(268, 219)
        CheckBox268.Name = "CheckBox268"
        CheckBox268.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox268.Size = New System.Drawing.Size(33, 19)
        CheckBox268.TabIndex = 240
        CheckBox268.Text = "5"
        CheckBox264.AutoSize = True
        CheckBox264.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox264.Location = New System.Drawing.Point(473, 470)
        CheckBox264.Name = "CheckBox264"
        CheckBox264.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox264.Size = New System.Drawing.Size(172, 20)
        CheckBox264.TabIndex = 239
        CheckBox264.Text = "إظهار عمود السعر شامل الضريبة"
        TextBox220.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox220.Location = New System.Drawing.Point(476, 89)
        TextBox220.Name = "TextBox220"
        TextBox220.Size = New System.Drawing.Size(88, 22)
        TextBox220.TabIndex = 238
        TextBox220.Text = "اسم المادة"
        TextBox221.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox221.Location = New System.Drawing.Point(476, 65)
        TextBox221.Name = "TextBox221"
        TextBox221.Size = New System.Drawing.Size(88, 22)
        TextBox221.TabIndex = 237
        TextBox221.Text = "رمز المادة"
        TextBox218.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox218.Location = New System.Drawing.Point(476, 209)
        TextBox218.Name = "TextBox218"
        TextBox218.Size = New System.Drawing.Size(88, 22)
        TextBox218.TabIndex = 236
        TextBox218.Text = "الرقم التسلسلي"
        TextBox219.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox219.Location = New System.Drawing.Point(426, 209)
        TextBox219.Name = "TextBox219"
        TextBox219.Size = New System.Drawing.Size(46, 22)
        TextBox219.TabIndex = 235
        CheckBox263.AutoSize = True
        CheckBox263.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox263.Location = New System.Drawing.Point(563, 210)
        CheckBox263.Name = "CheckBox263"
        CheckBox263.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox263.Size = New System.Drawing.Size(82, 20)
        CheckBox263.TabIndex = 234
        CheckBox263.Text = "إظهار عمود "
        CheckBox143.AutoSize = True
        CheckBox143.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        CheckBox143.Location = New System.Drawing.Point(10, 105)
        CheckBox143.Name = "CheckBox143"
        CheckBox143.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox143.Size = New System.Drawing.Size(156, 20)
        CheckBox143.TabIndex = 233
        CheckBox143.Text = "منع المستخدم من البيع بالآجل"
        CheckBox233.AutoSize = True
        CheckBox233.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        CheckBox233.Location = New System.Drawing.Point(203, 164)
        CheckBox233.Name = "CheckBox233"
        CheckBox233.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox233.Size = New System.Drawing.Size(178, 20)
        CheckBox233.TabIndex = 232
        CheckBox233.Text = "صلاحية تجاهل الحد الاتماني للعميل"
        TextBox198.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox198.Location = New System.Drawing.Point(426, 449)
        TextBox198.Name = "TextBox198"
        TextBox198.Size = New System.Drawing.Size(46, 22)
        TextBox198.TabIndex = 231
        CheckBox225.AutoSize = True
        CheckBox225.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox225.Location = New System.Drawing.Point(535, 448)
        CheckBox225.Name = "CheckBox225"
        CheckBox225.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox225.Size = New System.Drawing.Size(110, 20)
        CheckBox225.TabIndex = 230
        CheckBox225.Text = "إظهار عمود التعبئة"
        CheckBox51.AutoSize = True
        CheckBox51.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        CheckBox51.Location = New System.Drawing.Point(186, 125)
        CheckBox51.Name = "CheckBox51"
        CheckBox51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox51.Size = New System.Drawing.Size(195, 20)
        CheckBox51.TabIndex = 229
        CheckBox51.Text = "السماح للمستخدم البيع بالكمية المنتهية"
        Label238.AutoSize = True
        Label238.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Label238.ForeColor = System.Drawing.Color.Black
        Label238.Location = New System.Drawing.Point(302, 445)
        Label238.Name = "Label238"
        Label238.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label238.Size = New System.Drawing.Size(75, 16)
        Label238.TabIndex = 227
        Label238.Text = "الخصم المقطوع"
        Label238.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel45.Controls.Add(TextBox197)
        Panel45.Controls.Add(RadioButton20)
        Panel45.Controls.Add(RadioButton86)
        Panel45.Controls.Add(RadioButton89)
        Panel45.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Panel45.Location = New System.Drawing.Point(22, 441)
        Panel45.Name = "Panel45"
        Panel45.Size = New System.Drawing.Size(272, 24)
        Panel45.TabIndex = 228
        TextBox197.Location = New System.Drawing.Point(81, 1)
        TextBox197.Name = "TextBox197"
        TextBox197.Size = New System.Drawing.Size(43, 22)
        TextBox197.TabIndex = 182
        TextBox197.Text = "10"
        TextBox197.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        RadioButton20.AutoSize = True
        RadioButton20.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        RadioButton20.Location = New System.Drawing.Point(18, 2)
        RadioButton20.Name = "RadioButton20"
        RadioButton20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton20.Size = New System.Drawing.Size(49, 20)
        RadioButton20.TabIndex = 145
        RadioButton20.Text = "اخفاء"
        RadioButton20.UseVisualStyleBackColor = True
        RadioButton86.AutoSize = True
        RadioButton86.Checked = True
        RadioButton86.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        RadioButton86.Location = New System.Drawing.Point(206, 2)
        RadioButton86.Name = "RadioButton86"
        RadioButton86.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton86.Size = New System.Drawing.Size(53, 20)
        RadioButton86.TabIndex = 143
        RadioButton86.TabStop = True
        RadioButton86.Text = "مفتوح"
        RadioButton86.UseVisualStyleBackColor = True
        RadioButton89.AutoSize = True
        RadioButton89.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        RadioButton89.Location = New System.Drawing.Point(125, 2)
        RadioButton89.Name = "RadioButton89"
        RadioButton89.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton89.Size = New System.Drawing.Size(52, 20)
        RadioButton89.TabIndex = 144
        RadioButton89.Text = "محدود"
        RadioButton89.UseVisualStyleBackColor = True
        Panel44.Controls.Add(RadioButton95)
        Panel44.Controls.Add(RadioButton96)
        Panel44.Controls.Add(RadioButton94)
        Panel44.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Panel44.Location = New System.Drawing.Point(24, 308)
        Panel44.Name = "Panel44"
        Panel44.Size = New System.Drawing.Size(270, 29)
        Panel44.TabIndex = 226
        RadioButton95.AutoSize = True
        RadioButton95.Checked = True
        RadioButton95.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadioButton95.Location = New System.Drawing.Point(159, 5)
        RadioButton95.Name = "RadioButton95"
        RadioButton95.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton95.Size = New System.Drawing.Size(98, 20)
        RadioButton95.TabIndex = 143
        RadioButton95.TabStop = True
        RadioButton95.Text = "حسابات المتاجرة"
        RadioButton95.UseVisualStyleBackColor = True
        RadioButton96.AutoSize = True
        RadioButton96.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadioButton96.Location = New System.Drawing.Point(62, 5)
        RadioButton96.Name = "RadioButton96"
        RadioButton96.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton96.Size = New System.Drawing.Size(89, 20)
        RadioButton96.TabIndex = 144
        RadioButton96.Text = "معلومات المواد"
        RadioButton96.UseVisualStyleBackColor = True
        RadioButton94.AutoSize = True
        RadioButton94.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadioButton94.Location = New System.Drawing.Point(7, 5)
        RadioButton94.Name = "RadioButton94"
        RadioButton94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton94.Size = New System.Drawing.Size(49, 20)
        RadioButton94.TabIndex = 145
        RadioButton94.Text = "اخفاء"
        RadioButton94.UseVisualStyleBackColor = True
        Label237.AutoSize = True
        Label237.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Label237.ForeColor = System.Drawing.Color.Black
        Label237.Location = New System.Drawing.Point(302, 315)
        Label237.Name = "Label237"
        Label237.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label237.Size = New System.Drawing.Size(35, 16)
        Label237.TabIndex = 225
        Label237.Text = "عرض"
        Label237.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label16.AutoSize = True
        Label16.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Label16.ForeColor = System.Drawing.Color.Black
        Label16.Location = New System.Drawing.Point(302, 370)
        Label16.Name = "Label16"
        Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label16.Size = New System.Drawing.Size(68, 16)
        Label16.TabIndex = 143
        Label16.Text = "اظهار الكميات"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label236.AutoSize = True
        Label236.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Label236.ForeColor = System.Drawing.Color.Black
        Label236.Location = New System.Drawing.Point(302, 342)
        Label236.Name = "Label236"
        Label236.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label236.Size = New System.Drawing.Size(69, 16)
        Label236.TabIndex = 223
        Label236.Text = "طريقة العرض"
        Label236.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel42.Controls.Add(RadioButton18)
        Panel42.Controls.Add(RadioButton19)
        Panel42.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Panel42.Location = New System.Drawing.Point(56, 337)
        Panel42.Name = "Panel42"
        Panel42.Size = New System.Drawing.Size(238, 26)
        Panel42.TabIndex = 224
        RadioButton18.AutoSize = True
        RadioButton18.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        RadioButton18.Location = New System.Drawing.Point(36, 3)
        RadioButton18.Name = "RadioButton18"
        RadioButton18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton18.Size = New System.Drawing.Size(85, 20)
        RadioButton18.TabIndex = 142
        RadioButton18.Text = "بطاقة عضوية"
        RadioButton18.UseVisualStyleBackColor = True
        RadioButton19.AutoSize = True
        RadioButton19.Checked = True
        RadioButton19.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        RadioButton19.Location = New System.Drawing.Point(166, 4)
        RadioButton19.Name = "RadioButton19"
        RadioButton19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton19.Size = New System.Drawing.Size(59, 20)
        RadioButton19.TabIndex = 141
        RadioButton19.TabStop = True
        RadioButton19.Text = "حسابات"
        RadioButton19.UseVisualStyleBackColor = True
        TextBox195.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox195.Location = New System.Drawing.Point(305, 284)
        TextBox195.Name = "TextBox195"
        TextBox195.Size = New System.Drawing.Size(80, 21)
        TextBox195.TabIndex = 221
        TextBox195.Text = "حقل 4"
        CheckBox214.AutoSize = True
        CheckBox214.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox214.Location = New System.Drawing.Point(384, 282)
        CheckBox214.Name = "CheckBox214"
        CheckBox214.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox214.Size = New System.Drawing.Size(33, 19)
        CheckBox214.TabIndex = 220
        CheckBox214.Text = "4"
        TextBox196.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox196.Location = New System.Drawing.Point(305, 262)
        TextBox196.Name = "TextBox196"
        TextBox196.Size = New System.Drawing.Size(80, 21)
        TextBox196.TabIndex = 219
        TextBox196.Text = "حقل 3"
        CheckBox224.AutoSize = True
        CheckBox224.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox224.Location = New System.Drawing.Point(384, 260)
        CheckBox224.Name = "CheckBox224"
        CheckBox224.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox224.Size = New System.Drawing.Size(33, 19)
        CheckBox224.TabIndex = 218
        CheckBox224.Text = "3"
        TextBox191.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox191.Location = New System.Drawing.Point(305, 240)
        TextBox191.Name = "TextBox191"
        TextBox191.Size = New System.Drawing.Size(80, 21)
        TextBox191.TabIndex = 217
        TextBox191.Text = "حقل 2"
        CheckBox201.AutoSize = True
        CheckBox201.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox201.Location = New System.Drawing.Point(384, 238)
        CheckBox201.Name = "CheckBox201"
        CheckBox201.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox201.Size = New System.Drawing.Size(33, 19)
        CheckBox201.TabIndex = 216
        CheckBox201.Text = "2"
        TextBox186.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox186.Location = New System.Drawing.Point(305, 218)
        TextBox186.Name = "TextBox186"
        TextBox186.Size = New System.Drawing.Size(80, 21)
        TextBox186.TabIndex = 215
        TextBox186.Text = "حقل 1"
        CheckBox61.AutoSize = True
        CheckBox61.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox61.Location = New System.Drawing.Point(384, 216)
        CheckBox61.Name = "CheckBox61"
        CheckBox61.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox61.Size = New System.Drawing.Size(33, 19)
        CheckBox61.TabIndex = 214
        CheckBox61.Text = "1"
        Panel15.Controls.Add(RadioButton11)
        Panel15.Controls.Add(RadioButton12)
        Panel15.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Panel15.Location = New System.Drawing.Point(56, 363)
        Panel15.Name = "Panel15"
        Panel15.Size = New System.Drawing.Size(238, 28)
        Panel15.TabIndex = 212
        RadioButton11.AutoSize = True
        RadioButton11.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadioButton11.Location = New System.Drawing.Point(3, 4)
        RadioButton11.Name = "RadioButton11"
        RadioButton11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton11.Size = New System.Drawing.Size(119, 20)
        RadioButton11.TabIndex = 142
        RadioButton11.Text = "لمستودع الفاتورة فقط"
        RadioButton11.UseVisualStyleBackColor = True
        RadioButton12.AutoSize = True
        RadioButton12.Checked = True
        RadioButton12.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadioButton12.Location = New System.Drawing.Point(130, 4)
        RadioButton12.Name = "RadioButton12"
        RadioButton12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton12.Size = New System.Drawing.Size(95, 20)
        RadioButton12.TabIndex = 141
        RadioButton12.TabStop = True
        RadioButton12.Text = "لكل المستودعات"
        RadioButton12.UseVisualStyleBackColor = True
        Label175.BackColor = System.Drawing.Color.Lavender
        Label175.Font = New System.Drawing.Font("Arial", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label175.ForeColor = System.Drawing.Color.Red
        Label175.Location = New System.Drawing.Point(8, 184)
        Label175.Name = "Label175"
        Label175.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label175.Size = New System.Drawing.Size(175, 27)
        Label175.TabIndex = 211
        Label175.Text = "نافذة البحث"
        Label175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        CheckedListBox1.Font = New System.Drawing.Font("Arial", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckedListBox1.FormattingEnabled = True
        CheckedListBox1.Items.AddRange(New Object() {"اسم المادة", "اللون ", "المصدر ", "الاوصاف", "الوحدة", "باركود 2", "وحدة 2", "باركود 3", "وحدة 3", "الكمية الحالية ", "سعر الجملة ", "سعر 1/2 الجملة", "سعر الموزع", "سعر التصدير", "سعر المفرق", "سعر المستهلك", "الوسطي", "اخر شراء", "اخر بيع"})
        CheckedListBox1.Location = New System.Drawing.Point(8, 218)
        CheckedListBox1.Name = "CheckedListBox1"
        CheckedListBox1.Size = New System.Drawing.Size(175, 82)
        CheckedListBox1.TabIndex = 210
        Label173.AutoSize = True
        Label173.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Label173.ForeColor = System.Drawing.Color.Black
        Label173.Location = New System.Drawing.Point(302, 469)
        Label173.Name = "Label173"
        Label173.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label173.Size = New System.Drawing.Size(57, 16)
        Label173.TabIndex = 208
        Label173.Text = "مركز الكلفة"
        Label173.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel19.Controls.Add(RadioButton26)
        Panel19.Controls.Add(RadioButton27)
        Panel19.Controls.Add(RadioButton49)
        Panel19.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        Panel19.Location = New System.Drawing.Point(56, 465)
        Panel19.Name = "Panel19"
        Panel19.Size = New System.Drawing.Size(238, 25)
        Panel19.TabIndex = 209
        RadioButton26.AutoSize = True
        RadioButton26.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        RadioButton26.Location = New System.Drawing.Point(14, 2)
        RadioButton26.Name = "RadioButton26"
        RadioButton26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton26.Size = New System.Drawing.Size(52, 20)
        RadioButton26.TabIndex = 145
        RadioButton26.Text = "كلاهما"
        RadioButton26.UseVisualStyleBackColor = True
        RadioButton27.AutoSize = True
        RadioButton27.Checked = True
        RadioButton27.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        RadioButton27.Location = New System.Drawing.Point(179, 2)
        RadioButton27.Name = "RadioButton27"
        RadioButton27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton27.Size = New System.Drawing.Size(46, 20)
        RadioButton27.TabIndex = 143
        RadioButton27.TabStop = True
        RadioButton27.Text = "مدين"
        RadioButton27.UseVisualStyleBackColor = True
        RadioButton49.AutoSize = True
        RadioButton49.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold)
        RadioButton49.Location = New System.Drawing.Point(99, 2)
        RadioButton49.Name = "RadioButton49"
        RadioButton49.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RadioButton49.Size = New System.Drawing.Size(44, 20)
        RadioButton49.TabIndex = 144
        RadioButton49.Text = "دائن"
        RadioButton49.UseVisualStyleBackColor = True
        CheckBox151.AutoSize = True
        CheckBox151.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox151.Location = New System.Drawing.Point(525, 114)
        CheckBox151.Name = "CheckBox151"
        CheckBox151.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox151.Size = New System.Drawing.Size(120, 20)
        CheckBox151.TabIndex = 207
        CheckBox151.Text = "إظهار عمود الأوصاف" & vbCrLf
        TextBox126.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox126.Location = New System.Drawing.Point(426, 113)
        TextBox126.Name = "TextBox126"
        TextBox126.Size = New System.Drawing.Size(46, 22)
        TextBox126.TabIndex = 206
        TextBox125.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox125.Location = New System.Drawing.Point(426, 425)
        TextBox125.Name = "TextBox125"
        TextBox125.Size = New System.Drawing.Size(46, 22)
        TextBox125.TabIndex = 205
        CheckBox150.AutoSize = True
        CheckBox150.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox150.Location = New System.Drawing.Point(536, 424)
        CheckBox150.Name = "CheckBox150"
        CheckBox150.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox150.Size = New System.Drawing.Size(109, 20)
        CheckBox150.TabIndex = 204
        CheckBox150.Text = "إظهار عمود الموقع"
        TextBox82.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox82.Location = New System.Drawing.Point(426, 401)
        TextBox82.Name = "TextBox82"
        TextBox82.Size = New System.Drawing.Size(46, 22)
        TextBox82.TabIndex = 203
        CheckBox140.AutoSize = True
        CheckBox140.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox140.Location = New System.Drawing.Point(481, 400)
        CheckBox140.Name = "CheckBox140"
        CheckBox140.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox140.Size = New System.Drawing.Size(164, 20)
        CheckBox140.TabIndex = 202
        CheckBox140.Text = "إظهار عمود سعر الوحدة العددية"
        TextBox81.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox81.Location = New System.Drawing.Point(426, 233)
        TextBox81.Name = "TextBox81"
        TextBox81.Size = New System.Drawing.Size(46, 22)
        TextBox81.TabIndex = 201
        CheckBox139.AutoSize = True
        CheckBox139.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox139.Location = New System.Drawing.Point(538, 234)
        CheckBox139.Name = "CheckBox139"
        CheckBox139.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox139.Size = New System.Drawing.Size(107, 20)
        CheckBox139.TabIndex = 200
        CheckBox139.Text = "إظهار عمود الابعاد"
        TextBox79.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox79.Location = New System.Drawing.Point(476, 185)
        TextBox79.Name = "TextBox79"
        TextBox79.Size = New System.Drawing.Size(88, 22)
        TextBox79.TabIndex = 199
        TextBox79.Text = "اللون"
        TextBox80.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox80.Location = New System.Drawing.Point(426, 185)
        TextBox80.Name = "TextBox80"
        TextBox80.Size = New System.Drawing.Size(46, 22)
        TextBox80.TabIndex = 198
        CheckBox138.AutoSize = True
        CheckBox138.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox138.Location = New System.Drawing.Point(563, 186)
        CheckBox138.Name = "CheckBox138"
        CheckBox138.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox138.Size = New System.Drawing.Size(82, 20)
        CheckBox138.TabIndex = 197
        CheckBox138.Text = "إظهار عمود "
        CheckBox56.AutoSize = True
        CheckBox56.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        CheckBox56.Location = New System.Drawing.Point(73, 125)
        CheckBox56.Name = "CheckBox56"
        CheckBox56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox56.Size = New System.Drawing.Size(93, 20)
        CheckBox56.TabIndex = 196
        CheckBox56.Text = "استخدام باركود"
        TextBox48.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox48.Location = New System.Drawing.Point(426, 329)
        TextBox48.Name = "TextBox48"
        TextBox48.Size = New System.Drawing.Size(46, 22)
        TextBox48.TabIndex = 195
        TextBox47.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox47.Location = New System.Drawing.Point(476, 161)
        TextBox47.Name = "TextBox47"
        TextBox47.Size = New System.Drawing.Size(88, 22)
        TextBox47.TabIndex = 194
        TextBox47.Text = "القياس"
        TextBox46.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox46.Location = New System.Drawing.Point(476, 137)
        TextBox46.Name = "TextBox46"
        TextBox46.Size = New System.Drawing.Size(88, 22)
        TextBox46.TabIndex = 193
        TextBox46.Text = "البيـان"
        CheckBox55.AutoSize = True
        CheckBox55.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox55.Location = New System.Drawing.Point(524, 328)
        CheckBox55.Name = "CheckBox55"
        CheckBox55.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox55.Size = New System.Drawing.Size(121, 20)
        CheckBox55.TabIndex = 192
        CheckBox55.Text = "إظهار عمود الصلاحية"
        CheckBox109.AutoSize = True
        CheckBox109.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox109.Location = New System.Drawing.Point(567, 90)
        CheckBox109.Name = "CheckBox109"
        CheckBox109.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox109.Size = New System.Drawing.Size(78, 20)
        CheckBox109.TabIndex = 191
        CheckBox109.Text = "إظهار عمود"
        TextBox45.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox45.Location = New System.Drawing.Point(426, 89)
        TextBox45.Name = "TextBox45"
        TextBox45.Size = New System.Drawing.Size(46, 22)
        TextBox45.TabIndex = 190
        Label113.AutoSize = True
        Label113.BackColor = System.Drawing.Color.Lavender
        Label113.Font = New System.Drawing.Font("Arial", 12.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Label113.ForeColor = System.Drawing.Color.Black
        Label113.Location = New System.Drawing.Point(409, 37)
        Label113.Name = "Label113"
        Label113.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Label113.Size = New System.Drawing.Size(79, 19)
        Label113.TabIndex = 189
        Label113.Text = "عرض العمود"
        Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TextBox44.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox44.Location = New System.Drawing.Point(426, 353)
        TextBox44.Name = "TextBox44"
        TextBox44.Size = New System.Drawing.Size(46, 22)
        TextBox44.TabIndex = 188
        TextBox43.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox43.Location = New System.Drawing.Point(426, 305)
        TextBox43.Name = "TextBox43"
        TextBox43.Size = New System.Drawing.Size(46, 22)
        TextBox43.TabIndex = 187
        TextBox42.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox42.Location = New System.Drawing.Point(426, 377)
        TextBox42.Name = "TextBox42"
        TextBox42.Size = New System.Drawing.Size(46, 22)
        TextBox42.TabIndex = 186
        TextBox41.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox41.Location = New System.Drawing.Point(426, 281)
        TextBox41.Name = "TextBox41"
        TextBox41.Size = New System.Drawing.Size(46, 22)
        TextBox41.TabIndex = 185
        TextBox40.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox40.Location = New System.Drawing.Point(426, 257)
        TextBox40.Name = "TextBox40"
        TextBox40.Size = New System.Drawing.Size(46, 22)
        TextBox40.TabIndex = 184
        TextBox39.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox39.Location = New System.Drawing.Point(426, 161)
        TextBox39.Name = "TextBox39"
        TextBox39.Size = New System.Drawing.Size(46, 22)
        TextBox39.TabIndex = 183
        TextBox38.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox38.Location = New System.Drawing.Point(426, 137)
        TextBox38.Name = "TextBox38"
        TextBox38.Size = New System.Drawing.Size(46, 22)
        TextBox38.TabIndex = 182
        TextBox37.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox37.Location = New System.Drawing.Point(426, 65)
        TextBox37.Name = "TextBox37"
        TextBox37.Size = New System.Drawing.Size(46, 22)
        TextBox37.TabIndex = 181
        CheckBox107.AutoSize = True
        CheckBox107.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox107.Location = New System.Drawing.Point(567, 66)
        CheckBox107.Name = "CheckBox107"
        CheckBox107.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox107.Size = New System.Drawing.Size(78, 20)
        CheckBox107.TabIndex = 178
        CheckBox107.Text = "إظهار عمود"
        CheckBox108.AutoSize = True
        CheckBox108.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox108.Location = New System.Drawing.Point(523, 352)
        CheckBox108.Name = "CheckBox108"
        CheckBox108.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox108.Size = New System.Drawing.Size(122, 20)
        CheckBox108.TabIndex = 177
        CheckBox108.Text = "إظهار عمود المستودع"
        CheckBox104.AutoSize = True
        CheckBox104.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox104.Location = New System.Drawing.Point(504, 376)
        CheckBox104.Name = "CheckBox104"
        CheckBox104.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CheckBox104.Size = New System.Drawing.Size(141, 20)
        CheckBox104.TabIndex = 176
    End Sub

End Class
