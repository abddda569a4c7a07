Partial Class Form212
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim SuperTabPanelColorTable31 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable31 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable31 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable32 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable32 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable32 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Me.CheckBox38.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox38.Location = New System.Drawing.Point(92, 91)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox38.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox38.TabIndex = 511
        Me.CheckBox38.UseVisualStyleBackColor = False
        Me.CheckBox192.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox192.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox192.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox192.Location = New System.Drawing.Point(281, 195)
        Me.CheckBox192.Name = "CheckBox192"
        Me.CheckBox192.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox192.Size = New System.Drawing.Size(16, 20)
        Me.CheckBox192.TabIndex = 565
        Me.CheckBox192.UseVisualStyleBackColor = False
        Me.CheckBox174.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox174.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox174.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox174.Location = New System.Drawing.Point(92, 420)
        Me.CheckBox174.Name = "CheckBox174"
        Me.CheckBox174.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox174.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox174.TabIndex = 562
        Me.CheckBox174.UseVisualStyleBackColor = False
        Me.CheckBox37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox37.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox37.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox37.Location = New System.Drawing.Point(414, 257)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox37.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox37.TabIndex = 512
        Me.CheckBox37.UseVisualStyleBackColor = False
        Me.CheckBox32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox32.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox32.Location = New System.Drawing.Point(414, 165)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox32.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox32.TabIndex = 517
        Me.CheckBox32.UseVisualStyleBackColor = False
        Me.CheckBox193.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox193.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox193.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox193.Location = New System.Drawing.Point(414, 195)
        Me.CheckBox193.Name = "CheckBox193"
        Me.CheckBox193.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox193.Size = New System.Drawing.Size(16, 20)
        Me.CheckBox193.TabIndex = 564
        Me.CheckBox193.UseVisualStyleBackColor = False
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "الفواتير"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.Panel6)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        SuperTabLinearGradientColorTable31.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable31.Background = SuperTabLinearGradientColorTable31
        SuperTabPanelColorTable31.Default = SuperTabPanelItemColorTable31
        Me.SuperTabControlPanel4.PanelColor = SuperTabPanelColorTable31
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.AutoScroll = True
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.RadioButton8)
        Me.Panel6.Controls.Add(Me.Label103)
        Me.Panel6.Controls.Add(Me.CheckBox53)
        Me.Panel6.Controls.Add(Me.CheckBox249)
        Me.Panel6.Controls.Add(Me.Label34)
        Me.Panel6.Controls.Add(Me.CheckBox253)
        Me.Panel6.Controls.Add(Me.CheckBox72)
        Me.Panel6.Controls.Add(Me.Label102)
        Me.Panel6.Controls.Add(Me.CheckBox52)
        Me.Panel6.Controls.Add(Me.CheckBox244)
        Me.Panel6.Controls.Add(Me.CheckBox54)
        Me.Panel6.Controls.Add(Me.CheckBox245)
        Me.Panel6.Controls.Add(Me.Label35)
        Me.Panel6.Controls.Add(Me.CheckBox246)
        Me.Panel6.Controls.Add(Me.CheckBox71)
        Me.Panel6.Controls.Add(Me.CheckBox247)
        Me.Panel6.Controls.Add(Me.CheckBox51)
        Me.Panel6.Controls.Add(Me.CheckBox248)
        Me.Panel6.Controls.Add(Me.CheckBox55)
        Me.Panel6.Controls.Add(Me.Label101)
        Me.Panel6.Controls.Add(Me.Label36)
        Me.Panel6.Controls.Add(Me.CheckBox239)
        Me.Panel6.Controls.Add(Me.CheckBox70)
        Me.Panel6.Controls.Add(Me.CheckBox240)
        Me.Panel6.Controls.Add(Me.CheckBox50)
        Me.Panel6.Controls.Add(Me.CheckBox241)
        Me.Panel6.Controls.Add(Me.CheckBox56)
        Me.Panel6.Controls.Add(Me.CheckBox242)
        Me.Panel6.Controls.Add(Me.Label38)
        Me.Panel6.Controls.Add(Me.CheckBox243)
        Me.Panel6.Controls.Add(Me.CheckBox69)
        Me.Panel6.Controls.Add(Me.Label100)
        Me.Panel6.Controls.Add(Me.CheckBox49)
        Me.Panel6.Controls.Add(Me.CheckBox234)
        Me.Panel6.Controls.Add(Me.CheckBox57)
        Me.Panel6.Controls.Add(Me.CheckBox235)
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Controls.Add(Me.CheckBox236)
        Me.Panel6.Controls.Add(Me.CheckBox68)
        Me.Panel6.Controls.Add(Me.CheckBox237)
        Me.Panel6.Controls.Add(Me.CheckBox48)
        Me.Panel6.Controls.Add(Me.CheckBox238)
        Me.Panel6.Controls.Add(Me.CheckBox58)
        Me.Panel6.Controls.Add(Me.RadioButton7)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.CheckBox67)
        Me.Panel6.Controls.Add(Me.CheckBox129)
        Me.Panel6.Controls.Add(Me.CheckBox77)
        Me.Panel6.Controls.Add(Me.Label37)
        Me.Panel6.Controls.Add(Me.CheckBox59)
        Me.Panel6.Controls.Add(Me.CheckBox73)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.CheckBox63)
        Me.Panel6.Controls.Add(Me.CheckBox66)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.CheckBox76)
        Me.Panel6.Controls.Add(Me.CheckBox62)
        Me.Panel6.Controls.Add(Me.CheckBox60)
        Me.Panel6.Controls.Add(Me.CheckBox74)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.CheckBox64)
        Me.Panel6.Controls.Add(Me.CheckBox65)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.CheckBox75)
        Me.Panel6.Controls.Add(Me.CheckBox61)
        Me.Panel6.Location = New System.Drawing.Point(283, 12)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(749, 527)
        Me.Panel6.TabIndex = 600
        '
        'RadioButton8
        '
        Me.RadioButton8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Location = New System.Drawing.Point(622, 15)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton8.TabIndex = 574
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "عرض القائمة"
        Me.RadioButton8.UseVisualStyleBackColor = False
        '
        'Label103
        '
        Me.Label103.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label103.AutoSize = True
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label103.Location = New System.Drawing.Point(459, 442)
        Me.Label103.Name = "Label103"
        Me.Label103.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label103.Size = New System.Drawing.Size(170, 18)
        Me.Label103.TabIndex = 594
        Me.Label103.Text = "تقرير مراجعة الشيكات المصروفة"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox53
        '
        Me.CheckBox53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox53.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox53.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox53.Location = New System.Drawing.Point(126, 294)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox53.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox53.TabIndex = 139
        Me.CheckBox53.UseVisualStyleBackColor = False
        '
        'CheckBox249
        '
        Me.CheckBox249.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox249.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox249.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox249.Location = New System.Drawing.Point(401, 439)
        Me.CheckBox249.Name = "CheckBox249"
        Me.CheckBox249.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox249.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox249.TabIndex = 595
        Me.CheckBox249.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label34.Location = New System.Drawing.Point(250, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label34.Size = New System.Drawing.Size(41, 18)
        Me.Label34.TabIndex = 117
        Me.Label34.Text = "التعديل"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox253
        '
        Me.CheckBox253.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox253.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox253.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox253.Location = New System.Drawing.Point(126, 439)
        Me.CheckBox253.Name = "CheckBox253"
        Me.CheckBox253.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox253.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox253.TabIndex = 599
        Me.CheckBox253.UseVisualStyleBackColor = False
        '
        'CheckBox72
        '
        Me.CheckBox72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox72.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox72.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox72.Location = New System.Drawing.Point(401, 107)
        Me.CheckBox72.Name = "CheckBox72"
        Me.CheckBox72.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox72.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox72.TabIndex = 120
        Me.CheckBox72.UseVisualStyleBackColor = False
        '
        'Label102
        '
        Me.Label102.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label102.AutoSize = True
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label102.Location = New System.Drawing.Point(459, 412)
        Me.Label102.Name = "Label102"
        Me.Label102.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label102.Size = New System.Drawing.Size(107, 18)
        Me.Label102.TabIndex = 588
        Me.Label102.Text = "طباعة شيكات صرف"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox52
        '
        Me.CheckBox52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox52.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox52.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox52.Location = New System.Drawing.Point(401, 264)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox52.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox52.TabIndex = 140
        Me.CheckBox52.UseVisualStyleBackColor = False
        '
        'CheckBox244
        '
        Me.CheckBox244.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox244.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox244.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox244.Location = New System.Drawing.Point(401, 409)
        Me.CheckBox244.Name = "CheckBox244"
        Me.CheckBox244.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox244.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox244.TabIndex = 589
        Me.CheckBox244.UseVisualStyleBackColor = False
        '
        'CheckBox54
        '
        Me.CheckBox54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox54.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox54.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox54.Location = New System.Drawing.Point(196, 294)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox54.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox54.TabIndex = 138
        Me.CheckBox54.UseVisualStyleBackColor = False
        '
        'CheckBox245
        '
        Me.CheckBox245.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox245.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox245.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox245.Location = New System.Drawing.Point(328, 409)
        Me.CheckBox245.Name = "CheckBox245"
        Me.CheckBox245.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox245.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox245.TabIndex = 590
        Me.CheckBox245.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label35.Location = New System.Drawing.Point(184, 72)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label35.Size = New System.Drawing.Size(40, 18)
        Me.Label35.TabIndex = 118
        Me.Label35.Text = "الحذف"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox246
        '
        Me.CheckBox246.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox246.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox246.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox246.Location = New System.Drawing.Point(262, 409)
        Me.CheckBox246.Name = "CheckBox246"
        Me.CheckBox246.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox246.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox246.TabIndex = 591
        Me.CheckBox246.UseVisualStyleBackColor = False
        '
        'CheckBox71
        '
        Me.CheckBox71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox71.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox71.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox71.Location = New System.Drawing.Point(328, 107)
        Me.CheckBox71.Name = "CheckBox71"
        Me.CheckBox71.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox71.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox71.TabIndex = 121
        Me.CheckBox71.UseVisualStyleBackColor = False
        '
        'CheckBox247
        '
        Me.CheckBox247.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox247.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox247.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox247.Location = New System.Drawing.Point(196, 409)
        Me.CheckBox247.Name = "CheckBox247"
        Me.CheckBox247.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox247.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox247.TabIndex = 592
        Me.CheckBox247.UseVisualStyleBackColor = False
        '
        'CheckBox51
        '
        Me.CheckBox51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox51.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox51.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox51.Location = New System.Drawing.Point(328, 264)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox51.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox51.TabIndex = 141
        Me.CheckBox51.UseVisualStyleBackColor = False
        '
        'CheckBox248
        '
        Me.CheckBox248.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox248.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox248.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox248.Location = New System.Drawing.Point(126, 409)
        Me.CheckBox248.Name = "CheckBox248"
        Me.CheckBox248.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox248.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox248.TabIndex = 593
        Me.CheckBox248.UseVisualStyleBackColor = False
        '
        'CheckBox55
        '
        Me.CheckBox55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox55.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox55.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox55.Location = New System.Drawing.Point(262, 294)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox55.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox55.TabIndex = 137
        Me.CheckBox55.UseVisualStyleBackColor = False
        '
        'Label101
        '
        Me.Label101.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label101.Location = New System.Drawing.Point(459, 368)
        Me.Label101.Name = "Label101"
        Me.Label101.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label101.Size = New System.Drawing.Size(84, 18)
        Me.Label101.TabIndex = 582
        Me.Label101.Text = "سند صرف نقاط"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label36.Location = New System.Drawing.Point(111, 72)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label36.Size = New System.Drawing.Size(46, 18)
        Me.Label36.TabIndex = 119
        Me.Label36.Text = "الطباعة"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox239
        '
        Me.CheckBox239.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox239.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox239.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox239.Location = New System.Drawing.Point(401, 365)
        Me.CheckBox239.Name = "CheckBox239"
        Me.CheckBox239.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox239.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox239.TabIndex = 583
        Me.CheckBox239.UseVisualStyleBackColor = False
        '
        'CheckBox70
        '
        Me.CheckBox70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox70.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox70.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox70.Location = New System.Drawing.Point(262, 107)
        Me.CheckBox70.Name = "CheckBox70"
        Me.CheckBox70.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox70.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox70.TabIndex = 122
        Me.CheckBox70.UseVisualStyleBackColor = False
        '
        'CheckBox240
        '
        Me.CheckBox240.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox240.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox240.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox240.Location = New System.Drawing.Point(328, 365)
        Me.CheckBox240.Name = "CheckBox240"
        Me.CheckBox240.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox240.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox240.TabIndex = 584
        Me.CheckBox240.UseVisualStyleBackColor = False
        '
        'CheckBox50
        '
        Me.CheckBox50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox50.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox50.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox50.Location = New System.Drawing.Point(262, 264)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox50.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox50.TabIndex = 142
        Me.CheckBox50.UseVisualStyleBackColor = False
        '
        'CheckBox241
        '
        Me.CheckBox241.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox241.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox241.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox241.Location = New System.Drawing.Point(262, 365)
        Me.CheckBox241.Name = "CheckBox241"
        Me.CheckBox241.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox241.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox241.TabIndex = 585
        Me.CheckBox241.UseVisualStyleBackColor = False
        '
        'CheckBox56
        '
        Me.CheckBox56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox56.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox56.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox56.Location = New System.Drawing.Point(328, 294)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox56.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox56.TabIndex = 136
        Me.CheckBox56.UseVisualStyleBackColor = False
        '
        'CheckBox242
        '
        Me.CheckBox242.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox242.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox242.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox242.Location = New System.Drawing.Point(196, 365)
        Me.CheckBox242.Name = "CheckBox242"
        Me.CheckBox242.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox242.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox242.TabIndex = 586
        Me.CheckBox242.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label38.Location = New System.Drawing.Point(313, 72)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label38.Size = New System.Drawing.Size(46, 18)
        Me.Label38.TabIndex = 116
        Me.Label38.Text = "الاضافة"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox243
        '
        Me.CheckBox243.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox243.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox243.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox243.Location = New System.Drawing.Point(126, 365)
        Me.CheckBox243.Name = "CheckBox243"
        Me.CheckBox243.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox243.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox243.TabIndex = 587
        Me.CheckBox243.UseVisualStyleBackColor = False
        '
        'CheckBox69
        '
        Me.CheckBox69.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox69.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox69.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox69.Location = New System.Drawing.Point(196, 107)
        Me.CheckBox69.Name = "CheckBox69"
        Me.CheckBox69.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox69.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox69.TabIndex = 123
        Me.CheckBox69.UseVisualStyleBackColor = False
        '
        'Label100
        '
        Me.Label100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label100.Location = New System.Drawing.Point(459, 338)
        Me.Label100.Name = "Label100"
        Me.Label100.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label100.Size = New System.Drawing.Size(76, 18)
        Me.Label100.TabIndex = 576
        Me.Label100.Text = "اوامر الصرف"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox49
        '
        Me.CheckBox49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox49.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox49.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox49.Location = New System.Drawing.Point(196, 264)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox49.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox49.TabIndex = 143
        Me.CheckBox49.UseVisualStyleBackColor = False
        '
        'CheckBox234
        '
        Me.CheckBox234.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox234.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox234.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox234.Location = New System.Drawing.Point(401, 335)
        Me.CheckBox234.Name = "CheckBox234"
        Me.CheckBox234.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox234.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox234.TabIndex = 577
        Me.CheckBox234.UseVisualStyleBackColor = False
        '
        'CheckBox57
        '
        Me.CheckBox57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox57.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox57.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox57.Location = New System.Drawing.Point(401, 294)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox57.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox57.TabIndex = 135
        Me.CheckBox57.UseVisualStyleBackColor = False
        '
        'CheckBox235
        '
        Me.CheckBox235.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox235.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox235.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox235.Location = New System.Drawing.Point(328, 335)
        Me.CheckBox235.Name = "CheckBox235"
        Me.CheckBox235.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox235.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox235.TabIndex = 578
        Me.CheckBox235.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label22.Location = New System.Drawing.Point(459, 265)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label22.Size = New System.Drawing.Size(79, 18)
        Me.Label22.TabIndex = 113
        Me.Label22.Text = "سندات اليومية"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox236
        '
        Me.CheckBox236.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox236.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox236.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox236.Location = New System.Drawing.Point(262, 335)
        Me.CheckBox236.Name = "CheckBox236"
        Me.CheckBox236.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox236.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox236.TabIndex = 579
        Me.CheckBox236.UseVisualStyleBackColor = False
        '
        'CheckBox68
        '
        Me.CheckBox68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox68.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox68.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox68.Location = New System.Drawing.Point(126, 107)
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox68.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox68.TabIndex = 124
        Me.CheckBox68.UseVisualStyleBackColor = False
        '
        'CheckBox237
        '
        Me.CheckBox237.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox237.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox237.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox237.Location = New System.Drawing.Point(196, 335)
        Me.CheckBox237.Name = "CheckBox237"
        Me.CheckBox237.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox237.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox237.TabIndex = 580
        Me.CheckBox237.UseVisualStyleBackColor = False
        '
        'CheckBox48
        '
        Me.CheckBox48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox48.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox48.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox48.Location = New System.Drawing.Point(126, 264)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox48.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox48.TabIndex = 144
        Me.CheckBox48.UseVisualStyleBackColor = False
        '
        'CheckBox238
        '
        Me.CheckBox238.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox238.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox238.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox238.Location = New System.Drawing.Point(126, 335)
        Me.CheckBox238.Name = "CheckBox238"
        Me.CheckBox238.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox238.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox238.TabIndex = 581
        Me.CheckBox238.UseVisualStyleBackColor = False
        '
        'CheckBox58
        '
        Me.CheckBox58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox58.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox58.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox58.Location = New System.Drawing.Point(126, 218)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox58.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox58.TabIndex = 134
        Me.CheckBox58.UseVisualStyleBackColor = False
        '
        'RadioButton7
        '
        Me.RadioButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton7.Location = New System.Drawing.Point(516, 15)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton7.TabIndex = 575
        Me.RadioButton7.Text = "اخفاء القائمة"
        Me.RadioButton7.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label20.Location = New System.Drawing.Point(459, 217)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label20.Size = New System.Drawing.Size(69, 18)
        Me.Label20.TabIndex = 111
        Me.Label20.Text = "سندات الدفع"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox67
        '
        Me.CheckBox67.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox67.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox67.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox67.Location = New System.Drawing.Point(401, 184)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox67.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox67.TabIndex = 125
        Me.CheckBox67.UseVisualStyleBackColor = False
        '
        'CheckBox129
        '
        Me.CheckBox129.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox129.AutoSize = True
        Me.CheckBox129.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox129.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox129.Location = New System.Drawing.Point(638, 43)
        Me.CheckBox129.Name = "CheckBox129"
        Me.CheckBox129.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox129.Size = New System.Drawing.Size(77, 22)
        Me.CheckBox129.TabIndex = 150
        Me.CheckBox129.Text = "تحديد الكل"
        Me.CheckBox129.UseVisualStyleBackColor = False
        '
        'CheckBox77
        '
        Me.CheckBox77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox77.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox77.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox77.Location = New System.Drawing.Point(401, 139)
        Me.CheckBox77.Name = "CheckBox77"
        Me.CheckBox77.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox77.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox77.TabIndex = 145
        Me.CheckBox77.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label37.Location = New System.Drawing.Point(388, 72)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label37.Size = New System.Drawing.Size(43, 18)
        Me.Label37.TabIndex = 115
        Me.Label37.Text = "الدخول"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox59
        '
        Me.CheckBox59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox59.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox59.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox59.Location = New System.Drawing.Point(196, 218)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox59.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox59.TabIndex = 133
        Me.CheckBox59.UseVisualStyleBackColor = False
        '
        'CheckBox73
        '
        Me.CheckBox73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox73.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox73.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox73.Location = New System.Drawing.Point(126, 139)
        Me.CheckBox73.Name = "CheckBox73"
        Me.CheckBox73.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox73.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox73.TabIndex = 149
        Me.CheckBox73.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label19.Location = New System.Drawing.Point(459, 183)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(77, 18)
        Me.Label19.TabIndex = 110
        Me.Label19.Text = "سندات القبض"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox63
        '
        Me.CheckBox63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox63.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox63.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox63.Location = New System.Drawing.Point(126, 184)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox63.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox63.TabIndex = 129
        Me.CheckBox63.UseVisualStyleBackColor = False
        '
        'CheckBox66
        '
        Me.CheckBox66.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox66.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox66.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox66.Location = New System.Drawing.Point(328, 184)
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox66.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox66.TabIndex = 126
        Me.CheckBox66.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label18.Location = New System.Drawing.Point(459, 107)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(66, 18)
        Me.Label18.TabIndex = 109
        Me.Label18.Text = "سندات القيد"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox76
        '
        Me.CheckBox76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox76.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox76.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox76.Location = New System.Drawing.Point(328, 139)
        Me.CheckBox76.Name = "CheckBox76"
        Me.CheckBox76.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox76.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox76.TabIndex = 146
        Me.CheckBox76.UseVisualStyleBackColor = False
        '
        'CheckBox62
        '
        Me.CheckBox62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox62.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox62.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox62.Location = New System.Drawing.Point(401, 218)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox62.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox62.TabIndex = 130
        Me.CheckBox62.UseVisualStyleBackColor = False
        '
        'CheckBox60
        '
        Me.CheckBox60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox60.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox60.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox60.Location = New System.Drawing.Point(262, 218)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox60.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox60.TabIndex = 132
        Me.CheckBox60.UseVisualStyleBackColor = False
        '
        'CheckBox74
        '
        Me.CheckBox74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox74.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox74.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox74.Location = New System.Drawing.Point(196, 139)
        Me.CheckBox74.Name = "CheckBox74"
        Me.CheckBox74.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox74.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox74.TabIndex = 148
        Me.CheckBox74.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label23.Location = New System.Drawing.Point(459, 140)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(101, 18)
        Me.Label23.TabIndex = 114
        Me.Label23.Text = "سند القيد الافتتاحي"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox64
        '
        Me.CheckBox64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox64.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox64.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox64.Location = New System.Drawing.Point(196, 184)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox64.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox64.TabIndex = 128
        Me.CheckBox64.UseVisualStyleBackColor = False
        '
        'CheckBox65
        '
        Me.CheckBox65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox65.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox65.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox65.Location = New System.Drawing.Point(262, 184)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox65.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox65.TabIndex = 127
        Me.CheckBox65.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label21.Location = New System.Drawing.Point(459, 297)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(86, 18)
        Me.Label21.TabIndex = 112
        Me.Label21.Text = "سندات الميزانية"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox75
        '
        Me.CheckBox75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox75.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox75.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox75.Location = New System.Drawing.Point(262, 139)
        Me.CheckBox75.Name = "CheckBox75"
        Me.CheckBox75.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox75.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox75.TabIndex = 147
        Me.CheckBox75.UseVisualStyleBackColor = False
        '
        'CheckBox61
        '
        Me.CheckBox61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox61.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox61.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox61.Location = New System.Drawing.Point(328, 218)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox61.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox61.TabIndex = 131
        Me.CheckBox61.UseVisualStyleBackColor = False
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "السندات"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.Panel5)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        SuperTabLinearGradientColorTable32.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable32.Background = SuperTabLinearGradientColorTable32
        SuperTabPanelColorTable32.Default = SuperTabPanelItemColorTable32
        Me.SuperTabControlPanel2.PanelColor = SuperTabPanelColorTable32
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.AutoScroll = True
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.RadioButton3)
        Me.Panel5.Controls.Add(Me.CheckBox142)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label85)
        Me.Panel5.Controls.Add(Me.CheckBox19)
        Me.Panel5.Controls.Add(Me.CheckBox141)
        Me.Panel5.Controls.Add(Me.CheckBox18)
        Me.Panel5.Controls.Add(Me.Label84)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.CheckBox140)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label83)
        Me.Panel5.Controls.Add(Me.CheckBox20)
        Me.Panel5.Controls.Add(Me.CheckBox139)
        Me.Panel5.Controls.Add(Me.CheckBox17)
        Me.Panel5.Controls.Add(Me.Label82)
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.CheckBox134)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.CheckBox135)
        Me.Panel5.Controls.Add(Me.CheckBox21)
        Me.Panel5.Controls.Add(Me.CheckBox136)
        Me.Panel5.Controls.Add(Me.CheckBox16)
        Me.Panel5.Controls.Add(Me.Label81)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.CheckBox137)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.CheckBox138)
        Me.Panel5.Controls.Add(Me.CheckBox22)
        Me.Panel5.Controls.Add(Me.RadioButton4)
        Me.Panel5.Controls.Add(Me.CheckBox15)
        Me.Panel5.Controls.Add(Me.CheckBox4)
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.CheckBox171)
        Me.Panel5.Controls.Add(Me.CheckBox12)
        Me.Panel5.Controls.Add(Me.CheckBox8)
        Me.Panel5.Controls.Add(Me.CheckBox14)
        Me.Panel5.Controls.Add(Me.Label62)
        Me.Panel5.Controls.Add(Me.CheckBox5)
        Me.Panel5.Controls.Add(Me.CheckBox9)
        Me.Panel5.Controls.Add(Me.CheckBox3)
        Me.Panel5.Controls.Add(Me.CheckBox165)
        Me.Panel5.Controls.Add(Me.CheckBox11)
        Me.Panel5.Controls.Add(Me.CheckBox7)
        Me.Panel5.Controls.Add(Me.CheckBox13)
        Me.Panel5.Controls.Add(Me.CheckBox131)
        Me.Panel5.Controls.Add(Me.CheckBox6)
        Me.Panel5.Controls.Add(Me.CheckBox10)
        Me.Panel5.Location = New System.Drawing.Point(249, 15)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(783, 575)
        Me.Panel5.TabIndex = 163
        '
        'RadioButton3
        '
        Me.RadioButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    End Sub

End Class
