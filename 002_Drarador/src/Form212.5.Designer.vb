Partial Class Form212
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form212))
        Dim SuperTabPanelColorTable9 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable13 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable25 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable10 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable14 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable26 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable11 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable15 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable27 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable12 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable16 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable28 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable13 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable17 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable29 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable14 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable18 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable30 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Me.RadioButton11.Text = "اخفاء القائمة"
        Me.RadioButton11.UseVisualStyleBackColor = False
        Me.Label109.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label109.AutoSize = True
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(642, 652)
        Me.Label109.Name = "Label109"
        Me.Label109.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label109.Size = New System.Drawing.Size(140, 18)
        Me.Label109.TabIndex = 723
        Me.Label109.Text = "كشف حساب بطاقة عضوية"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox268
        '
        Me.CheckBox268.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox268.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox268.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox268.Location = New System.Drawing.Point(540, 529)
        Me.CheckBox268.Name = "CheckBox268"
        Me.CheckBox268.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox268.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox268.TabIndex = 717
        Me.CheckBox268.UseVisualStyleBackColor = False
        '
        'CheckBox159
        '
        Me.CheckBox159.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox159.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox159.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox159.Location = New System.Drawing.Point(604, 77)
        Me.CheckBox159.Name = "CheckBox159"
        Me.CheckBox159.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox159.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox159.TabIndex = 690
        Me.CheckBox159.UseVisualStyleBackColor = False
        '
        'CheckBox267
        '
        Me.CheckBox267.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox267.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox267.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox267.Location = New System.Drawing.Point(604, 529)
        Me.CheckBox267.Name = "CheckBox267"
        Me.CheckBox267.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox267.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox267.TabIndex = 714
        Me.CheckBox267.UseVisualStyleBackColor = False
        '
        'CheckBox271
        '
        Me.CheckBox271.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox271.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox271.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox271.Location = New System.Drawing.Point(604, 619)
        Me.CheckBox271.Name = "CheckBox271"
        Me.CheckBox271.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox271.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox271.TabIndex = 719
        Me.CheckBox271.UseVisualStyleBackColor = False
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(160, 75)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(266, 25)
        Me.TextBox4.TabIndex = 694
        '
        'CheckBox158
        '
        Me.CheckBox158.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox158.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox158.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox158.Location = New System.Drawing.Point(540, 77)
        Me.CheckBox158.Name = "CheckBox158"
        Me.CheckBox158.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox158.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox158.TabIndex = 691
        Me.CheckBox158.UseVisualStyleBackColor = False
        '
        'Label108
        '
        Me.Label108.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label108.AutoSize = True
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(642, 622)
        Me.Label108.Name = "Label108"
        Me.Label108.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label108.Size = New System.Drawing.Size(195, 18)
        Me.Label108.TabIndex = 718
        Me.Label108.Text = "تقرير مراجعة سندات القبض للمندوبين"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox272
        '
        Me.CheckBox272.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox272.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox272.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox272.Location = New System.Drawing.Point(540, 619)
        Me.CheckBox272.Name = "CheckBox272"
        Me.CheckBox272.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox272.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox272.TabIndex = 722
        Me.CheckBox272.UseVisualStyleBackColor = False
        '
        'CheckBox132
        '
        Me.CheckBox132.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox132.AutoSize = True
        Me.CheckBox132.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox132.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox132.Location = New System.Drawing.Point(781, 41)
        Me.CheckBox132.Name = "CheckBox132"
        Me.CheckBox132.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox132.Size = New System.Drawing.Size(77, 22)
        Me.CheckBox132.TabIndex = 688
        Me.CheckBox132.Text = "تحديد الكل"
        Me.CheckBox132.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(642, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(113, 18)
        Me.Label11.TabIndex = 689
        Me.Label11.Text = "تقرير يومية الصندوق"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox274
        '
        Me.CheckBox274.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox274.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox274.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox274.Location = New System.Drawing.Point(604, 619)
        Me.CheckBox274.Name = "CheckBox274"
        Me.CheckBox274.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox274.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox274.TabIndex = 721
        Me.CheckBox274.UseVisualStyleBackColor = False
        '
        'CheckBox273
        '
        Me.CheckBox273.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox273.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox273.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox273.Location = New System.Drawing.Point(540, 619)
        Me.CheckBox273.Name = "CheckBox273"
        Me.CheckBox273.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox273.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox273.TabIndex = 720
        Me.CheckBox273.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.Enabled = False
        Me.Label17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.Location = New System.Drawing.Point(118, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(32, 32)
        Me.Label17.TabIndex = 695
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "تقارير " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "مالية"
        '
        'SuperTabControlPanel14
        '
        Me.SuperTabControlPanel14.Controls.Add(Me.Panel15)
        Me.SuperTabControlPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel14.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel14.Name = "SuperTabControlPanel14"
        SuperTabLinearGradientColorTable25.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable13.Background = SuperTabLinearGradientColorTable25
        SuperTabPanelColorTable9.Default = SuperTabPanelItemColorTable13
        Me.SuperTabControlPanel14.PanelColor = SuperTabPanelColorTable9
        Me.SuperTabControlPanel14.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel14.TabIndex = 0
        Me.SuperTabControlPanel14.TabItem = Me.SuperTabItem14
        '
        'Panel15
        '
        Me.Panel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel15.AutoScroll = True
        Me.Panel15.BackColor = System.Drawing.Color.Transparent
        Me.Panel15.Controls.Add(Me.RadioButton30)
        Me.Panel15.Controls.Add(Me.Label135)
        Me.Panel15.Controls.Add(Me.Label134)
        Me.Panel15.Controls.Add(Me.CheckBox320)
        Me.Panel15.Controls.Add(Me.CheckBox319)
        Me.Panel15.Controls.Add(Me.CheckBox321)
        Me.Panel15.Controls.Add(Me.Label133)
        Me.Panel15.Controls.Add(Me.CheckBox322)
        Me.Panel15.Controls.Add(Me.CheckBox318)
        Me.Panel15.Controls.Add(Me.CheckBox323)
        Me.Panel15.Controls.Add(Me.Label132)
        Me.Panel15.Controls.Add(Me.CheckBox324)
        Me.Panel15.Controls.Add(Me.CheckBox317)
        Me.Panel15.Controls.Add(Me.RadioButton29)
        Me.Panel15.Controls.Add(Me.Label131)
        Me.Panel15.Controls.Add(Me.CheckBox316)
        Me.Panel15.Controls.Add(Me.CheckBox314)
        Me.Panel15.Controls.Add(Me.CheckBox315)
        Me.Panel15.Controls.Add(Me.Label129)
        Me.Panel15.Controls.Add(Me.Label130)
        Me.Panel15.Location = New System.Drawing.Point(325, 16)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(703, 219)
        Me.Panel15.TabIndex = 596
        '
        'RadioButton30
        '
        Me.RadioButton30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton30.Checked = True
        Me.RadioButton30.Location = New System.Drawing.Point(591, 17)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton30.TabIndex = 588
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Text = "عرض القائمة"
        Me.RadioButton30.UseVisualStyleBackColor = False
        '
        'Label135
        '
        Me.Label135.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label135.AutoSize = True
        Me.Label135.BackColor = System.Drawing.Color.Transparent
        Me.Label135.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label135.Location = New System.Drawing.Point(428, 139)
        Me.Label135.Name = "Label135"
        Me.Label135.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label135.Size = New System.Drawing.Size(99, 18)
        Me.Label135.TabIndex = 590
        Me.Label135.Text = "ادارة خدمة العملاء"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label134
        '
        Me.Label134.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label134.AutoSize = True
        Me.Label134.BackColor = System.Drawing.Color.Transparent
        Me.Label134.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label134.Location = New System.Drawing.Point(219, 74)
        Me.Label134.Name = "Label134"
        Me.Label134.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label134.Size = New System.Drawing.Size(41, 18)
        Me.Label134.TabIndex = 579
        Me.Label134.Text = "التعديل"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox320
        '
        Me.CheckBox320.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox320.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox320.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox320.Location = New System.Drawing.Point(95, 139)
        Me.CheckBox320.Name = "CheckBox320"
        Me.CheckBox320.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox320.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox320.TabIndex = 595
        Me.CheckBox320.UseVisualStyleBackColor = False
        '
        'CheckBox319
        '
        Me.CheckBox319.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox319.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox319.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox319.Location = New System.Drawing.Point(370, 109)
        Me.CheckBox319.Name = "CheckBox319"
        Me.CheckBox319.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox319.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox319.TabIndex = 582
        Me.CheckBox319.UseVisualStyleBackColor = False
        '
        'CheckBox321
        '
        Me.CheckBox321.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox321.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox321.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox321.Location = New System.Drawing.Point(165, 139)
        Me.CheckBox321.Name = "CheckBox321"
        Me.CheckBox321.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox321.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox321.TabIndex = 594
        Me.CheckBox321.UseVisualStyleBackColor = False
        '
        'Label133
        '
        Me.Label133.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label133.AutoSize = True
        Me.Label133.BackColor = System.Drawing.Color.Transparent
        Me.Label133.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label133.Location = New System.Drawing.Point(153, 74)
        Me.Label133.Name = "Label133"
        Me.Label133.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label133.Size = New System.Drawing.Size(40, 18)
        Me.Label133.TabIndex = 580
        Me.Label133.Text = "الحذف"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox322
        '
        Me.CheckBox322.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox322.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox322.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox322.Location = New System.Drawing.Point(231, 139)
        Me.CheckBox322.Name = "CheckBox322"
        Me.CheckBox322.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox322.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox322.TabIndex = 593
        Me.CheckBox322.UseVisualStyleBackColor = False
        '
        'CheckBox318
        '
        Me.CheckBox318.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox318.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox318.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox318.Location = New System.Drawing.Point(297, 109)
        Me.CheckBox318.Name = "CheckBox318"
        Me.CheckBox318.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox318.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox318.TabIndex = 583
        Me.CheckBox318.UseVisualStyleBackColor = False
        '
        'CheckBox323
        '
        Me.CheckBox323.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox323.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox323.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox323.Location = New System.Drawing.Point(297, 139)
        Me.CheckBox323.Name = "CheckBox323"
        Me.CheckBox323.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox323.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox323.TabIndex = 592
        Me.CheckBox323.UseVisualStyleBackColor = False
        '
        'Label132
        '
        Me.Label132.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label132.AutoSize = True
        Me.Label132.BackColor = System.Drawing.Color.Transparent
        Me.Label132.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label132.Location = New System.Drawing.Point(80, 74)
        Me.Label132.Name = "Label132"
        Me.Label132.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label132.Size = New System.Drawing.Size(46, 18)
        Me.Label132.TabIndex = 581
        Me.Label132.Text = "الطباعة"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox324
        '
        Me.CheckBox324.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox324.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox324.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox324.Location = New System.Drawing.Point(370, 139)
        Me.CheckBox324.Name = "CheckBox324"
        Me.CheckBox324.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox324.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox324.TabIndex = 591
        Me.CheckBox324.UseVisualStyleBackColor = False
        '
        'CheckBox317
        '
        Me.CheckBox317.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox317.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox317.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox317.Location = New System.Drawing.Point(231, 109)
        Me.CheckBox317.Name = "CheckBox317"
        Me.CheckBox317.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox317.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox317.TabIndex = 584
        Me.CheckBox317.UseVisualStyleBackColor = False
        '
        'RadioButton29
        '
        Me.RadioButton29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton29.Location = New System.Drawing.Point(485, 17)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton29.TabIndex = 589
        Me.RadioButton29.Text = "اخفاء القائمة"
        Me.RadioButton29.UseVisualStyleBackColor = False
        '
        'Label131
        '
        Me.Label131.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label131.AutoSize = True
        Me.Label131.BackColor = System.Drawing.Color.Transparent
        Me.Label131.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label131.Location = New System.Drawing.Point(282, 74)
        Me.Label131.Name = "Label131"
        Me.Label131.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label131.Size = New System.Drawing.Size(46, 18)
        Me.Label131.TabIndex = 578
        Me.Label131.Text = "الاضافة"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox316
        '
        Me.CheckBox316.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox316.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox316.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox316.Location = New System.Drawing.Point(165, 109)
        Me.CheckBox316.Name = "CheckBox316"
        Me.CheckBox316.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox316.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox316.TabIndex = 585
        Me.CheckBox316.UseVisualStyleBackColor = False
        '
        'CheckBox314
        '
        Me.CheckBox314.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox314.AutoSize = True
        Me.CheckBox314.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox314.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox314.Location = New System.Drawing.Point(607, 45)
        Me.CheckBox314.Name = "CheckBox314"
        Me.CheckBox314.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox314.Size = New System.Drawing.Size(77, 22)
        Me.CheckBox314.TabIndex = 587
        Me.CheckBox314.Text = "تحديد الكل"
        Me.CheckBox314.UseVisualStyleBackColor = False
        '
        'CheckBox315
        '
        Me.CheckBox315.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox315.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox315.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox315.Location = New System.Drawing.Point(95, 109)
        Me.CheckBox315.Name = "CheckBox315"
        Me.CheckBox315.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox315.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox315.TabIndex = 586
        Me.CheckBox315.UseVisualStyleBackColor = False
        '
        'Label129
        '
        Me.Label129.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label129.AutoSize = True
        Me.Label129.BackColor = System.Drawing.Color.Transparent
        Me.Label129.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label129.Location = New System.Drawing.Point(357, 74)
        Me.Label129.Name = "Label129"
        Me.Label129.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label129.Size = New System.Drawing.Size(43, 18)
        Me.Label129.TabIndex = 577
        Me.Label129.Text = "الدخول"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label130
        '
        Me.Label130.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label130.AutoSize = True
        Me.Label130.BackColor = System.Drawing.Color.Transparent
        Me.Label130.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label130.Location = New System.Drawing.Point(428, 109)
        Me.Label130.Name = "Label130"
        Me.Label130.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label130.Size = New System.Drawing.Size(117, 18)
        Me.Label130.TabIndex = 576
        Me.Label130.Text = "ادارة شؤون الموظفين"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SuperTabItem14
        '
        Me.SuperTabItem14.AttachedControl = Me.SuperTabControlPanel14
        Me.SuperTabItem14.GlobalItem = False
        Me.SuperTabItem14.Name = "SuperTabItem14"
        Me.SuperTabItem14.Text = "ادارة"
        '
        'SuperTabControlPanel13
        '
        Me.SuperTabControlPanel13.Controls.Add(Me.Panel14)
        Me.SuperTabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel13.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel13.Name = "SuperTabControlPanel13"
        SuperTabLinearGradientColorTable26.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable14.Background = SuperTabLinearGradientColorTable26
        SuperTabPanelColorTable10.Default = SuperTabPanelItemColorTable14
        Me.SuperTabControlPanel13.PanelColor = SuperTabPanelColorTable10
        Me.SuperTabControlPanel13.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel13.TabIndex = 0
        Me.SuperTabControlPanel13.TabItem = Me.SuperTabItem13
        '
        'Panel14
        '
        Me.Panel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel14.AutoScroll = True
        Me.Panel14.BackColor = System.Drawing.Color.Transparent
        Me.Panel14.Controls.Add(Me.RadioButton18)
        Me.Panel14.Controls.Add(Me.CheckBox110)
        Me.Panel14.Controls.Add(Me.CheckBox156)
        Me.Panel14.Controls.Add(Me.CheckBox99)
        Me.Panel14.Controls.Add(Me.CheckBox2)
        Me.Panel14.Controls.Add(Me.CheckBox303)
        Me.Panel14.Controls.Add(Me.CheckBox1)
        Me.Panel14.Controls.Add(Me.CheckBox302)
        Me.Panel14.Controls.Add(Me.RadioButton17)
        Me.Panel14.Controls.Add(Me.CheckBox300)
        Me.Panel14.Controls.Add(Me.CheckBox299)
        Me.Panel14.Location = New System.Drawing.Point(349, 17)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(679, 407)
        Me.Panel14.TabIndex = 594
        '
        'RadioButton18
        '
        Me.RadioButton18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton18.Checked = True
        Me.RadioButton18.Location = New System.Drawing.Point(566, 14)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton18.TabIndex = 586
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "عرض القائمة"
        Me.RadioButton18.UseVisualStyleBackColor = False
        '
        'CheckBox110
        '
        Me.CheckBox110.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox110.AutoSize = True
        Me.CheckBox110.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox110.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox110.ForeColor = System.Drawing.Color.Black
        Me.CheckBox110.Location = New System.Drawing.Point(158, 313)
        Me.CheckBox110.Name = "CheckBox110"
        Me.CheckBox110.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox110.Size = New System.Drawing.Size(294, 22)
        Me.CheckBox110.TabIndex = 593
        Me.CheckBox110.Text = "السماح للمستخدم بالدخول إلى سجل نشاط المستخدمين"
        Me.CheckBox110.UseVisualStyleBackColor = False
        '
        'CheckBox156
        '
        Me.CheckBox156.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox156.AutoSize = True
        Me.CheckBox156.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox156.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox156.ForeColor = System.Drawing.Color.Black
        Me.CheckBox156.Location = New System.Drawing.Point(214, 235)
        Me.CheckBox156.Name = "CheckBox156"
        Me.CheckBox156.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox156.Size = New System.Drawing.Size(238, 22)
        Me.CheckBox156.TabIndex = 508
        Me.CheckBox156.Text = "السماح للمستخدم بالدخول إلى لوحة التحكم"
        Me.CheckBox156.UseVisualStyleBackColor = False
        '
        'CheckBox99
        '
        Me.CheckBox99.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox99.AutoSize = True
        Me.CheckBox99.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox99.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox99.ForeColor = System.Drawing.Color.Black
        Me.CheckBox99.Location = New System.Drawing.Point(290, 352)
        Me.CheckBox99.Name = "CheckBox99"
        Me.CheckBox99.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox99.Size = New System.Drawing.Size(162, 22)
        Me.CheckBox99.TabIndex = 592
        Me.CheckBox99.Text = "استخدام الحسابات المفضلة"
        Me.CheckBox99.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(187, 274)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox2.Size = New System.Drawing.Size(265, 22)
        Me.CheckBox2.TabIndex = 507
        Me.CheckBox2.Text = "السماح للمستخدم بالدخول إلى إدارة المستخدمين"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox303
        '
        Me.CheckBox303.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox303.AutoSize = True
        Me.CheckBox303.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox303.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox303.ForeColor = System.Drawing.Color.Black
        Me.CheckBox303.Location = New System.Drawing.Point(326, 196)
        Me.CheckBox303.Name = "CheckBox303"
        Me.CheckBox303.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox303.Size = New System.Drawing.Size(126, 22)
        Me.CheckBox303.TabIndex = 591
        Me.CheckBox303.Text = "تحديث اسعار عملات"
        Me.CheckBox303.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(257, 118)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox1.Size = New System.Drawing.Size(195, 22)
        Me.CheckBox1.TabIndex = 506
        Me.CheckBox1.Text = "السماح للمستخدم بتغيير كلمة السر"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox302
        '
        Me.CheckBox302.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox302.AutoSize = True
        Me.CheckBox302.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox302.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox302.Location = New System.Drawing.Point(582, 42)
        Me.CheckBox302.Name = "CheckBox302"
        Me.CheckBox302.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox302.Size = New System.Drawing.Size(77, 22)
        Me.CheckBox302.TabIndex = 590
        Me.CheckBox302.Text = "تحديد الكل"
        Me.CheckBox302.UseVisualStyleBackColor = False
        '
        'RadioButton17
        '
        Me.RadioButton17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton17.Location = New System.Drawing.Point(460, 14)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton17.TabIndex = 587
        Me.RadioButton17.Text = "اخفاء القائمة"
        Me.RadioButton17.UseVisualStyleBackColor = False
        '
        'CheckBox300
        '
        Me.CheckBox300.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox300.AutoSize = True
        Me.CheckBox300.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox300.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox300.ForeColor = System.Drawing.Color.Black
        Me.CheckBox300.Location = New System.Drawing.Point(359, 157)
        Me.CheckBox300.Name = "CheckBox300"
        Me.CheckBox300.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox300.Size = New System.Drawing.Size(93, 22)
        Me.CheckBox300.TabIndex = 589
        Me.CheckBox300.Text = "تعريف عملات"
        Me.CheckBox300.UseVisualStyleBackColor = False
        '
        'CheckBox299
        '
        Me.CheckBox299.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox299.AutoSize = True
        Me.CheckBox299.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox299.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox299.ForeColor = System.Drawing.Color.Black
        Me.CheckBox299.Location = New System.Drawing.Point(253, 79)
        Me.CheckBox299.Name = "CheckBox299"
        Me.CheckBox299.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox299.Size = New System.Drawing.Size(199, 22)
        Me.CheckBox299.TabIndex = 588
        Me.CheckBox299.Text = "السماح للمستخدم بتغير اسم الشركة"
        Me.CheckBox299.UseVisualStyleBackColor = False
        '
        'SuperTabItem13
        '
        Me.SuperTabItem13.AttachedControl = Me.SuperTabControlPanel13
        Me.SuperTabItem13.GlobalItem = False
        Me.SuperTabItem13.Name = "SuperTabItem13"
        Me.SuperTabItem13.Text = "الخيارات"
        '
        'SuperTabControlPanel12
        '
        Me.SuperTabControlPanel12.Controls.Add(Me.Panel13)
        Me.SuperTabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel12.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel12.Name = "SuperTabControlPanel12"
        SuperTabLinearGradientColorTable27.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable15.Background = SuperTabLinearGradientColorTable27
        SuperTabPanelColorTable11.Default = SuperTabPanelItemColorTable15
        Me.SuperTabControlPanel12.PanelColor = SuperTabPanelColorTable11
        Me.SuperTabControlPanel12.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel12.TabIndex = 0
        Me.SuperTabControlPanel12.TabItem = Me.SuperTabItem12
        '
        'Panel13
        '
        Me.Panel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel13.AutoScroll = True
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.Controls.Add(Me.RadioButton16)
        Me.Panel13.Controls.Add(Me.RadioButton15)
        Me.Panel13.Controls.Add(Me.Label65)
        Me.Panel13.Controls.Add(Me.CheckBox114)
        Me.Panel13.Controls.Add(Me.CheckBox133)
        Me.Panel13.Controls.Add(Me.CheckBox115)
        Me.Panel13.Controls.Add(Me.Label68)
        Me.Panel13.Controls.Add(Me.Label66)
        Me.Panel13.Controls.Add(Me.CheckBox112)
        Me.Panel13.Controls.Add(Me.Label64)
        Me.Panel13.Controls.Add(Me.CheckBox117)
        Me.Panel13.Controls.Add(Me.CheckBox113)
        Me.Panel13.Controls.Add(Me.Label67)
        Me.Panel13.Controls.Add(Me.CheckBox116)
        Me.Panel13.Location = New System.Drawing.Point(318, 13)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(708, 375)
        Me.Panel13.TabIndex = 703
        '
        'RadioButton16
        '
        Me.RadioButton16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton16.Checked = True
        Me.RadioButton16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton16.Location = New System.Drawing.Point(597, 13)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton16.TabIndex = 701
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "عرض القائمة"
        Me.RadioButton16.UseVisualStyleBackColor = False
        '
        'RadioButton15
        '
        Me.RadioButton15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton15.Location = New System.Drawing.Point(491, 13)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton15.TabIndex = 702
        Me.RadioButton15.Text = "اخفاء القائمة"
        Me.RadioButton15.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label65.Location = New System.Drawing.Point(363, 242)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label65.Size = New System.Drawing.Size(106, 18)
        Me.Label65.TabIndex = 148
        Me.Label65.Text = "تقرير أرباح وخسائر"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox114
        '
        Me.CheckBox114.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox114.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox114.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox114.Location = New System.Drawing.Point(204, 251)
        Me.CheckBox114.Name = "CheckBox114"
        Me.CheckBox114.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox114.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox114.TabIndex = 154
        Me.CheckBox114.UseVisualStyleBackColor = False
        '
        'CheckBox133
        '
        Me.CheckBox133.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox133.AutoSize = True
        Me.CheckBox133.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox133.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox133.Location = New System.Drawing.Point(613, 41)
        Me.CheckBox133.Name = "CheckBox133"
        Me.CheckBox133.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox133.Size = New System.Drawing.Size(77, 22)
        Me.CheckBox133.TabIndex = 157
        Me.CheckBox133.Text = "تحديد الكل"
        Me.CheckBox133.UseVisualStyleBackColor = False
        '
        'CheckBox115
        '
        Me.CheckBox115.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox115.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox115.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox115.Location = New System.Drawing.Point(288, 251)
        Me.CheckBox115.Name = "CheckBox115"
        Me.CheckBox115.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox115.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox115.TabIndex = 153
        Me.CheckBox115.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label68.Location = New System.Drawing.Point(185, 163)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label68.Size = New System.Drawing.Size(46, 18)
        Me.Label68.TabIndex = 147
        Me.Label68.Text = "الطباعة"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label66.Location = New System.Drawing.Point(363, 290)
        Me.Label66.Name = "Label66"
        Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label66.Size = New System.Drawing.Size(70, 18)
        Me.Label66.TabIndex = 149
        Me.Label66.Text = "تقرير متاجرة"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox112
        '
        Me.CheckBox112.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox112.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox112.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox112.Location = New System.Drawing.Point(204, 299)
        Me.CheckBox112.Name = "CheckBox112"
        Me.CheckBox112.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox112.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox112.TabIndex = 156
        Me.CheckBox112.UseVisualStyleBackColor = False
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label64.Location = New System.Drawing.Point(363, 198)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label64.Size = New System.Drawing.Size(71, 18)
        Me.Label64.TabIndex = 150
        Me.Label64.Text = "تقرير ميزانية"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox117
        '
        Me.CheckBox117.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox117.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox117.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox117.Location = New System.Drawing.Point(288, 203)
        Me.CheckBox117.Name = "CheckBox117"
        Me.CheckBox117.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox117.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox117.TabIndex = 151
        Me.CheckBox117.UseVisualStyleBackColor = False
        '
        'CheckBox113
        '
        Me.CheckBox113.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox113.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox113.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox113.Location = New System.Drawing.Point(288, 299)
        Me.CheckBox113.Name = "CheckBox113"
        Me.CheckBox113.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox113.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox113.TabIndex = 155
        Me.CheckBox113.UseVisualStyleBackColor = False
        '
        'Label67
        '
        Me.Label67.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label67.Location = New System.Drawing.Point(269, 163)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label67.Size = New System.Drawing.Size(43, 18)
        Me.Label67.TabIndex = 146
        Me.Label67.Text = "الدخول"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox116
        '
        Me.CheckBox116.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox116.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox116.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox116.Location = New System.Drawing.Point(204, 203)
        Me.CheckBox116.Name = "CheckBox116"
        Me.CheckBox116.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox116.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox116.TabIndex = 152
        Me.CheckBox116.UseVisualStyleBackColor = False
        '
        'SuperTabItem12
        '
        Me.SuperTabItem12.AttachedControl = Me.SuperTabControlPanel12
        Me.SuperTabItem12.GlobalItem = False
        Me.SuperTabItem12.Name = "SuperTabItem12"
        Me.SuperTabItem12.Text = "التقارير" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " الختامية"
        '
        'SuperTabControlPanel11
        '
        Me.SuperTabControlPanel11.Controls.Add(Me.RadioButton25)
        Me.SuperTabControlPanel11.Controls.Add(Me.RadioButton26)
        Me.SuperTabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel11.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel11.Name = "SuperTabControlPanel11"
        SuperTabLinearGradientColorTable28.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable16.Background = SuperTabLinearGradientColorTable28
        SuperTabPanelColorTable12.Default = SuperTabPanelItemColorTable16
        Me.SuperTabControlPanel11.PanelColor = SuperTabPanelColorTable12
        Me.SuperTabControlPanel11.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel11.TabIndex = 0
        Me.SuperTabControlPanel11.TabItem = Me.SuperTabItem11
        '
        'RadioButton25
        '
        Me.RadioButton25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton25.Location = New System.Drawing.Point(794, 15)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton25.TabIndex = 589
        Me.RadioButton25.Text = "اخفاء القائمة"
        Me.RadioButton25.UseVisualStyleBackColor = False
        '
        'RadioButton26
        '
        Me.RadioButton26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton26.Checked = True
        Me.RadioButton26.Location = New System.Drawing.Point(900, 15)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton26.TabIndex = 588
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.Text = "عرض القائمة"
        Me.RadioButton26.UseVisualStyleBackColor = False
        '
        'SuperTabItem11
        '
        Me.SuperTabItem11.AttachedControl = Me.SuperTabControlPanel11
        Me.SuperTabItem11.GlobalItem = False
        Me.SuperTabItem11.Name = "SuperTabItem11"
        Me.SuperTabItem11.Text = "الاصول " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "الثابتة"
        '
        'SuperTabControlPanel10
        '
        Me.SuperTabControlPanel10.Controls.Add(Me.RadioButton23)
        Me.SuperTabControlPanel10.Controls.Add(Me.RadioButton24)
        Me.SuperTabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel10.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel10.Name = "SuperTabControlPanel10"
        SuperTabLinearGradientColorTable29.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable17.Background = SuperTabLinearGradientColorTable29
        SuperTabPanelColorTable13.Default = SuperTabPanelItemColorTable17
        Me.SuperTabControlPanel10.PanelColor = SuperTabPanelColorTable13
        Me.SuperTabControlPanel10.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel10.TabIndex = 0
        Me.SuperTabControlPanel10.TabItem = Me.SuperTabItem10
        '
        'RadioButton23
        '
        Me.RadioButton23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton23.Location = New System.Drawing.Point(784, 16)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton23.TabIndex = 589
        Me.RadioButton23.Text = "اخفاء القائمة"
        Me.RadioButton23.UseVisualStyleBackColor = False
        '
        'RadioButton24
        '
        Me.RadioButton24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton24.Checked = True
        Me.RadioButton24.Location = New System.Drawing.Point(890, 16)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton24.TabIndex = 588
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Text = "عرض القائمة"
        Me.RadioButton24.UseVisualStyleBackColor = False
        '
        'SuperTabItem10
        '
        Me.SuperTabItem10.AttachedControl = Me.SuperTabControlPanel10
        Me.SuperTabItem10.GlobalItem = False
        Me.SuperTabItem10.Name = "SuperTabItem10"
        Me.SuperTabItem10.Text = "السيارات"
        '
        'SuperTabControlPanel9
        '
        Me.SuperTabControlPanel9.Controls.Add(Me.RadioButton19)
        Me.SuperTabControlPanel9.Controls.Add(Me.RadioButton20)
        Me.SuperTabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel9.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel9.Name = "SuperTabControlPanel9"
        SuperTabLinearGradientColorTable30.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable18.Background = SuperTabLinearGradientColorTable30
        SuperTabPanelColorTable14.Default = SuperTabPanelItemColorTable18
        Me.SuperTabControlPanel9.PanelColor = SuperTabPanelColorTable14
        Me.SuperTabControlPanel9.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel9.TabIndex = 0
        Me.SuperTabControlPanel9.TabItem = Me.SuperTabItem9
        '
        'RadioButton19
        '
        Me.RadioButton19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton19.Location = New System.Drawing.Point(786, 14)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton19.TabIndex = 589
        Me.RadioButton19.Text = "اخفاء القائمة"
        Me.RadioButton19.UseVisualStyleBackColor = False
        '
        'RadioButton20
        '
        Me.RadioButton20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton20.Checked = True
        Me.RadioButton20.Location = New System.Drawing.Point(892, 14)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton20.TabIndex = 588
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "عرض القائمة"
        Me.RadioButton20.UseVisualStyleBackColor = False
        '
        'SuperTabItem9
        '
        Me.SuperTabItem9.AttachedControl = Me.SuperTabControlPanel9
        Me.SuperTabItem9.GlobalItem = False
        Me.SuperTabItem9.Name = "SuperTabItem9"
        Me.SuperTabItem9.Text = "العقارات"
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.RadioButton21)
        Me.SuperTabControlPanel8.Controls.Add(Me.RadioButton22)
    End Sub

End Class
