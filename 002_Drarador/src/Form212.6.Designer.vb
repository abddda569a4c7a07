Partial Class Form212
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim SuperTabControlPanel8_SuperTabPanelColorTable As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabControlPanel8_SuperTabPanelColorTable_Default As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabControlPanel5_SuperTabPanelColorTable As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabControlPanel5_SuperTabPanelColorTable_Default As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable2 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabControlPanel3_SuperTabPanelColorTable As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabControlPanel3_SuperTabPanelColorTable_Default As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable3 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        SuperTabLinearGradientColorTable1.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabControlPanel8_SuperTabPanelColorTable_Default.Background = SuperTabLinearGradientColorTable1
        SuperTabControlPanel8_SuperTabPanelColorTable.Default = SuperTabControlPanel8_SuperTabPanelColorTable_Default
        Me.SuperTabControlPanel8.PanelColor = SuperTabControlPanel8_SuperTabPanelColorTable
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.SuperTabItem8
        '
        'RadioButton21
        '
        Me.RadioButton21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton21.Location = New System.Drawing.Point(809, 18)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton21.TabIndex = 589
        Me.RadioButton21.Text = "اخفاء القائمة"
        Me.RadioButton21.UseVisualStyleBackColor = False
        '
        'RadioButton22
        '
        Me.RadioButton22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton22.Checked = True
        Me.RadioButton22.Location = New System.Drawing.Point(915, 18)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton22.TabIndex = 588
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "عرض القائمة"
        Me.RadioButton22.UseVisualStyleBackColor = False
        '
        'SuperTabItem8
        '
        Me.SuperTabItem8.AttachedControl = Me.SuperTabControlPanel8
        Me.SuperTabItem8.GlobalItem = False
        Me.SuperTabItem8.Name = "SuperTabItem8"
        Me.SuperTabItem8.Text = "التقسيط"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.Panel12)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        SuperTabLinearGradientColorTable2.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabControlPanel5_SuperTabPanelColorTable_Default.Background = SuperTabLinearGradientColorTable2
        SuperTabControlPanel5_SuperTabPanelColorTable.Default = SuperTabControlPanel5_SuperTabPanelColorTable_Default
        Me.SuperTabControlPanel5.PanelColor = SuperTabControlPanel5_SuperTabPanelColorTable
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.AutoScroll = True
        Me.Panel12.BackColor = System.Drawing.Color.Transparent
        Me.Panel12.Controls.Add(Me.RadioButton10)
        Me.Panel12.Controls.Add(Me.CheckBox325)
        Me.Panel12.Controls.Add(Me.Panel10)
        Me.Panel12.Controls.Add(Me.Label120)
        Me.Panel12.Controls.Add(Me.Panel1)
        Me.Panel12.Controls.Add(Me.CheckBox326)
        Me.Panel12.Controls.Add(Me.CheckBox184)
        Me.Panel12.Controls.Add(Me.CheckBox327)
        Me.Panel12.Controls.Add(Me.CheckBox183)
        Me.Panel12.Controls.Add(Me.CheckBox328)
        Me.Panel12.Controls.Add(Me.CheckBox182)
        Me.Panel12.Controls.Add(Me.CheckBox329)
        Me.Panel12.Controls.Add(Me.CheckBox181)
        Me.Panel12.Controls.Add(Me.CheckBox301)
        Me.Panel12.Controls.Add(Me.Label70)
        Me.Panel12.Controls.Add(Me.Label119)
        Me.Panel12.Controls.Add(Me.CheckBox180)
        Me.Panel12.Controls.Add(Me.CheckBox305)
        Me.Panel12.Controls.Add(Me.Label96)
        Me.Panel12.Controls.Add(Me.Panel11)
        Me.Panel12.Controls.Add(Me.Label94)
        Me.Panel12.Controls.Add(Me.CheckBox251)
        Me.Panel12.Controls.Add(Me.Label93)
        Me.Panel12.Controls.Add(Me.Label91)
        Me.Panel12.Controls.Add(Me.Label92)
        Me.Panel12.Controls.Add(Me.CheckBox252)
        Me.Panel12.Controls.Add(Me.Label90)
        Me.Panel12.Controls.Add(Me.CheckBox254)
        Me.Panel12.Controls.Add(Me.CheckBox250)
        Me.Panel12.Controls.Add(Me.CheckBox255)
        Me.Panel12.Controls.Add(Me.RadioButton9)
        Me.Panel12.Controls.Add(Me.CheckBox256)
        Me.Panel12.Location = New System.Drawing.Point(150, 12)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(880, 473)
        Me.Panel12.TabIndex = 605
        '
        'RadioButton10
        '
        Me.RadioButton10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton10.Checked = True
        Me.RadioButton10.Location = New System.Drawing.Point(768, 14)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton10.TabIndex = 584
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "عرض القائمة"
        Me.RadioButton10.UseVisualStyleBackColor = False
        '
        'CheckBox325
        '
        Me.CheckBox325.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox325.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox325.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox325.Location = New System.Drawing.Point(158, 136)
        Me.CheckBox325.Name = "CheckBox325"
        Me.CheckBox325.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox325.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox325.TabIndex = 604
        Me.CheckBox325.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.Controls.Add(Me.CheckBox216)
        Me.Panel10.Controls.Add(Me.CheckBox206)
        Me.Panel10.Controls.Add(Me.CheckBox207)
        Me.Panel10.Controls.Add(Me.CheckBox208)
        Me.Panel10.Controls.Add(Me.Label75)
        Me.Panel10.Controls.Add(Me.CheckBox209)
        Me.Panel10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel10.Location = New System.Drawing.Point(79, 243)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(639, 37)
        Me.Panel10.TabIndex = 147
        '
        'CheckBox216
        '
        Me.CheckBox216.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox216.Location = New System.Drawing.Point(79, 7)
        Me.CheckBox216.Name = "CheckBox216"
        Me.CheckBox216.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox216.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox216.TabIndex = 58
        '
        'CheckBox206
        '
        Me.CheckBox206.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox206.Location = New System.Drawing.Point(145, 7)
        Me.CheckBox206.Name = "CheckBox206"
        Me.CheckBox206.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox206.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox206.TabIndex = 57
        '
        'CheckBox207
        '
        Me.CheckBox207.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox207.Location = New System.Drawing.Point(216, 7)
        Me.CheckBox207.Name = "CheckBox207"
        Me.CheckBox207.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox207.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox207.TabIndex = 56
        '
        'CheckBox208
        '
        Me.CheckBox208.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox208.Location = New System.Drawing.Point(284, 7)
        Me.CheckBox208.Name = "CheckBox208"
        Me.CheckBox208.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox208.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox208.TabIndex = 55
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label75.Location = New System.Drawing.Point(479, 9)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label75.Size = New System.Drawing.Size(120, 18)
        Me.Label75.TabIndex = 53
        Me.Label75.Text = "دليل القوالب الصناعية"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox209
        '
        Me.CheckBox209.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox209.Location = New System.Drawing.Point(346, 7)
        Me.CheckBox209.Name = "CheckBox209"
        Me.CheckBox209.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox209.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox209.TabIndex = 54
        '
        'Label120
        '
        Me.Label120.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label120.AutoSize = True
        Me.Label120.BackColor = System.Drawing.Color.Transparent
        Me.Label120.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label120.Location = New System.Drawing.Point(498, 136)
        Me.Label120.Name = "Label120"
        Me.Label120.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label120.Size = New System.Drawing.Size(149, 18)
        Me.Label120.TabIndex = 599
        Me.Label120.Text = "فواتير تصنيع نموذج صناعي"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.CheckBox210)
        Me.Panel1.Controls.Add(Me.CheckBox205)
        Me.Panel1.Controls.Add(Me.CheckBox204)
        Me.Panel1.Controls.Add(Me.Label74)
        Me.Panel1.Controls.Add(Me.CheckBox199)
        Me.Panel1.Controls.Add(Me.CheckBox200)
        Me.Panel1.Controls.Add(Me.CheckBox201)
        Me.Panel1.Controls.Add(Me.CheckBox202)
        Me.Panel1.Controls.Add(Me.CheckBox203)
        Me.Panel1.Controls.Add(Me.Label73)
        Me.Panel1.Controls.Add(Me.CheckBox194)
        Me.Panel1.Controls.Add(Me.CheckBox195)
        Me.Panel1.Controls.Add(Me.CheckBox196)
        Me.Panel1.Controls.Add(Me.CheckBox197)
        Me.Panel1.Controls.Add(Me.CheckBox198)
        Me.Panel1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel1.Location = New System.Drawing.Point(79, 286)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(639, 115)
        Me.Panel1.TabIndex = 570
        '
        'CheckBox210
        '
        Me.CheckBox210.AutoSize = True
        Me.CheckBox210.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox210.Location = New System.Drawing.Point(170, 30)
        Me.CheckBox210.Name = "CheckBox210"
        Me.CheckBox210.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox210.Size = New System.Drawing.Size(192, 22)
        Me.CheckBox210.TabIndex = 507
        Me.CheckBox210.Text = "حصر المستخدم بالفرع الافتراضي"
        '
        'CheckBox205
        '
        Me.CheckBox205.AutoSize = True
        Me.CheckBox205.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox205.Location = New System.Drawing.Point(160, 83)
        Me.CheckBox205.Name = "CheckBox205"
        Me.CheckBox205.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox205.Size = New System.Drawing.Size(202, 22)
        Me.CheckBox205.TabIndex = 58
        Me.CheckBox205.Text = "حصر المستخدم بالمصنع الافتراضي"
        '
        'CheckBox204
        '
        Me.CheckBox204.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox204.Location = New System.Drawing.Point(419, 2)
        Me.CheckBox204.Name = "CheckBox204"
        Me.CheckBox204.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox204.Size = New System.Drawing.Size(16, 29)
        Me.CheckBox204.TabIndex = 506
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label74.Location = New System.Drawing.Point(479, 52)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label74.Size = New System.Drawing.Size(108, 18)
        Me.Label74.TabIndex = 500
        Me.Label74.Text = "فاتورة تصنيع قوالب"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox199
        '
        Me.CheckBox199.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox199.Location = New System.Drawing.Point(79, 55)
        Me.CheckBox199.Name = "CheckBox199"
        Me.CheckBox199.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox199.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox199.TabIndex = 505
        '
        'CheckBox200
        '
        Me.CheckBox200.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox200.Location = New System.Drawing.Point(145, 55)
        Me.CheckBox200.Name = "CheckBox200"
        Me.CheckBox200.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox200.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox200.TabIndex = 504
        '
        'CheckBox201
        '
        Me.CheckBox201.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox201.Location = New System.Drawing.Point(216, 55)
        Me.CheckBox201.Name = "CheckBox201"
        Me.CheckBox201.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox201.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox201.TabIndex = 503
        '
        'CheckBox202
        '
        Me.CheckBox202.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox202.Location = New System.Drawing.Point(284, 54)
        Me.CheckBox202.Name = "CheckBox202"
        Me.CheckBox202.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox202.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox202.TabIndex = 502
        '
        'CheckBox203
        '
        Me.CheckBox203.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox203.Location = New System.Drawing.Point(346, 54)
        Me.CheckBox203.Name = "CheckBox203"
        Me.CheckBox203.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox203.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox203.TabIndex = 501
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label73.Location = New System.Drawing.Point(479, 5)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label73.Size = New System.Drawing.Size(118, 18)
        Me.Label73.TabIndex = 494
        Me.Label73.Text = "فاتورة مبيعات صناعية"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox194
        '
        Me.CheckBox194.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox194.Location = New System.Drawing.Point(79, 3)
        Me.CheckBox194.Name = "CheckBox194"
        Me.CheckBox194.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox194.Size = New System.Drawing.Size(16, 29)
        Me.CheckBox194.TabIndex = 499
        '
        'CheckBox195
        '
        Me.CheckBox195.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox195.Location = New System.Drawing.Point(145, 3)
        Me.CheckBox195.Name = "CheckBox195"
        Me.CheckBox195.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox195.Size = New System.Drawing.Size(16, 29)
        Me.CheckBox195.TabIndex = 498
        '
        'CheckBox196
        '
        Me.CheckBox196.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox196.Location = New System.Drawing.Point(216, 3)
        Me.CheckBox196.Name = "CheckBox196"
        Me.CheckBox196.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox196.Size = New System.Drawing.Size(16, 29)
        Me.CheckBox196.TabIndex = 497
        '
        'CheckBox197
        '
        Me.CheckBox197.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox197.Location = New System.Drawing.Point(284, 2)
        Me.CheckBox197.Name = "CheckBox197"
        Me.CheckBox197.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox197.Size = New System.Drawing.Size(16, 29)
        Me.CheckBox197.TabIndex = 496
        '
        'CheckBox198
        '
        Me.CheckBox198.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox198.Location = New System.Drawing.Point(346, 2)
        Me.CheckBox198.Name = "CheckBox198"
        Me.CheckBox198.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox198.Size = New System.Drawing.Size(16, 29)
        Me.CheckBox198.TabIndex = 495
        '
        'CheckBox326
        '
        Me.CheckBox326.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox326.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox326.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox326.Location = New System.Drawing.Point(224, 136)
        Me.CheckBox326.Name = "CheckBox326"
        Me.CheckBox326.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox326.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox326.TabIndex = 603
        Me.CheckBox326.UseVisualStyleBackColor = False
        '
        'CheckBox184
        '
        Me.CheckBox184.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox184.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox184.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox184.Location = New System.Drawing.Point(425, 167)
        Me.CheckBox184.Name = "CheckBox184"
        Me.CheckBox184.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox184.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox184.TabIndex = 572
        Me.CheckBox184.UseVisualStyleBackColor = False
        '
        'CheckBox327
        '
        Me.CheckBox327.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox327.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox327.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox327.Location = New System.Drawing.Point(295, 136)
        Me.CheckBox327.Name = "CheckBox327"
        Me.CheckBox327.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox327.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox327.TabIndex = 602
        Me.CheckBox327.UseVisualStyleBackColor = False
        '
        'CheckBox183
        '
        Me.CheckBox183.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox183.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox183.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox183.Location = New System.Drawing.Point(363, 167)
        Me.CheckBox183.Name = "CheckBox183"
        Me.CheckBox183.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox183.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox183.TabIndex = 573
        Me.CheckBox183.UseVisualStyleBackColor = False
        '
        'CheckBox328
        '
        Me.CheckBox328.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox328.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox328.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox328.Location = New System.Drawing.Point(363, 136)
        Me.CheckBox328.Name = "CheckBox328"
        Me.CheckBox328.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox328.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox328.TabIndex = 601
        Me.CheckBox328.UseVisualStyleBackColor = False
        '
        'CheckBox182
        '
        Me.CheckBox182.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox182.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox182.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox182.Location = New System.Drawing.Point(295, 167)
        Me.CheckBox182.Name = "CheckBox182"
        Me.CheckBox182.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox182.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox182.TabIndex = 574
        Me.CheckBox182.UseVisualStyleBackColor = False
        '
        'CheckBox329
        '
        Me.CheckBox329.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox329.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox329.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox329.Location = New System.Drawing.Point(425, 136)
        Me.CheckBox329.Name = "CheckBox329"
        Me.CheckBox329.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox329.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox329.TabIndex = 600
        Me.CheckBox329.UseVisualStyleBackColor = False
        '
        'CheckBox181
        '
        Me.CheckBox181.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox181.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox181.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox181.Location = New System.Drawing.Point(224, 167)
        Me.CheckBox181.Name = "CheckBox181"
        Me.CheckBox181.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox181.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox181.TabIndex = 575
        Me.CheckBox181.UseVisualStyleBackColor = False
        '
        'CheckBox301
        '
        Me.CheckBox301.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox301.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox301.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox301.Location = New System.Drawing.Point(158, 197)
        Me.CheckBox301.Name = "CheckBox301"
        Me.CheckBox301.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox301.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox301.TabIndex = 598
        Me.CheckBox301.UseVisualStyleBackColor = False
        '
        'Label70
        '
        Me.Label70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label70.Location = New System.Drawing.Point(498, 167)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label70.Size = New System.Drawing.Size(114, 18)
        Me.Label70.TabIndex = 571
        Me.Label70.Text = "فواتير التصنيع العامة"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label119
        '
        Me.Label119.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label119.AutoSize = True
        Me.Label119.BackColor = System.Drawing.Color.Transparent
        Me.Label119.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label119.Location = New System.Drawing.Point(498, 197)
        Me.Label119.Name = "Label119"
        Me.Label119.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label119.Size = New System.Drawing.Size(115, 18)
        Me.Label119.TabIndex = 593
        Me.Label119.Text = "خطة الانتاج الصناعي"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox180
        '
        Me.CheckBox180.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox180.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox180.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox180.Location = New System.Drawing.Point(158, 167)
        Me.CheckBox180.Name = "CheckBox180"
        Me.CheckBox180.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox180.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox180.TabIndex = 576
        Me.CheckBox180.UseVisualStyleBackColor = False
        '
        'CheckBox305
        '
        Me.CheckBox305.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox305.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox305.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox305.Location = New System.Drawing.Point(425, 197)
        Me.CheckBox305.Name = "CheckBox305"
        Me.CheckBox305.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox305.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox305.TabIndex = 594
        Me.CheckBox305.UseVisualStyleBackColor = False
        '
        'Label96
        '
        Me.Label96.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label96.Location = New System.Drawing.Point(412, 74)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label96.Size = New System.Drawing.Size(43, 18)
        Me.Label96.TabIndex = 577
        Me.Label96.Text = "الدخول"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.Controls.Add(Me.Label76)
        Me.Panel11.Controls.Add(Me.CheckBox214)
        Me.Panel11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel11.Location = New System.Drawing.Point(79, 407)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(639, 37)
        Me.Panel11.TabIndex = 592
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label76.Location = New System.Drawing.Point(463, 10)
        Me.Label76.Name = "Label76"
        Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label76.Size = New System.Drawing.Size(76, 18)
        Me.Label76.TabIndex = 53
        Me.Label76.Text = "أوامر التشغيل"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox214
        '
        Me.CheckBox214.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox214.Location = New System.Drawing.Point(422, 10)
        Me.CheckBox214.Name = "CheckBox214"
        Me.CheckBox214.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox214.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox214.TabIndex = 54
        '
        'Label94
        '
        Me.Label94.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label94.Location = New System.Drawing.Point(348, 74)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label94.Size = New System.Drawing.Size(46, 18)
        Me.Label94.TabIndex = 578
        Me.Label94.Text = "الاضافة"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox251
        '
        Me.CheckBox251.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox251.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox251.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox251.Location = New System.Drawing.Point(158, 108)
        Me.CheckBox251.Name = "CheckBox251"
        Me.CheckBox251.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox251.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox251.TabIndex = 591
        Me.CheckBox251.UseVisualStyleBackColor = False
        '
        'Label93
        '
        Me.Label93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label93.AutoSize = True
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label93.Location = New System.Drawing.Point(212, 74)
        Me.Label93.Name = "Label93"
        Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label93.Size = New System.Drawing.Size(40, 18)
        Me.Label93.TabIndex = 580
        Me.Label93.Text = "الحذف"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label91
        '
        Me.Label91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label91.AutoSize = True
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label91.Location = New System.Drawing.Point(498, 108)
        Me.Label91.Name = "Label91"
        Me.Label91.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label91.Size = New System.Drawing.Size(118, 18)
        Me.Label91.TabIndex = 586
        Me.Label91.Text = "دليل النماذج الصناعية"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label92
        '
        Me.Label92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label92.Location = New System.Drawing.Point(283, 74)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label92.Size = New System.Drawing.Size(41, 18)
        Me.Label92.TabIndex = 579
        Me.Label92.Text = "التعديل"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox252
        '
        Me.CheckBox252.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox252.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox252.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox252.Location = New System.Drawing.Point(224, 108)
        Me.CheckBox252.Name = "CheckBox252"
        Me.CheckBox252.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox252.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox252.TabIndex = 590
        Me.CheckBox252.UseVisualStyleBackColor = False
        '
        'Label90
        '
        Me.Label90.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label90.Location = New System.Drawing.Point(143, 74)
        Me.Label90.Name = "Label90"
        Me.Label90.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label90.Size = New System.Drawing.Size(46, 18)
        Me.Label90.TabIndex = 581
        Me.Label90.Text = "الطباعة"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox254
        '
        Me.CheckBox254.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox254.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox254.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox254.Location = New System.Drawing.Point(295, 108)
        Me.CheckBox254.Name = "CheckBox254"
        Me.CheckBox254.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox254.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox254.TabIndex = 589
        Me.CheckBox254.UseVisualStyleBackColor = False
        '
        'CheckBox250
        '
        Me.CheckBox250.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox250.AutoSize = True
        Me.CheckBox250.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox250.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox250.Location = New System.Drawing.Point(766, 42)
        Me.CheckBox250.Name = "CheckBox250"
        Me.CheckBox250.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox250.Size = New System.Drawing.Size(77, 22)
        Me.CheckBox250.TabIndex = 583
        Me.CheckBox250.Text = "تحديد الكل"
        Me.CheckBox250.UseVisualStyleBackColor = False
        '
        'CheckBox255
        '
        Me.CheckBox255.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox255.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox255.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox255.Location = New System.Drawing.Point(363, 108)
        Me.CheckBox255.Name = "CheckBox255"
        Me.CheckBox255.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox255.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox255.TabIndex = 588
        Me.CheckBox255.UseVisualStyleBackColor = False
        '
        'RadioButton9
        '
        Me.RadioButton9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton9.Location = New System.Drawing.Point(662, 14)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton9.TabIndex = 585
        Me.RadioButton9.Text = "اخفاء القائمة"
        Me.RadioButton9.UseVisualStyleBackColor = False
        '
        'CheckBox256
        '
        Me.CheckBox256.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox256.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox256.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox256.Location = New System.Drawing.Point(425, 108)
        Me.CheckBox256.Name = "CheckBox256"
        Me.CheckBox256.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox256.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox256.TabIndex = 587
        Me.CheckBox256.UseVisualStyleBackColor = False
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "التصنيع"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel7)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        SuperTabLinearGradientColorTable3.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabControlPanel3_SuperTabPanelColorTable_Default.Background = SuperTabLinearGradientColorTable3
        SuperTabControlPanel3_SuperTabPanelColorTable.Default = SuperTabControlPanel3_SuperTabPanelColorTable_Default
        Me.SuperTabControlPanel3.PanelColor = SuperTabControlPanel3_SuperTabPanelColorTable
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.AutoScroll = True
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.RadioButton6)
        Me.Panel7.Controls.Add(Me.CheckBox229)
        Me.Panel7.Controls.Add(Me.CheckBox164)
        Me.Panel7.Controls.Add(Me.Label99)
        Me.Panel7.Controls.Add(Me.CheckBox130)
        Me.Panel7.Controls.Add(Me.CheckBox230)
        Me.Panel7.Controls.Add(Me.CheckBox163)
        Me.Panel7.Controls.Add(Me.CheckBox231)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.CheckBox232)
        Me.Panel7.Controls.Add(Me.CheckBox162)
        Me.Panel7.Controls.Add(Me.CheckBox233)
        Me.Panel7.Controls.Add(Me.CheckBox43)
        Me.Panel7.Controls.Add(Me.CheckBox224)
        Me.Panel7.Controls.Add(Me.CheckBox161)
        Me.Panel7.Controls.Add(Me.Label98)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Controls.Add(Me.CheckBox225)
        Me.Panel7.Controls.Add(Me.Label60)
        Me.Panel7.Controls.Add(Me.CheckBox226)
        Me.Panel7.Controls.Add(Me.CheckBox44)
        Me.Panel7.Controls.Add(Me.CheckBox227)
        Me.Panel7.Controls.Add(Me.CheckBox160)
        Me.Panel7.Controls.Add(Me.CheckBox228)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.CheckBox219)
        Me.Panel7.Controls.Add(Me.CheckBox170)
        Me.Panel7.Controls.Add(Me.Label97)
        Me.Panel7.Controls.Add(Me.CheckBox45)
        Me.Panel7.Controls.Add(Me.CheckBox220)
        Me.Panel7.Controls.Add(Me.CheckBox169)
        Me.Panel7.Controls.Add(Me.CheckBox221)
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Controls.Add(Me.CheckBox222)
        Me.Panel7.Controls.Add(Me.CheckBox168)
        Me.Panel7.Controls.Add(Me.CheckBox223)
        Me.Panel7.Controls.Add(Me.CheckBox46)
        Me.Panel7.Controls.Add(Me.CheckBox212)
        Me.Panel7.Controls.Add(Me.CheckBox167)
        Me.Panel7.Controls.Add(Me.CheckBox213)
        Me.Panel7.Controls.Add(Me.Label13)
        Me.Panel7.Controls.Add(Me.CheckBox215)
        Me.Panel7.Controls.Add(Me.CheckBox166)
        Me.Panel7.Controls.Add(Me.CheckBox217)
        Me.Panel7.Controls.Add(Me.CheckBox47)
        Me.Panel7.Controls.Add(Me.Label89)
        Me.Panel7.Controls.Add(Me.Label61)
        Me.Panel7.Controls.Add(Me.CheckBox218)
        Me.Panel7.Controls.Add(Me.Label12)
        Me.Panel7.Controls.Add(Me.CheckBox155)
        Me.Panel7.Controls.Add(Me.CheckBox179)
        Me.Panel7.Controls.Add(Me.Label88)
        Me.Panel7.Controls.Add(Me.CheckBox23)
        Me.Panel7.Controls.Add(Me.CheckBox149)
        Me.Panel7.Controls.Add(Me.CheckBox178)
        Me.Panel7.Controls.Add(Me.CheckBox150)
        Me.Panel7.Controls.Add(Me.Label33)
        Me.Panel7.Controls.Add(Me.CheckBox151)
        Me.Panel7.Controls.Add(Me.CheckBox177)
        Me.Panel7.Controls.Add(Me.CheckBox152)
        Me.Panel7.Controls.Add(Me.CheckBox24)
        Me.Panel7.Controls.Add(Me.CheckBox153)
        Me.Panel7.Controls.Add(Me.CheckBox176)
        Me.Panel7.Controls.Add(Me.Label87)
        Me.Panel7.Controls.Add(Me.CheckBox25)
        Me.Panel7.Controls.Add(Me.CheckBox143)
        Me.Panel7.Controls.Add(Me.CheckBox175)
        Me.Panel7.Controls.Add(Me.CheckBox144)
        Me.Panel7.Controls.Add(Me.Label30)
        Me.Panel7.Controls.Add(Me.CheckBox145)
        Me.Panel7.Controls.Add(Me.Label69)
        Me.Panel7.Controls.Add(Me.CheckBox146)
        Me.Panel7.Controls.Add(Me.CheckBox26)
        Me.Panel7.Controls.Add(Me.CheckBox147)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.Label86)
        Me.Panel7.Controls.Add(Me.CheckBox27)
        Me.Panel7.Controls.Add(Me.CheckBox148)
        Me.Panel7.Controls.Add(Me.CheckBox42)
        Me.Panel7.Controls.Add(Me.RadioButton5)
        Me.Panel7.Controls.Add(Me.CheckBox28)
        Me.Panel7.Controls.Add(Me.CheckBox41)
        Me.Panel7.Controls.Add(Me.CheckBox211)
        Me.Panel7.Controls.Add(Me.CheckBox29)
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Controls.Add(Me.CheckBox188)
        Me.Panel7.Controls.Add(Me.Label77)
        Me.Panel7.Controls.Add(Me.CheckBox40)
        Me.Panel7.Controls.Add(Me.CheckBox189)
        Me.Panel7.Controls.Add(Me.CheckBox187)
        Me.Panel7.Controls.Add(Me.CheckBox35)
        Me.Panel7.Controls.Add(Me.CheckBox30)
        Me.Panel7.Controls.Add(Me.Label72)
        Me.Panel7.Controls.Add(Me.CheckBox186)
        Me.Panel7.Controls.Add(Me.CheckBox34)
        Me.Panel7.Controls.Add(Me.CheckBox39)
        Me.Panel7.Controls.Add(Me.CheckBox190)
        Me.Panel7.Controls.Add(Me.CheckBox185)
        Me.Panel7.Controls.Add(Me.CheckBox36)
        Me.Panel7.Controls.Add(Me.CheckBox31)
        Me.Panel7.Controls.Add(Me.CheckBox191)
        Me.Panel7.Controls.Add(Me.Label71)
        Me.Panel7.Controls.Add(Me.CheckBox33)
        Me.Panel7.Controls.Add(Me.CheckBox38)
        Me.Panel7.Controls.Add(Me.CheckBox192)
        Me.Panel7.Controls.Add(Me.CheckBox174)
        Me.Panel7.Controls.Add(Me.CheckBox37)
        Me.Panel7.Controls.Add(Me.CheckBox32)
        Me.Panel7.Controls.Add(Me.CheckBox193)
        Me.Panel7.Location = New System.Drawing.Point(217, 15)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(814, 553)
        Me.Panel7.TabIndex = 615
        '
        'RadioButton6
        '
        Me.RadioButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(691, 14)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton6.TabIndex = 572
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "عرض القائمة"
        Me.RadioButton6.UseVisualStyleBackColor = False
        '
        'CheckBox229
        '
        Me.CheckBox229.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox229.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox229.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox229.Location = New System.Drawing.Point(92, 476)
        Me.CheckBox229.Name = "CheckBox229"
        Me.CheckBox229.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox229.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox229.TabIndex = 614
        Me.CheckBox229.UseVisualStyleBackColor = False
        '
        'CheckBox164
        '
        Me.CheckBox164.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox164.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox164.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox164.Location = New System.Drawing.Point(347, 257)
        Me.CheckBox164.Name = "CheckBox164"
        Me.CheckBox164.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox164.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox164.TabIndex = 535
        Me.CheckBox164.UseVisualStyleBackColor = False
        '
        'Label99
        '
        Me.Label99.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label99.Location = New System.Drawing.Point(539, 479)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label99.Size = New System.Drawing.Size(73, 18)
        Me.Label99.TabIndex = 609
        Me.Label99.Text = "فواتير اخراج"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox130
        '
        Me.CheckBox130.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox130.AutoSize = True
        Me.CheckBox130.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox130.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox130.Location = New System.Drawing.Point(707, 42)
        Me.CheckBox130.Name = "CheckBox130"
        Me.CheckBox130.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox130.Size = New System.Drawing.Size(77, 22)
        Me.CheckBox130.TabIndex = 532
        Me.CheckBox130.Text = "تحديد الكل"
        Me.CheckBox130.UseVisualStyleBackColor = False
        '
        'CheckBox230
        '
        Me.CheckBox230.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox230.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox230.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox230.Location = New System.Drawing.Point(154, 476)
        Me.CheckBox230.Name = "CheckBox230"
        Me.CheckBox230.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox230.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox230.TabIndex = 613
        Me.CheckBox230.UseVisualStyleBackColor = False
        '
        'CheckBox163
        '
        Me.CheckBox163.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox163.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox163.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox163.Location = New System.Drawing.Point(347, 165)
        Me.CheckBox163.Name = "CheckBox163"
        Me.CheckBox163.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox163.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox163.TabIndex = 536
        Me.CheckBox163.UseVisualStyleBackColor = False
        '
        'CheckBox231
        '
        Me.CheckBox231.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox231.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox231.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox231.Location = New System.Drawing.Point(218, 476)
        Me.CheckBox231.Name = "CheckBox231"
        Me.CheckBox231.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox231.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox231.TabIndex = 612
        Me.CheckBox231.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label32.Location = New System.Drawing.Point(401, 39)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(43, 18)
        Me.Label32.TabIndex = 502
        Me.Label32.Text = "الدخول"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox232
        '
        Me.CheckBox232.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox232.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox232.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox232.Location = New System.Drawing.Point(281, 476)
        Me.CheckBox232.Name = "CheckBox232"
        Me.CheckBox232.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox232.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox232.TabIndex = 611
        Me.CheckBox232.UseVisualStyleBackColor = False
        '
        'CheckBox162
        '
        Me.CheckBox162.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox162.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox162.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox162.Location = New System.Drawing.Point(347, 93)
        Me.CheckBox162.Name = "CheckBox162"
        Me.CheckBox162.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox162.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox162.TabIndex = 534
        Me.CheckBox162.UseVisualStyleBackColor = False
        '
        'CheckBox233
        '
        Me.CheckBox233.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox233.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox233.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox233.Location = New System.Drawing.Point(414, 476)
        Me.CheckBox233.Name = "CheckBox233"
        Me.CheckBox233.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox233.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox233.TabIndex = 610
        Me.CheckBox233.UseVisualStyleBackColor = False
        '
        'CheckBox43
        '
        Me.CheckBox43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox43.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox43.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox43.Location = New System.Drawing.Point(92, 333)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox43.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox43.TabIndex = 531
        Me.CheckBox43.UseVisualStyleBackColor = False
        '
        'CheckBox224
        '
        Me.CheckBox224.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox224.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox224.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox224.Location = New System.Drawing.Point(92, 452)
        Me.CheckBox224.Name = "CheckBox224"
        Me.CheckBox224.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox224.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox224.TabIndex = 608
        Me.CheckBox224.UseVisualStyleBackColor = False
        '
        'CheckBox161
        '
        Me.CheckBox161.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox161.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox161.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    End Sub

End Class
