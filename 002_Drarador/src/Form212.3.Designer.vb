Partial Class Form212
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim SuperTabPanelColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "بطاقة " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "المستخدم"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.AutoScroll = True
        Me.SuperTabControlPanel7.Controls.Add(Me.Panel9)
        Me.SuperTabControlPanel7.Controls.Add(Me.Label122)
        Me.SuperTabControlPanel7.Controls.Add(Me.CheckBox154)
        Me.SuperTabControlPanel7.Controls.Add(Me.Label121)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        SuperTabLinearGradientColorTable1.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable1.Background = SuperTabLinearGradientColorTable1
        SuperTabPanelColorTable1.Default = SuperTabPanelItemColorTable1
        Me.SuperTabControlPanel7.PanelColor = SuperTabPanelColorTable1
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.SuperTabItem7
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.AutoScroll = True
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.RadioButton14)
        Me.Panel9.Controls.Add(Me.Label128)
        Me.Panel9.Controls.Add(Me.Label50)
        Me.Panel9.Controls.Add(Me.CheckBox311)
        Me.Panel9.Controls.Add(Me.CheckBox121)
        Me.Panel9.Controls.Add(Me.CheckBox312)
        Me.Panel9.Controls.Add(Me.CheckBox120)
        Me.Panel9.Controls.Add(Me.Label127)
        Me.Panel9.Controls.Add(Me.CheckBox79)
        Me.Panel9.Controls.Add(Me.Label126)
        Me.Panel9.Controls.Add(Me.Label51)
        Me.Panel9.Controls.Add(Me.ComboBox5)
        Me.Panel9.Controls.Add(Me.CheckBox122)
        Me.Panel9.Controls.Add(Me.CheckBox309)
        Me.Panel9.Controls.Add(Me.CheckBox78)
        Me.Panel9.Controls.Add(Me.Label125)
        Me.Panel9.Controls.Add(Me.Label43)
        Me.Panel9.Controls.Add(Me.CheckBox310)
        Me.Panel9.Controls.Add(Me.CheckBox123)
        Me.Panel9.Controls.Add(Me.CheckBox307)
        Me.Panel9.Controls.Add(Me.CheckBox81)
        Me.Panel9.Controls.Add(Me.CheckBox308)
        Me.Panel9.Controls.Add(Me.Label44)
        Me.Panel9.Controls.Add(Me.Label124)
        Me.Panel9.Controls.Add(Me.Label211)
        Me.Panel9.Controls.Add(Me.CheckBox285)
        Me.Panel9.Controls.Add(Me.CheckBox80)
        Me.Panel9.Controls.Add(Me.CheckBox304)
        Me.Panel9.Controls.Add(Me.Label45)
        Me.Panel9.Controls.Add(Me.Label123)
        Me.Panel9.Controls.Add(Me.Label212)
        Me.Panel9.Controls.Add(Me.CheckBox85)
        Me.Panel9.Controls.Add(Me.Label46)
        Me.Panel9.Controls.Add(Me.CheckBox86)
        Me.Panel9.Controls.Add(Me.Panel3)
        Me.Panel9.Controls.Add(Me.CheckBox84)
        Me.Panel9.Controls.Add(Me.ComboBox3)
        Me.Panel9.Controls.Add(Me.Label47)
        Me.Panel9.Controls.Add(Me.CheckBox297)
        Me.Panel9.Controls.Add(Me.CheckBox87)
        Me.Panel9.Controls.Add(Me.CheckBox298)
        Me.Panel9.Controls.Add(Me.Label220)
        Me.Panel9.Controls.Add(Me.Label118)
        Me.Panel9.Controls.Add(Me.CheckBox83)
        Me.Panel9.Controls.Add(Me.CheckBox124)
        Me.Panel9.Controls.Add(Me.Label48)
        Me.Panel9.Controls.Add(Me.CheckBox125)
        Me.Panel9.Controls.Add(Me.CheckBox88)
        Me.Panel9.Controls.Add(Me.Label117)
        Me.Panel9.Controls.Add(Me.CheckBox127)
        Me.Panel9.Controls.Add(Me.CheckBox295)
        Me.Panel9.Controls.Add(Me.CheckBox82)
        Me.Panel9.Controls.Add(Me.CheckBox296)
        Me.Panel9.Controls.Add(Me.Label49)
        Me.Panel9.Controls.Add(Me.Label116)
        Me.Panel9.Controls.Add(Me.CheckBox89)
        Me.Panel9.Controls.Add(Me.CheckBox293)
        Me.Panel9.Controls.Add(Me.CheckBox126)
        Me.Panel9.Controls.Add(Me.CheckBox294)
        Me.Panel9.Controls.Add(Me.CheckBox93)
        Me.Panel9.Controls.Add(Me.Label115)
        Me.Panel9.Controls.Add(Me.Label42)
        Me.Panel9.Controls.Add(Me.CheckBox291)
        Me.Panel9.Controls.Add(Me.CheckBox90)
        Me.Panel9.Controls.Add(Me.CheckBox292)
        Me.Panel9.Controls.Add(Me.CheckBox92)
        Me.Panel9.Controls.Add(Me.Label114)
        Me.Panel9.Controls.Add(Me.Label63)
        Me.Panel9.Controls.Add(Me.CheckBox286)
        Me.Panel9.Controls.Add(Me.CheckBox91)
        Me.Panel9.Controls.Add(Me.Label113)
        Me.Panel9.Controls.Add(Me.CheckBox173)
        Me.Panel9.Controls.Add(Me.RadioButton13)
        Me.Panel9.Controls.Add(Me.CheckBox128)
        Me.Panel9.Controls.Add(Me.CheckBox172)
        Me.Panel9.Location = New System.Drawing.Point(165, 16)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(814, 858)
        Me.Panel9.TabIndex = 806
        '
        'RadioButton14
        '
        Me.RadioButton14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton14.Checked = True
        Me.RadioButton14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton14.Location = New System.Drawing.Point(703, 15)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton14.TabIndex = 699
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "عرض القائمة"
        Me.RadioButton14.UseVisualStyleBackColor = False
        '
        'Label128
        '
        Me.Label128.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label128.AutoSize = True
        Me.Label128.BackColor = System.Drawing.Color.Transparent
        Me.Label128.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label128.Location = New System.Drawing.Point(502, 158)
        Me.Label128.Name = "Label128"
        Me.Label128.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label128.Size = New System.Drawing.Size(177, 18)
        Me.Label128.TabIndex = 803
        Me.Label128.Text = "تقرير مراجعة المشتريات التفصيلي"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label50.Location = New System.Drawing.Point(502, 466)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label50.Size = New System.Drawing.Size(82, 18)
        Me.Label50.TabIndex = 154
        Me.Label50.Text = "مواد أكثر حركة"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox311
        '
        Me.CheckBox311.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox311.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox311.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox311.Location = New System.Drawing.Point(394, 155)
        Me.CheckBox311.Name = "CheckBox311"
        Me.CheckBox311.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox311.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox311.TabIndex = 805
        Me.CheckBox311.UseVisualStyleBackColor = False
        '
        'CheckBox121
        '
        Me.CheckBox121.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox121.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox121.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox121.Location = New System.Drawing.Point(461, 647)
        Me.CheckBox121.Name = "CheckBox121"
        Me.CheckBox121.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox121.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox121.TabIndex = 176
        Me.CheckBox121.UseVisualStyleBackColor = False
        '
        'CheckBox312
        '
        Me.CheckBox312.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox312.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox312.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox312.Location = New System.Drawing.Point(462, 155)
        Me.CheckBox312.Name = "CheckBox312"
        Me.CheckBox312.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox312.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox312.TabIndex = 804
        Me.CheckBox312.UseVisualStyleBackColor = False
        '
        'CheckBox120
        '
        Me.CheckBox120.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox120.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox120.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox120.Location = New System.Drawing.Point(393, 647)
        Me.CheckBox120.Name = "CheckBox120"
        Me.CheckBox120.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox120.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox120.TabIndex = 177
        Me.CheckBox120.UseVisualStyleBackColor = False
        '
        'Label127
        '
        Me.Label127.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label127.AutoSize = True
        Me.Label127.BackColor = System.Drawing.Color.Transparent
        Me.Label127.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.Black
        Me.Label127.Location = New System.Drawing.Point(403, 81)
        Me.Label127.Name = "Label127"
        Me.Label127.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label127.Size = New System.Drawing.Size(156, 18)
        Me.Label127.TabIndex = 802
        Me.Label127.Text = "تخصيص المستخدم بالمستودع"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox79
        '
        Me.CheckBox79.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox79.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox79.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox79.Location = New System.Drawing.Point(462, 189)
        Me.CheckBox79.Name = "CheckBox79"
        Me.CheckBox79.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox79.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox79.TabIndex = 156
        Me.CheckBox79.UseVisualStyleBackColor = False
        '
        'Label126
        '
        Me.Label126.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label126.AutoSize = True
        Me.Label126.BackColor = System.Drawing.Color.Transparent
        Me.Label126.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.Black
        Me.Label126.Location = New System.Drawing.Point(403, 49)
        Me.Label126.Name = "Label126"
        Me.Label126.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label126.Size = New System.Drawing.Size(136, 18)
        Me.Label126.TabIndex = 800
        Me.Label126.Text = "تخصيص المستخدم بالفرع"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label51.Location = New System.Drawing.Point(500, 497)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label51.Size = New System.Drawing.Size(143, 18)
        Me.Label51.TabIndex = 155
        Me.Label51.Text = "تقرير كشف مسحوبات زبون"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(174, 46)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox5.Size = New System.Drawing.Size(215, 26)
        Me.ComboBox5.TabIndex = 799
        '
        'CheckBox122
        '
        Me.CheckBox122.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox122.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox122.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox122.Location = New System.Drawing.Point(393, 617)
        Me.CheckBox122.Name = "CheckBox122"
        Me.CheckBox122.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox122.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox122.TabIndex = 175
        Me.CheckBox122.UseVisualStyleBackColor = False
        '
        'CheckBox309
        '
        Me.CheckBox309.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox309.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox309.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox309.Location = New System.Drawing.Point(394, 255)
        Me.CheckBox309.Name = "CheckBox309"
        Me.CheckBox309.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox309.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox309.TabIndex = 756
        Me.CheckBox309.UseVisualStyleBackColor = False
        '
        'CheckBox78
        '
        Me.CheckBox78.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox78.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox78.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox78.Location = New System.Drawing.Point(394, 189)
        Me.CheckBox78.Name = "CheckBox78"
        Me.CheckBox78.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox78.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox78.TabIndex = 157
        Me.CheckBox78.UseVisualStyleBackColor = False
        '
        'Label125
        '
        Me.Label125.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label125.AutoSize = True
        Me.Label125.BackColor = System.Drawing.Color.Transparent
        Me.Label125.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label125.Location = New System.Drawing.Point(501, 258)
        Me.Label125.Name = "Label125"
        Me.Label125.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label125.Size = New System.Drawing.Size(118, 18)
        Me.Label125.TabIndex = 754
        Me.Label125.Text = "تقرير حركة مادة عددي"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label43.Location = New System.Drawing.Point(379, 124)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label43.Size = New System.Drawing.Size(46, 18)
        Me.Label43.TabIndex = 153
        Me.Label43.Text = "الطباعة"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox310
        '
        Me.CheckBox310.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox310.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox310.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox310.Location = New System.Drawing.Point(462, 255)
        Me.CheckBox310.Name = "CheckBox310"
        Me.CheckBox310.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox310.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox310.TabIndex = 755
        Me.CheckBox310.UseVisualStyleBackColor = False
        '
        'CheckBox123
        '
        Me.CheckBox123.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox123.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox123.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox123.Location = New System.Drawing.Point(461, 617)
        Me.CheckBox123.Name = "CheckBox123"
        Me.CheckBox123.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox123.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox123.TabIndex = 173
        Me.CheckBox123.UseVisualStyleBackColor = False
        '
        'CheckBox307
        '
        Me.CheckBox307.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox307.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox307.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox307.Location = New System.Drawing.Point(393, 775)
        Me.CheckBox307.Name = "CheckBox307"
        Me.CheckBox307.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox307.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox307.TabIndex = 753
        Me.CheckBox307.UseVisualStyleBackColor = False
        '
        'CheckBox81
        '
        Me.CheckBox81.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox81.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox81.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox81.Location = New System.Drawing.Point(461, 374)
        Me.CheckBox81.Name = "CheckBox81"
        Me.CheckBox81.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox81.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox81.TabIndex = 158
        Me.CheckBox81.UseVisualStyleBackColor = False
        '
        'CheckBox308
        '
        Me.CheckBox308.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox308.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox308.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox308.Location = New System.Drawing.Point(461, 775)
        Me.CheckBox308.Name = "CheckBox308"
        Me.CheckBox308.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox308.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox308.TabIndex = 752
        Me.CheckBox308.UseVisualStyleBackColor = False
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label44.Location = New System.Drawing.Point(500, 347)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label44.Size = New System.Drawing.Size(75, 18)
        Me.Label44.TabIndex = 150
        Me.Label44.Text = "المواد الراكدة"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label124
        '
        Me.Label124.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label124.AutoSize = True
        Me.Label124.BackColor = System.Drawing.Color.Transparent
        Me.Label124.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label124.Location = New System.Drawing.Point(500, 778)
        Me.Label124.Name = "Label124"
        Me.Label124.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label124.Size = New System.Drawing.Size(130, 18)
        Me.Label124.TabIndex = 751
        Me.Label124.Text = "تقرير تحليل اسعار المواد"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label211
        '
        Me.Label211.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label211.AutoSize = True
        Me.Label211.BackColor = System.Drawing.Color.Transparent
        Me.Label211.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label211.Location = New System.Drawing.Point(500, 650)
        Me.Label211.Name = "Label211"
        Me.Label211.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label211.Size = New System.Drawing.Size(140, 18)
        Me.Label211.TabIndex = 174
        Me.Label211.Text = "تقرير أرباح وخسائر المواد"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox285
        '
        Me.CheckBox285.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox285.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox285.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox285.Location = New System.Drawing.Point(393, 805)
        Me.CheckBox285.Name = "CheckBox285"
        Me.CheckBox285.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox285.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox285.TabIndex = 750
        Me.CheckBox285.UseVisualStyleBackColor = False
        '
        'CheckBox80
        '
        Me.CheckBox80.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox80.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox80.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox80.Location = New System.Drawing.Point(393, 374)
        Me.CheckBox80.Name = "CheckBox80"
        Me.CheckBox80.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox80.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox80.TabIndex = 159
        Me.CheckBox80.UseVisualStyleBackColor = False
        '
        'CheckBox304
        '
        Me.CheckBox304.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox304.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox304.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox304.Location = New System.Drawing.Point(461, 805)
        Me.CheckBox304.Name = "CheckBox304"
        Me.CheckBox304.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox304.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox304.TabIndex = 749
        Me.CheckBox304.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label45.Location = New System.Drawing.Point(500, 407)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label45.Size = New System.Drawing.Size(59, 18)
        Me.Label45.TabIndex = 148
        Me.Label45.Text = "نقص مواد"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label123
        '
        Me.Label123.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label123.AutoSize = True
        Me.Label123.BackColor = System.Drawing.Color.Transparent
        Me.Label123.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label123.Location = New System.Drawing.Point(500, 808)
        Me.Label123.Name = "Label123"
        Me.Label123.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label123.Size = New System.Drawing.Size(147, 18)
        Me.Label123.TabIndex = 748
        Me.Label123.Text = "تقرير تحليل مبيعات نقطة بيع"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label212
        '
        Me.Label212.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label212.AutoSize = True
        Me.Label212.BackColor = System.Drawing.Color.Transparent
        Me.Label212.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label212.Location = New System.Drawing.Point(502, 619)
        Me.Label212.Name = "Label212"
        Me.Label212.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label212.Size = New System.Drawing.Size(148, 18)
        Me.Label212.TabIndex = 172
        Me.Label212.Text = "تقرير أرباح وخسائر الفواتير"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox85
        '
        Me.CheckBox85.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox85.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox85.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox85.Location = New System.Drawing.Point(461, 404)
        Me.CheckBox85.Name = "CheckBox85"
        Me.CheckBox85.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox85.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox85.TabIndex = 160
        Me.CheckBox85.UseVisualStyleBackColor = False
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label46.Location = New System.Drawing.Point(500, 377)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label46.Size = New System.Drawing.Size(58, 18)
        Me.Label46.TabIndex = 147
        Me.Label46.Text = "زيادة مواد"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox86
        '
        Me.CheckBox86.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox86.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox86.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox86.Location = New System.Drawing.Point(393, 494)
        Me.CheckBox86.Name = "CheckBox86"
        Me.CheckBox86.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox86.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox86.TabIndex = 171
        Me.CheckBox86.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.RadioButton27)
        Me.Panel3.Controls.Add(Me.RadioButton28)
        Me.Panel3.Location = New System.Drawing.Point(174, 184)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(194, 34)
        Me.Panel3.TabIndex = 744
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton27.Checked = True
        Me.RadioButton27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton27.Location = New System.Drawing.Point(121, 6)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(66, 22)
        Me.RadioButton27.TabIndex = 692
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Text = "جرد عام"
        Me.RadioButton27.UseVisualStyleBackColor = False
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton28.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(100, 22)
        Me.RadioButton28.TabIndex = 693
        Me.RadioButton28.Text = "جرد كميات فقط"
        Me.RadioButton28.UseVisualStyleBackColor = False
        '
        'CheckBox84
        '
        Me.CheckBox84.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox84.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox84.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox84.Location = New System.Drawing.Point(393, 404)
        Me.CheckBox84.Name = "CheckBox84"
        Me.CheckBox84.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox84.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox84.TabIndex = 161
        Me.CheckBox84.UseVisualStyleBackColor = False
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(174, 81)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(215, 26)
        Me.ComboBox3.TabIndex = 719
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label47.Location = New System.Drawing.Point(500, 437)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label47.Size = New System.Drawing.Size(79, 18)
        Me.Label47.TabIndex = 151
        Me.Label47.Text = "مواد أكثر ربحاً"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox297
        '
        Me.CheckBox297.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox297.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox297.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox297.Location = New System.Drawing.Point(393, 743)
        Me.CheckBox297.Name = "CheckBox297"
        Me.CheckBox297.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox297.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox297.TabIndex = 718
        Me.CheckBox297.UseVisualStyleBackColor = False
        '
        'CheckBox87
        '
        Me.CheckBox87.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox87.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox87.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox87.Location = New System.Drawing.Point(461, 494)
        Me.CheckBox87.Name = "CheckBox87"
        Me.CheckBox87.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox87.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox87.TabIndex = 170
        Me.CheckBox87.UseVisualStyleBackColor = False
        '
        'CheckBox298
        '
        Me.CheckBox298.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox298.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox298.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox298.Location = New System.Drawing.Point(461, 743)
        Me.CheckBox298.Name = "CheckBox298"
        Me.CheckBox298.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox298.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox298.TabIndex = 717
        Me.CheckBox298.UseVisualStyleBackColor = False
        '
        'Label220
        '
        Me.Label220.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label220.AutoSize = True
        Me.Label220.BackColor = System.Drawing.Color.Transparent
        Me.Label220.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label220.Location = New System.Drawing.Point(500, 316)
        Me.Label220.Name = "Label220"
        Me.Label220.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label220.Size = New System.Drawing.Size(106, 18)
        Me.Label220.TabIndex = 183
        Me.Label220.Text = "عرض قائمة الاسعار"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label118
        '
        Me.Label118.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label118.AutoSize = True
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label118.Location = New System.Drawing.Point(500, 746)
        Me.Label118.Name = "Label118"
        Me.Label118.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label118.Size = New System.Drawing.Size(221, 18)
        Me.Label118.TabIndex = 716
        Me.Label118.Text = "تقرير مراقبة طلبات المستودعات والمخزون"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox83
        '
        Me.CheckBox83.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox83.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox83.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox83.Location = New System.Drawing.Point(462, 225)
        Me.CheckBox83.Name = "CheckBox83"
        Me.CheckBox83.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox83.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox83.TabIndex = 162
        Me.CheckBox83.UseVisualStyleBackColor = False
        '
        'CheckBox124
        '
        Me.CheckBox124.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox124.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox124.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox124.Location = New System.Drawing.Point(393, 711)
        Me.CheckBox124.Name = "CheckBox124"
        Me.CheckBox124.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox124.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox124.TabIndex = 715
        Me.CheckBox124.UseVisualStyleBackColor = False
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label48.Location = New System.Drawing.Point(501, 228)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label48.Size = New System.Drawing.Size(107, 18)
        Me.Label48.TabIndex = 149
        Me.Label48.Text = "تقرير حركة مادة عام"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox125
        '
        Me.CheckBox125.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox125.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox125.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox125.Location = New System.Drawing.Point(461, 711)
        Me.CheckBox125.Name = "CheckBox125"
        Me.CheckBox125.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox125.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox125.TabIndex = 714
        Me.CheckBox125.UseVisualStyleBackColor = False
        '
        'CheckBox88
        '
        Me.CheckBox88.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox88.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox88.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox88.Location = New System.Drawing.Point(393, 464)
        Me.CheckBox88.Name = "CheckBox88"
        Me.CheckBox88.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox88.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox88.TabIndex = 169
        Me.CheckBox88.UseVisualStyleBackColor = False
        '
        'Label117
        '
        Me.Label117.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label117.AutoSize = True
        Me.Label117.BackColor = System.Drawing.Color.Transparent
        Me.Label117.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label117.Location = New System.Drawing.Point(500, 714)
        Me.Label117.Name = "Label117"
        Me.Label117.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label117.Size = New System.Drawing.Size(139, 18)
        Me.Label117.TabIndex = 713
        Me.Label117.Text = "تقرير اوامر تسليم المبيعات"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox127
        '
        Me.CheckBox127.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox127.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox127.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox127.Location = New System.Drawing.Point(461, 313)
        Me.CheckBox127.Name = "CheckBox127"
        Me.CheckBox127.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox127.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox127.TabIndex = 184
        Me.CheckBox127.UseVisualStyleBackColor = False
        '
        'CheckBox295
        '
        Me.CheckBox295.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox295.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox295.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox295.Location = New System.Drawing.Point(461, 587)
        Me.CheckBox295.Name = "CheckBox295"
        Me.CheckBox295.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox295.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox295.TabIndex = 711
        Me.CheckBox295.UseVisualStyleBackColor = False
        '
        'CheckBox82
        '
        Me.CheckBox82.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox82.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox82.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox82.Location = New System.Drawing.Point(394, 225)
        Me.CheckBox82.Name = "CheckBox82"
        Me.CheckBox82.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox82.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox82.TabIndex = 163
        Me.CheckBox82.UseVisualStyleBackColor = False
        '
        'CheckBox296
        '
        Me.CheckBox296.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox296.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox296.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox296.Location = New System.Drawing.Point(393, 587)
        Me.CheckBox296.Name = "CheckBox296"
        Me.CheckBox296.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox296.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox296.TabIndex = 712
        Me.CheckBox296.UseVisualStyleBackColor = False
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label49.Location = New System.Drawing.Point(502, 192)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label49.Size = New System.Drawing.Size(53, 18)
        Me.Label49.TabIndex = 146
        Me.Label49.Text = "جرد مواد"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label116
        '
        Me.Label116.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label116.AutoSize = True
        Me.Label116.BackColor = System.Drawing.Color.Transparent
        Me.Label116.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label116.Location = New System.Drawing.Point(500, 590)
        Me.Label116.Name = "Label116"
        Me.Label116.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label116.Size = New System.Drawing.Size(156, 18)
        Me.Label116.TabIndex = 710
        Me.Label116.Text = "تقرير يومية المبيعات الاجمالية"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox89
        '
        Me.CheckBox89.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox89.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox89.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox89.Location = New System.Drawing.Point(461, 464)
        Me.CheckBox89.Name = "CheckBox89"
        Me.CheckBox89.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox89.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox89.TabIndex = 168
        Me.CheckBox89.UseVisualStyleBackColor = False
        '
        'CheckBox293
        '
        Me.CheckBox293.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox293.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox293.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox293.Location = New System.Drawing.Point(461, 555)
        Me.CheckBox293.Name = "CheckBox293"
        Me.CheckBox293.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox293.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox293.TabIndex = 708
        Me.CheckBox293.UseVisualStyleBackColor = False
        '
        'CheckBox126
        '
        Me.CheckBox126.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox126.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox126.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox126.Location = New System.Drawing.Point(393, 313)
        Me.CheckBox126.Name = "CheckBox126"
        Me.CheckBox126.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox126.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox126.TabIndex = 185
        Me.CheckBox126.UseVisualStyleBackColor = False
        '
        'CheckBox294
        '
        Me.CheckBox294.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox294.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox294.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox294.Location = New System.Drawing.Point(393, 555)
        Me.CheckBox294.Name = "CheckBox294"
        Me.CheckBox294.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox294.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox294.TabIndex = 709
        Me.CheckBox294.UseVisualStyleBackColor = False
        '
        'CheckBox93
        '
        Me.CheckBox93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox93.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox93.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox93.Location = New System.Drawing.Point(461, 344)
        Me.CheckBox93.Name = "CheckBox93"
        Me.CheckBox93.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox93.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox93.TabIndex = 164
        Me.CheckBox93.UseVisualStyleBackColor = False
        '
        'Label115
        '
        Me.Label115.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label115.AutoSize = True
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label115.Location = New System.Drawing.Point(500, 558)
        Me.Label115.Name = "Label115"
        Me.Label115.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label115.Size = New System.Drawing.Size(160, 18)
        Me.Label115.TabIndex = 707
        Me.Label115.Text = "تقرير يومية المبيعات التفصيلية"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label42.Location = New System.Drawing.Point(449, 124)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label42.Size = New System.Drawing.Size(43, 18)
        Me.Label42.TabIndex = 152
        Me.Label42.Text = "الدخول"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox291
        '
        Me.CheckBox291.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox291.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox291.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox291.Location = New System.Drawing.Point(461, 525)
        Me.CheckBox291.Name = "CheckBox291"
        Me.CheckBox291.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox291.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox291.TabIndex = 705
        Me.CheckBox291.UseVisualStyleBackColor = False
        '
        'CheckBox90
        '
        Me.CheckBox90.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox90.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox90.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox90.Location = New System.Drawing.Point(393, 434)
        Me.CheckBox90.Name = "CheckBox90"
        Me.CheckBox90.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox90.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox90.TabIndex = 167
        Me.CheckBox90.UseVisualStyleBackColor = False
        '
        'CheckBox292
        '
        Me.CheckBox292.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox292.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox292.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox292.Location = New System.Drawing.Point(393, 525)
        Me.CheckBox292.Name = "CheckBox292"
        Me.CheckBox292.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox292.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox292.TabIndex = 706
        Me.CheckBox292.UseVisualStyleBackColor = False
        '
        'CheckBox92
        '
        Me.CheckBox92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox92.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox92.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox92.Location = New System.Drawing.Point(393, 344)
        Me.CheckBox92.Name = "CheckBox92"
        Me.CheckBox92.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox92.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox92.TabIndex = 165
        Me.CheckBox92.UseVisualStyleBackColor = False
        '
        'Label114
        '
        Me.Label114.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label114.AutoSize = True
        Me.Label114.BackColor = System.Drawing.Color.Transparent
        Me.Label114.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label114.Location = New System.Drawing.Point(500, 528)
        Me.Label114.Name = "Label114"
        Me.Label114.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label114.Size = New System.Drawing.Size(109, 18)
        Me.Label114.TabIndex = 704
        Me.Label114.Text = "تقرير تحليل المبيعات"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label63.Location = New System.Drawing.Point(500, 682)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label63.Size = New System.Drawing.Size(109, 18)
        Me.Label63.TabIndex = 187
        Me.Label63.Text = " تقرير طلبات الشراء"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox286
        '
        Me.CheckBox286.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox286.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox286.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox286.Location = New System.Drawing.Point(461, 283)
        Me.CheckBox286.Name = "CheckBox286"
        Me.CheckBox286.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox286.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox286.TabIndex = 702
        Me.CheckBox286.UseVisualStyleBackColor = False
        '
        'CheckBox91
        '
        Me.CheckBox91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox91.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox91.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox91.Location = New System.Drawing.Point(461, 434)
        Me.CheckBox91.Name = "CheckBox91"
        Me.CheckBox91.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox91.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox91.TabIndex = 166
        Me.CheckBox91.UseVisualStyleBackColor = False
        '
        'Label113
        '
        Me.Label113.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label113.AutoSize = True
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label113.Location = New System.Drawing.Point(502, 286)
        Me.Label113.Name = "Label113"
        Me.Label113.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label113.Size = New System.Drawing.Size(107, 18)
        Me.Label113.TabIndex = 701
        Me.Label113.Text = "تحديث قائمة الاسعار"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox173
        '
        Me.CheckBox173.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox173.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox173.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox173.Location = New System.Drawing.Point(461, 679)
        Me.CheckBox173.Name = "CheckBox173"
        Me.CheckBox173.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox173.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox173.TabIndex = 188
        Me.CheckBox173.UseVisualStyleBackColor = False
        '
        'RadioButton13
        '
        Me.RadioButton13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton13.Location = New System.Drawing.Point(597, 15)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton13.TabIndex = 700
        Me.RadioButton13.Text = "اخفاء القائمة"
        Me.RadioButton13.UseVisualStyleBackColor = False
        '
        'CheckBox128
        '
        Me.CheckBox128.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox128.AutoSize = True
        Me.CheckBox128.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox128.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox128.Location = New System.Drawing.Point(719, 43)
        Me.CheckBox128.Name = "CheckBox128"
        Me.CheckBox128.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox128.Size = New System.Drawing.Size(77, 22)
        Me.CheckBox128.TabIndex = 186
        Me.CheckBox128.Text = "تحديد الكل"
        Me.CheckBox128.UseVisualStyleBackColor = False
        '
        'CheckBox172
        '
        Me.CheckBox172.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    End Sub
End Class
