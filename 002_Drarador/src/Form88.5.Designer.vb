Partial Class Form88
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form88))
        Me.Label185.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label185.ForeColor = System.Drawing.Color.Red
        Me.Label185.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label185.Location = New System.Drawing.Point(17, 23)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(198, 32)
        Me.Label185.TabIndex = 10
        Me.Label185.Text = "شكراً لاستخدامكم برنامج ليبرا "
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label191
        '
        Me.Label191.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label191.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label191.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label191.Location = New System.Drawing.Point(6, 54)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(223, 92)
        Me.Label191.TabIndex = 0
        Me.Label191.Text = "إن هذه النسخة التجريبية قد تجاورت الحد المسموح لذلك سيتم الغاء العملية "
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl3
        '
        Me.TabControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TabControl3.CanReorderTabs = True
        Me.TabControl3.Controls.Add(Me.TabControlPanel5)
        Me.TabControl3.Controls.Add(Me.TabControlPanel4)
        Me.TabControl3.Controls.Add(Me.TabControlPanel7)
        Me.TabControl3.Controls.Add(Me.TabControlPanel6)
        Me.TabControl3.Controls.Add(Me.TabControlPanel13)
        Me.TabControl3.Controls.Add(Me.TabControlPanel14)
        Me.TabControl3.Controls.Add(Me.TabControlPanel12)
        Me.TabControl3.Controls.Add(Me.TabControlPanel3)
        Me.TabControl3.Controls.Add(Me.TabControlPanel8)
        Me.TabControl3.Controls.Add(Me.TabControlPanel9)
        Me.TabControl3.Controls.Add(Me.TabControlPanel10)
        Me.TabControl3.Controls.Add(Me.TabControlPanel11)
        Me.TabControl3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.ForeColor = System.Drawing.Color.Black
        Me.TabControl3.Location = New System.Drawing.Point(347, 70)
        Me.TabControl3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl3.SelectedTabFont = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.SelectedTabIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(694, 620)
        Me.TabControl3.TabIndex = 744
        Me.TabControl3.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl3.Tabs.Add(Me.TabItem4)
        Me.TabControl3.Tabs.Add(Me.TabItem3)
        Me.TabControl3.Tabs.Add(Me.TabItem5)
        Me.TabControl3.Tabs.Add(Me.TabItem6)
        Me.TabControl3.Tabs.Add(Me.TabItem7)
        Me.TabControl3.Tabs.Add(Me.TabItem13)
        Me.TabControl3.Tabs.Add(Me.TabItem14)
        Me.TabControl3.Tabs.Add(Me.TabItem8)
        Me.TabControl3.Tabs.Add(Me.TabItem9)
        Me.TabControl3.Tabs.Add(Me.TabItem10)
        Me.TabControl3.Tabs.Add(Me.TabItem11)
        Me.TabControl3.Tabs.Add(Me.TabItem12)
        Me.TabControl3.TabScrollAutoRepeat = True

        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.DateTimePicker1)
        Me.TabControlPanel4.Controls.Add(Me.TextBox176)
        Me.TabControlPanel4.Controls.Add(Me.Label221)
        Me.TabControlPanel4.Controls.Add(Me.TextBox84)
        Me.TabControlPanel4.Controls.Add(Me.Label7)
        Me.TabControlPanel4.Controls.Add(Me.Label168)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox5)
        Me.TabControlPanel4.Controls.Add(Me.Label18)
        Me.TabControlPanel4.Controls.Add(Me.Label6)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox11)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox4)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox10)
        Me.TabControlPanel4.Controls.Add(Me.Label4)
        Me.TabControlPanel4.Controls.Add(Me.Label17)
        Me.TabControlPanel4.Controls.Add(Me.Label5)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox9)
        Me.TabControlPanel4.Controls.Add(Me.Label8)
        Me.TabControlPanel4.Controls.Add(Me.Label16)
        Me.TabControlPanel4.Controls.Add(Me.Label63)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox8)
        Me.TabControlPanel4.Controls.Add(Me.Label64)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox7)
        Me.TabControlPanel4.Controls.Add(Me.TextBox52)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = -90
        Me.TabControlPanel4.TabIndex = 1
        Me.TabControlPanel4.TabItem = Me.TabItem4
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker1.Checked = False
        Me.DateTimePicker1.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(57, 26)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DateTimePicker1.RightToLeftLayout = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(117, 26)
        Me.DateTimePicker1.TabIndex = 795
        Me.DateTimePicker1.Visible = False
        '
        'TextBox176
        '
        Me.TextBox176.Location = New System.Drawing.Point(341, 372)
        Me.TextBox176.Name = "TextBox176"
        Me.TextBox176.Size = New System.Drawing.Size(99, 22)
        Me.TextBox176.TabIndex = 16
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.BackColor = System.Drawing.Color.Transparent
        Me.Label221.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label221.Location = New System.Drawing.Point(460, 375)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(61, 19)
        Me.Label221.TabIndex = 23
        Me.Label221.Text = "رقم الشقة"
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.TabItem4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.PredefinedColor = CType(15, DevComponents.DotNetBar.eTabItemColor)
        Me.TabItem4.Text = "بطاقة عقار"
        Me.TabItem4.TextColor = System.Drawing.Color.Black
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.Label135)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox11)
        Me.TabControlPanel3.Controls.Add(Me.Label136)
        Me.TabControlPanel3.Controls.Add(Me.Button1)
        Me.TabControlPanel3.Controls.Add(Me.Label133)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox1)
        Me.TabControlPanel3.Controls.Add(Me.Label134)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox2)
        Me.TabControlPanel3.Controls.Add(Me.Label131)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox3)
        Me.TabControlPanel3.Controls.Add(Me.Label132)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox4)
        Me.TabControlPanel3.Controls.Add(Me.Label127)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox5)
        Me.TabControlPanel3.Controls.Add(Me.Label130)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox10)
        Me.TabControlPanel3.Controls.Add(Me.Label116)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox9)
        Me.TabControlPanel3.Controls.Add(Me.Label117)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox8)
        Me.TabControlPanel3.Controls.Add(Me.Label114)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox7)
        Me.TabControlPanel3.Controls.Add(Me.Label115)
        Me.TabControlPanel3.Controls.Add(Me.Label10)
        Me.TabControlPanel3.Controls.Add(Me.Label13)
        Me.TabControlPanel3.Controls.Add(Me.Label126)
        Me.TabControlPanel3.Controls.Add(Me.Label113)
        Me.TabControlPanel3.Controls.Add(Me.Label12)
        Me.TabControlPanel3.Controls.Add(Me.Label11)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 2
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "الصور"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.Panel10)
        Me.TabControlPanel5.Controls.Add(Me.Panel8)
        Me.TabControlPanel5.Controls.Add(Me.Panel9)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 3
        Me.TabControlPanel5.TabItem = Me.TabItem5
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel5
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "الاسعار"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.Controls.Add(Me.Panel3)
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = 90
        Me.TabControlPanel6.TabIndex = 4
        Me.TabControlPanel6.TabItem = Me.TabItem6
        '
        'TabItem6
        '
        Me.TabItem6.AttachedControl = Me.TabControlPanel6
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.Text = "عقارسكني"
        '
        'TabControlPanel14
        '
        Me.TabControlPanel14.Controls.Add(Me.Panel5)
        Me.TabControlPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel14.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel14.Name = "TabControlPanel14"
        Me.TabControlPanel14.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel14.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel14.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel14.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel14.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel14.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel14.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
       Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel14.Style.GradientAngle = 90
        Me.TabControlPanel14.TabIndex = 12
        Me.TabControlPanel14.TabItem = Me.TabItem14
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.BackColor = System.Drawing.SystemColors.Info
        Me.Panel5.Controls.Add(Me.TextBox175)
        Me.Panel5.Controls.Add(Me.TextBox171)
        Me.Panel5.Controls.Add(Me.Label226)
        Me.Panel5.Controls.Add(Me.Label229)
        Me.Panel5.Controls.Add(Me.Label230)
        Me.Panel5.Controls.Add(Me.TextBox172)
        Me.Panel5.Controls.Add(Me.Label180)
        Me.Panel5.Controls.Add(Me.TextBox173)
        Me.Panel5.Controls.Add(Me.Label197)
        Me.Panel5.Controls.Add(Me.TextBox177)
        Me.Panel5.Controls.Add(Me.Label175)
        Me.Panel5.Controls.Add(Me.TextBox178)
        Me.Panel5.Controls.Add(Me.Label203)
        Me.Panel5.Controls.Add(Me.Label196)
        Me.Panel5.Controls.Add(Me.TextBox183)
        Me.Panel5.Controls.Add(Me.TextBox182)
        Me.Panel5.Controls.Add(Me.Label207)
        Me.Panel5.Controls.Add(Me.Label202)
        Me.Panel5.Controls.Add(Me.TextBox159)
        Me.Panel5.Controls.Add(Me.Label200)
        Me.Panel5.Controls.Add(Me.TextBox162)
        Me.Panel5.Controls.Add(Me.TextBox180)
        Me.Panel5.Controls.Add(Me.Label201)
        Me.Panel5.Controls.Add(Me.Label193)
        Me.Panel5.Controls.Add(Me.Label204)
        Me.Panel5.Controls.Add(Me.TextBox174)
        Me.Panel5.Controls.Add(Me.TextBox179)
        Me.Panel5.Controls.Add(Me.Label188)
        Me.Panel5.Controls.Add(Me.Label205)
        Me.Panel5.Controls.Add(Me.TextBox165)
        Me.Panel5.Controls.Add(Me.TextBox181)
        Me.Panel5.Controls.Add(Me.Label176)
        Me.Panel5.Controls.Add(Me.Label206)
        Me.Panel5.Controls.Add(Me.Label170)
        Me.Panel5.Controls.Add(Me.TextBox157)
        Me.Panel5.Controls.Add(Me.Label199)
        Me.Panel5.Controls.Add(Me.TextBox158)
        Me.Panel5.Controls.Add(Me.Label171)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(1, 1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(692, 583)
        Me.Panel5.TabIndex = 745
        '
        'TextBox175
        '
        Me.TextBox175.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox175.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox175.Location = New System.Drawing.Point(22, 253)
        Me.TextBox175.Multiline = True
        Me.TextBox175.Name = "TextBox175"
        Me.TextBox175.Size = New System.Drawing.Size(472, 35)
        Me.TextBox175.TabIndex = 168
        '
        'TextBox171
        '
        Me.TextBox171.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox171.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox171.Location = New System.Drawing.Point(22, 213)
        Me.TextBox171.Multiline = True
        Me.TextBox171.Name = "TextBox171"
        Me.TextBox171.Size = New System.Drawing.Size(357, 35)
        Me.TextBox171.TabIndex = 167
        '
        'Label226
        '
        Me.Label226.BackColor = System.Drawing.Color.Transparent
        Me.Label226.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label226.Image = CType(resources.GetObject("Label226.Image"), System.Drawing.Image)
        Me.Label226.Location = New System.Drawing.Point(500, 253)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(37, 36)
        Me.Label226.TabIndex = 166
        Me.Label226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label229
        '
        Me.Label229.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label229.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label229.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label229.Location = New System.Drawing.Point(542, 253)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(110, 35)
        Me.Label229.TabIndex = 162
        Me.Label229.Text = "رابط الموقع"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label230
        '
        Me.Label230.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label230.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label230.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label230.Location = New System.Drawing.Point(385, 213)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(267, 35)
        Me.Label230.TabIndex = 163
        Me.Label230.Text = "الاحداثيات"
        Me.Label230.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox172
        '
        Me.TextBox172.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox172.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox172.Location = New System.Drawing.Point(22, 699)
        Me.TextBox172.Multiline = True
        Me.TextBox172.Name = "TextBox172"
        Me.TextBox172.Size = New System.Drawing.Size(630, 35)
        Me.TextBox172.TabIndex = 21
        '
        'Label180
        '
        Me.Label180.BackColor = System.Drawing.Color.White
        Me.Label180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label180.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(22, 173)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(357, 35)
        Me.Label180.TabIndex = 154
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox173
        '
        Me.TextBox173.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox173.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox173.Location = New System.Drawing.Point(22, 658)
        Me.TextBox173.Multiline = True
        Me.TextBox173.Name = "TextBox173"
        Me.TextBox173.Size = New System.Drawing.Size(630, 35)
        Me.TextBox173.TabIndex = 19
        '
        'Label197
        '
        Me.Label197.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label197.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label197.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.Location = New System.Drawing.Point(22, 12)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(630, 35)
        Me.Label197.TabIndex = 76
        Me.Label197.Text = "معلومات الأرض"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox177
        '
        Me.TextBox177.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox177.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox177.Location = New System.Drawing.Point(23, 617)
        Me.TextBox177.Multiline = True
        Me.TextBox177.Name = "TextBox177"
        Me.TextBox177.Size = New System.Drawing.Size(630, 35)
        Me.TextBox177.TabIndex = 17
        '
        'Label175
        '
        Me.Label175.BackColor = System.Drawing.Color.White
        Me.Label175.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label175.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.Location = New System.Drawing.Point(22, 133)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(357, 35)
        Me.Label175.TabIndex = 153
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox178
        '
        Me.TextBox178.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox178.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox178.Location = New System.Drawing.Point(23, 576)
        Me.TextBox178.Multiline = True
        Me.TextBox178.Name = "TextBox178"
        Me.TextBox178.Size = New System.Drawing.Size(630, 35)
        Me.TextBox178.TabIndex = 15
        '
        'Label203
        '
        Me.Label203.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label203.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label203.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label203.Location = New System.Drawing.Point(385, 93)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(267, 35)
        Me.Label203.TabIndex = 10
        Me.Label203.Text = "رقم المخطط"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label196.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label196.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.Location = New System.Drawing.Point(23, 535)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(630, 35)
        Me.Label196.TabIndex = 77
        Me.Label196.Text = "محتويات الارض"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox183
        '
        Me.TextBox183.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox183.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox183.Location = New System.Drawing.Point(385, 494)
        Me.TextBox183.Multiline = True
        Me.TextBox183.Name = "TextBox183"
        Me.TextBox183.Size = New System.Drawing.Size(151, 35)
        Me.TextBox183.TabIndex = 152
        '
        'TextBox182
        '
        Me.TextBox182.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox182.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox182.Location = New System.Drawing.Point(22, 93)
        Me.TextBox182.Multiline = True
        Me.TextBox182.Name = "TextBox182"
        Me.TextBox182.Size = New System.Drawing.Size(357, 35)
        Me.TextBox182.TabIndex = 1
        '
        'Label207
        '
        Me.Label207.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label207.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label207.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label207.Location = New System.Drawing.Point(542, 494)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(110, 35)
        Me.Label207.TabIndex = 151
        Me.Label207.Text = "مساحتها"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label202
        '
        Me.Label202.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label202.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.Location = New System.Drawing.Point(385, 173)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(267, 35)
        Me.Label202.TabIndex = 12
        Me.Label202.Text = "المدينة"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox159
        '
        Me.TextBox159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox159.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox159.Location = New System.Drawing.Point(385, 454)
        Me.TextBox159.Multiline = True
        Me.TextBox159.Name = "TextBox159"
        Me.TextBox159.Size = New System.Drawing.Size(151, 35)
        Me.TextBox159.TabIndex = 150
        '
        'Label200
        '
        Me.Label200.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label200.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label200.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.Location = New System.Drawing.Point(542, 335)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(110, 35)
        Me.Label200.TabIndex = 20
        Me.Label200.Text = "شمالاً"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox162
        '
        Me.TextBox162.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox162.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox162.Location = New System.Drawing.Point(385, 414)
        Me.TextBox162.Multiline = True
        Me.TextBox162.Name = "TextBox162"
        Me.TextBox162.Size = New System.Drawing.Size(151, 35)
        Me.TextBox162.TabIndex = 149
        '
        'TextBox180
        '
        Me.TextBox180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox180.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox180.Location = New System.Drawing.Point(22, 335)
        Me.TextBox180.Multiline = True
        Me.TextBox180.Name = "TextBox180"
        Me.TextBox180.Size = New System.Drawing.Size(236, 35)
        Me.TextBox180.TabIndex = 4
        '
        'Label201
        '
        Me.Label201.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label201.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label201.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label201.Location = New System.Drawing.Point(264, 454)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(115, 35)
        Me.Label201.TabIndex = 148
        Me.Label201.Text = "بطول"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label193
        '
        Me.Label193.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label193.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label193.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label193.Location = New System.Drawing.Point(385, 53)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(267, 35)
        Me.Label193.TabIndex = 101
        Me.Label193.Text = "رقم القطعة"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label204
        '
        Me.Label204.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label204.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label204.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.Location = New System.Drawing.Point(264, 414)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(115, 35)
        Me.Label204.TabIndex = 147
        Me.Label204.Text = "بطول"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox174
        '
        Me.TextBox174.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox174.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox174.Location = New System.Drawing.Point(22, 53)
        Me.TextBox174.Multiline = True
        Me.TextBox174.Name = "TextBox174"
        Me.TextBox174.Size = New System.Drawing.Size(357, 35)
        Me.TextBox174.TabIndex = 0
        '
        'TextBox179
        '
        Me.TextBox179.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox179.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox179.Location = New System.Drawing.Point(22, 454)
        Me.TextBox179.Multiline = True
        Me.TextBox179.Name = "TextBox179"
        Me.TextBox179.Size = New System.Drawing.Size(236, 35)
        Me.TextBox179.TabIndex = 144
        '
        'Label188
        '
        Me.Label188.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label188.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label188.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label188.Location = New System.Drawing.Point(542, 375)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(110, 35)
        Me.Label188.TabIndex = 119
        Me.Label188.Text = "جنوباَ"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label205
        '
        Me.Label205.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label205.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label205.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.Location = New System.Drawing.Point(542, 454)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(110, 35)
        Me.Label205.TabIndex = 146
        Me.Label205.Text = "غرباَ"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox165
        '
        Me.TextBox165.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox165.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox165.Location = New System.Drawing.Point(22, 375)
        Me.TextBox165.Multiline = True
        Me.TextBox165.Name = "TextBox165"
        Me.TextBox165.Size = New System.Drawing.Size(236, 35)
        Me.TextBox165.TabIndex = 5
        '
        'TextBox181
        '
        Me.TextBox181.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox181.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox181.Location = New System.Drawing.Point(22, 414)
        Me.TextBox181.Multiline = True
        Me.TextBox181.Name = "TextBox181"
        Me.TextBox181.Size = New System.Drawing.Size(236, 35)
        Me.TextBox181.TabIndex = 143
        '
        'Label176
        '
        Me.Label176.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label176.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label176.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label176.Location = New System.Drawing.Point(385, 133)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(267, 35)
        Me.Label176.TabIndex = 128
        Me.Label176.Text = "الحي"
        Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label206
        '
        Me.Label206.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label206.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label206.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label206.Location = New System.Drawing.Point(542, 414)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(110, 35)
        Me.Label206.TabIndex = 145
        Me.Label206.Text = "شرقاَ"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label170
        '
        Me.Label170.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label170.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label170.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.Location = New System.Drawing.Point(22, 295)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(630, 35)
        Me.Label170.TabIndex = 138
        Me.Label170.Text = "حدودها و اطوالها"
        Me.Label170.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox157
        '
        Me.TextBox157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox157.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox157.Location = New System.Drawing.Point(385, 375)
        Me.TextBox157.Multiline = True
        Me.TextBox157.Name = "TextBox157"
        Me.TextBox157.Size = New System.Drawing.Size(151, 35)
        Me.TextBox157.TabIndex = 142
        '
        'Label199
        '
        Me.Label199.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label199.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label199.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label199.Location = New System.Drawing.Point(264, 335)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(115, 35)
        Me.Label199.TabIndex = 139
        Me.Label199.Text = "بطول"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox158
        '
        Me.TextBox158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox158.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox158.Location = New System.Drawing.Point(385, 335)
        Me.TextBox158.Multiline = True
        Me.TextBox158.Name = "TextBox158"
        Me.TextBox158.Size = New System.Drawing.Size(151, 35)
        Me.TextBox158.TabIndex = 141
        '
        'Label171
        '
        Me.Label171.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label171.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label171.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.Location = New System.Drawing.Point(264, 375)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(115, 35)
        Me.Label171.TabIndex = 140
        Me.Label171.Text = "بطول"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabItem14
        '
        Me.TabItem14.AttachedControl = Me.TabControlPanel14
        Me.TabItem14.Name = "TabItem14"
        Me.TabItem14.Text = "أرض"
        '
        'TabControlPanel8
        '
        Me.TabControlPanel8.Controls.Add(Me.Panel2)
        Me.TabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel8.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel8.Name = "TabControlPanel8"
        Me.TabControlPanel8.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel8.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel8.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel8.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel8.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel8.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel8.Style.GradientAngle = 90
        Me.TabControlPanel8.TabIndex = 6
        Me.TabControlPanel8.TabItem = Me.TabItem8
        '
        'TabItem8
        '
        Me.TabItem8.AttachedControl = Me.TabControlPanel8
        Me.TabItem8.Name = "TabItem8"
        Me.TabItem8.Text = "عقار زراعي"
        '
        'TabControlPanel9
        '
        Me.TabControlPanel9.Controls.Add(Me.TextBox13)
        Me.TabControlPanel9.Controls.Add(Me.Label161)
        Me.TabControlPanel9.Controls.Add(Me.Label35)
        Me.TabControlPanel9.Controls.Add(Me.TextBox23)
        Me.TabControlPanel9.Controls.Add(Me.TextBox12)
        Me.TabControlPanel9.Controls.Add(Me.Label160)
        Me.TabControlPanel9.Controls.Add(Me.TextBox11)
        Me.TabControlPanel9.Controls.Add(Me.TextBox128)
        Me.TabControlPanel9.Controls.Add(Me.TextBox10)
        Me.TabControlPanel9.Controls.Add(Me.Label158)
        Me.TabControlPanel9.Controls.Add(Me.TextBox9)
        Me.TabControlPanel9.Controls.Add(Me.TextBox126)
        Me.TabControlPanel9.Controls.Add(Me.Label34)
        Me.TabControlPanel9.Controls.Add(Me.Label157)
        Me.TabControlPanel9.Controls.Add(Me.Label32)
        Me.TabControlPanel9.Controls.Add(Me.TextBox125)
        Me.TabControlPanel9.Controls.Add(Me.Label31)
        Me.TabControlPanel9.Controls.Add(Me.Label156)
        Me.TabControlPanel9.Controls.Add(Me.Label30)
        Me.TabControlPanel9.Controls.Add(Me.TextBox124)
        Me.TabControlPanel9.Controls.Add(Me.Label29)
        Me.TabControlPanel9.Controls.Add(Me.Label155)
        Me.TabControlPanel9.Controls.Add(Me.TextBox123)
        Me.TabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel9.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel9.Name = "TabControlPanel9"
        Me.TabControlPanel9.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel9.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel9.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel9.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel9.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel9.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel9.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel9.Style.GradientAngle = 90
        Me.TabControlPanel9.TabIndex = 7
        Me.TabControlPanel9.TabItem = Me.TabItem9
        '
        'TabItem9
        '
        Me.TabItem9.AttachedControl = Me.TabControlPanel9
        Me.TabItem9.Name = "TabItem9"
        Me.TabItem9.Text = "الحالة القانونية"
        '
        'TabControlPanel13
        '
        Me.TabControlPanel13.Controls.Add(Me.Panel4)
        Me.TabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel13.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel13.Name = "TabControlPanel13"
        Me.TabControlPanel13.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel13.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel13.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel13.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel13.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel13.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel13.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
       Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel13.Style.GradientAngle = 90
        Me.TabControlPanel13.TabIndex = 11
        Me.TabControlPanel13.TabItem = Me.TabItem13
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.BackColor = System.Drawing.SystemColors.Info
        Me.Panel4.Controls.Add(Me.TextBox170)
        Me.Panel4.Controls.Add(Me.TextBox169)
        Me.Panel4.Controls.Add(Me.Label225)
        Me.Panel4.Controls.Add(Me.Label223)
        Me.Panel4.Controls.Add(Me.Label224)
        Me.Panel4.Controls.Add(Me.Label220)
        Me.Panel4.Controls.Add(Me.TextBox168)
        Me.Panel4.Controls.Add(Me.TextBox85)
        Me.Panel4.Controls.Add(Me.Label184)
        Me.Panel4.Controls.Add(Me.TextBox86)
        Me.Panel4.Controls.Add(Me.Label189)
        Me.Panel4.Controls.Add(Me.TextBox87)
        Me.Panel4.Controls.Add(Me.Label190)
        Me.Panel4.Controls.Add(Me.TextBox88)
        Me.Panel4.Controls.Add(Me.Label192)
        Me.Panel4.Controls.Add(Me.Label194)
        Me.Panel4.Controls.Add(Me.TextBox89)
        Me.Panel4.Controls.Add(Me.TextBox153)
        Me.Panel4.Controls.Add(Me.Label195)
        Me.Panel4.Controls.Add(Me.Label198)
        Me.Panel4.Controls.Add(Me.TextBox154)
        Me.Panel4.Controls.Add(Me.Label208)
        Me.Panel4.Controls.Add(Me.TextBox155)
        Me.Panel4.Controls.Add(Me.TextBox156)
        Me.Panel4.Controls.Add(Me.Label209)
        Me.Panel4.Controls.Add(Me.Label210)
        Me.Panel4.Controls.Add(Me.Label211)
        Me.Panel4.Controls.Add(Me.TextBox160)
        Me.Panel4.Controls.Add(Me.TextBox161)
        Me.Panel4.Controls.Add(Me.Label212)
        Me.Panel4.Controls.Add(Me.Label213)
        Me.Panel4.Controls.Add(Me.TextBox163)
        Me.Panel4.Controls.Add(Me.TextBox164)
        Me.Panel4.Controls.Add(Me.Label214)
        Me.Panel4.Controls.Add(Me.Label215)
        Me.Panel4.Controls.Add(Me.Label216)
        Me.Panel4.Controls.Add(Me.TextBox166)
        Me.Panel4.Controls.Add(Me.Label217)
        Me.Panel4.Controls.Add(Me.TextBox167)
        Me.Panel4.Controls.Add(Me.Label219)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(692, 583)
        Me.Panel4.TabIndex = 746
        '
        'TextBox170
        '
        Me.TextBox170.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox170.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox170.Location = New System.Drawing.Point(22, 291)
        Me.TextBox170.Multiline = True
        Me.TextBox170.Name = "TextBox170"
        Me.TextBox170.Size = New System.Drawing.Size(472, 35)
        Me.TextBox170.TabIndex = 163
        '
        'TextBox169
        '
        Me.TextBox169.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox169.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox169.Location = New System.Drawing.Point(22, 250)
        Me.TextBox169.Multiline = True
        Me.TextBox169.Name = "TextBox169"
        Me.TextBox169.Size = New System.Drawing.Size(357, 35)
        Me.TextBox169.TabIndex = 162
        '
        'Label225
        '
        Me.Label225.BackColor = System.Drawing.Color.Transparent
        Me.Label225.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label225.Image = CType(resources.GetObject("Label225.Image"), System.Drawing.Image)
        Me.Label225.Location = New System.Drawing.Point(500, 290)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(37, 36)
        Me.Label225.TabIndex = 161
        Me.Label225.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label223
        '
        Me.Label223.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label223.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label223.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label223.Location = New System.Drawing.Point(542, 290)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(110, 35)
        Me.Label223.TabIndex = 157
        Me.Label223.Text = "رابط الموقع"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label224
        '
        Me.Label224.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label224.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label224.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label224.Location = New System.Drawing.Point(385, 250)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(267, 35)
        Me.Label224.TabIndex = 158
        Me.Label224.Text = "الاحداثيات"
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label220
        '
        Me.Label220.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label220.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label220.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label220.Location = New System.Drawing.Point(385, 50)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(267, 35)
        Me.Label220.TabIndex = 156
        Me.Label220.Text = "رقم البلوك"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox168
        '
        Me.TextBox168.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox168.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox168.Location = New System.Drawing.Point(22, 50)
        Me.TextBox168.Multiline = True
        Me.TextBox168.Name = "TextBox168"
        Me.TextBox168.Size = New System.Drawing.Size(357, 35)
        Me.TextBox168.TabIndex = 155
        '
        'TextBox85
        '
        Me.TextBox85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox85.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox85.Location = New System.Drawing.Point(22, 735)
        Me.TextBox85.Multiline = True
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(630, 35)
        Me.TextBox85.TabIndex = 21
        '
        'Label184
        '
        Me.Label184.BackColor = System.Drawing.Color.White
        Me.Label184.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label184.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label184.Location = New System.Drawing.Point(22, 210)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(357, 35)
        Me.Label184.TabIndex = 154
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox86
        '
        Me.TextBox86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox86.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox86.Location = New System.Drawing.Point(22, 694)
        Me.TextBox86.Multiline = True
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(630, 35)
        Me.TextBox86.TabIndex = 19
        '
        'Label189
        '
        Me.Label189.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label189.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label189.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.Location = New System.Drawing.Point(22, 9)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(630, 35)
        Me.Label189.TabIndex = 76
        Me.Label189.Text = "معلومات الأرض"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox87
        '
        Me.TextBox87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox87.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox87.Location = New System.Drawing.Point(23, 653)
        Me.TextBox87.Multiline = True
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(630, 35)
        Me.TextBox87.TabIndex = 17
        '
        'Label190
        '
        Me.Label190.BackColor = System.Drawing.Color.White
        Me.Label190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label190.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.Location = New System.Drawing.Point(22, 170)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(357, 35)
        Me.Label190.TabIndex = 153
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox88
        '
        Me.TextBox88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox88.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox88.Location = New System.Drawing.Point(23, 612)
        Me.TextBox88.Multiline = True
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(630, 35)
        Me.TextBox88.TabIndex = 15
        '
        'Label192
        '
        Me.Label192.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label192.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label192.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label192.Location = New System.Drawing.Point(385, 130)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(267, 35)
        Me.Label192.TabIndex = 10
        Me.Label192.Text = "رقم المخطط"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label194
        '
        Me.Label194.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label194.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label194.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.Location = New System.Drawing.Point(23, 571)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(630, 35)
        Me.Label194.TabIndex = 77
        Me.Label194.Text = "محتويات الارض"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox89
        '
        Me.TextBox89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox89.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox89.Location = New System.Drawing.Point(385, 530)
        Me.TextBox89.Multiline = True
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(151, 35)
        Me.TextBox89.TabIndex = 152
        '
        'TextBox153
        '
        Me.TextBox153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox153.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox153.Location = New System.Drawing.Point(22, 130)
    End Sub

End Class
