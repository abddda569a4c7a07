Partial Class Form212
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim SuperTabPanelColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Me.CheckBox172.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox172.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox172.Location = New System.Drawing.Point(393, 679)
        Me.CheckBox172.Name = "CheckBox172"
        Me.CheckBox172.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox172.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox172.TabIndex = 189
        Me.CheckBox172.UseVisualStyleBackColor = False
        '
        'Label122
        '
        Me.Label122.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label122.AutoSize = True
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label122.Location = New System.Drawing.Point(-1280, 35)
        Me.Label122.Name = "Label122"
        Me.Label122.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label122.Size = New System.Drawing.Size(55, 18)
        Me.Label122.TabIndex = 747
        Me.Label122.Text = "المستودع"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox154
        '
        Me.CheckBox154.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox154.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox154.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox154.Location = New System.Drawing.Point(-1544, 57)
        Me.CheckBox154.Name = "CheckBox154"
        Me.CheckBox154.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox154.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox154.TabIndex = 746
        Me.CheckBox154.UseVisualStyleBackColor = False
        '
        'Label121
        '
        Me.Label121.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label121.AutoSize = True
        Me.Label121.BackColor = System.Drawing.Color.Transparent
        Me.Label121.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label121.Location = New System.Drawing.Point(-1573, 34)
        Me.Label121.Name = "Label121"
        Me.Label121.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label121.Size = New System.Drawing.Size(74, 18)
        Me.Label121.TabIndex = 745
        Me.Label121.Text = "عرض التكلفة"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SuperTabItem7
        '
        Me.SuperTabItem7.AttachedControl = Me.SuperTabControlPanel7
        Me.SuperTabItem7.GlobalItem = False
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Text = "تقارير " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "المواد"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.AutoScroll = True
        Me.SuperTabControlPanel6.AutoSize = True
        Me.SuperTabControlPanel6.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 59)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        SuperTabLinearGradientColorTable1.Colors = New System.Drawing.Color() {System.Drawing.Color.LightYellow}
        SuperTabPanelItemColorTable1.Background = SuperTabLinearGradientColorTable1
        SuperTabPanelColorTable1.Default = SuperTabPanelItemColorTable1
        Me.SuperTabControlPanel6.PanelColor = SuperTabPanelColorTable1
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1044, 498)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem6
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1044, 498)
        Me.Panel4.TabIndex = 745
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.AutoScroll = True
        Me.Panel8.Controls.Add(Me.RadioButton12)
        Me.Panel8.Controls.Add(Me.CheckBox313)
        Me.Panel8.Controls.Add(Me.ListBox2)
        Me.Panel8.Controls.Add(Me.CheckBox287)
        Me.Panel8.Controls.Add(Me.Label39)
        Me.Panel8.Controls.Add(Me.CheckBox306)
        Me.Panel8.Controls.Add(Me.CheckBox111)
        Me.Panel8.Controls.Add(Me.CheckBox288)
        Me.Panel8.Controls.Add(Me.CheckBox98)
        Me.Panel8.Controls.Add(Me.CheckBox97)
        Me.Panel8.Controls.Add(Me.CheckBox289)
        Me.Panel8.Controls.Add(Me.Label59)
        Me.Panel8.Controls.Add(Me.Panel2)
        Me.Panel8.Controls.Add(Me.Label40)
        Me.Panel8.Controls.Add(Me.CheckBox290)
        Me.Panel8.Controls.Add(Me.Label56)
        Me.Panel8.Controls.Add(Me.Label52)
        Me.Panel8.Controls.Add(Me.CheckBox94)
        Me.Panel8.Controls.Add(Me.Label112)
        Me.Panel8.Controls.Add(Me.Label57)
        Me.Panel8.Controls.Add(Me.Label53)
        Me.Panel8.Controls.Add(Me.CheckBox96)
        Me.Panel8.Controls.Add(Me.CheckBox283)
        Me.Panel8.Controls.Add(Me.CheckBox102)
        Me.Panel8.Controls.Add(Me.Label55)
        Me.Panel8.Controls.Add(Me.CheckBox95)
        Me.Panel8.Controls.Add(Me.CheckBox284)
        Me.Panel8.Controls.Add(Me.CheckBox103)
        Me.Panel8.Controls.Add(Me.Label208)
        Me.Panel8.Controls.Add(Me.Label54)
        Me.Panel8.Controls.Add(Me.Label111)
        Me.Panel8.Controls.Add(Me.CheckBox105)
        Me.Panel8.Controls.Add(Me.CheckBox109)
        Me.Panel8.Controls.Add(Me.CheckBox261)
        Me.Panel8.Controls.Add(Me.CheckBox279)
        Me.Panel8.Controls.Add(Me.CheckBox104)
        Me.Panel8.Controls.Add(Me.CheckBox100)
        Me.Panel8.Controls.Add(Me.CheckBox262)
        Me.Panel8.Controls.Add(Me.CheckBox280)
        Me.Panel8.Controls.Add(Me.Label106)
        Me.Panel8.Controls.Add(Me.CheckBox119)
        Me.Panel8.Controls.Add(Me.Label105)
        Me.Panel8.Controls.Add(Me.CheckBox281)
        Me.Panel8.Controls.Add(Me.CheckBox264)
        Me.Panel8.Controls.Add(Me.CheckBox108)
        Me.Panel8.Controls.Add(Me.CheckBox259)
        Me.Panel8.Controls.Add(Me.CheckBox282)
        Me.Panel8.Controls.Add(Me.CheckBox263)
        Me.Panel8.Controls.Add(Me.Label58)
        Me.Panel8.Controls.Add(Me.CheckBox260)
        Me.Panel8.Controls.Add(Me.Label110)
        Me.Panel8.Controls.Add(Me.Label107)
        Me.Panel8.Controls.Add(Me.CheckBox101)
        Me.Panel8.Controls.Add(Me.Label104)
        Me.Panel8.Controls.Add(Me.CheckBox275)
        Me.Panel8.Controls.Add(Me.CheckBox266)
        Me.Panel8.Controls.Add(Me.CheckBox118)
        Me.Panel8.Controls.Add(Me.CheckBox257)
        Me.Panel8.Controls.Add(Me.CheckBox276)
        Me.Panel8.Controls.Add(Me.CheckBox265)
        Me.Panel8.Controls.Add(Me.CheckBox107)
        Me.Panel8.Controls.Add(Me.CheckBox258)
        Me.Panel8.Controls.Add(Me.CheckBox277)
        Me.Panel8.Controls.Add(Me.CheckBox270)
        Me.Panel8.Controls.Add(Me.Label41)
        Me.Panel8.Controls.Add(Me.Label95)
        Me.Panel8.Controls.Add(Me.CheckBox278)
        Me.Panel8.Controls.Add(Me.CheckBox269)
        Me.Panel8.Controls.Add(Me.CheckBox106)
        Me.Panel8.Controls.Add(Me.RadioButton11)
        Me.Panel8.Controls.Add(Me.Label109)
        Me.Panel8.Controls.Add(Me.CheckBox268)
        Me.Panel8.Controls.Add(Me.CheckBox159)
        Me.Panel8.Controls.Add(Me.CheckBox267)
        Me.Panel8.Controls.Add(Me.CheckBox271)
        Me.Panel8.Controls.Add(Me.TextBox4)
        Me.Panel8.Controls.Add(Me.CheckBox158)
        Me.Panel8.Controls.Add(Me.Label108)
        Me.Panel8.Controls.Add(Me.CheckBox272)
        Me.Panel8.Controls.Add(Me.CheckBox132)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Controls.Add(Me.CheckBox274)
        Me.Panel8.Controls.Add(Me.CheckBox273)
        Me.Panel8.Controls.Add(Me.Label17)
        Me.Panel8.Location = New System.Drawing.Point(92, 14)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(886, 721)
        Me.Panel8.TabIndex = 746
        '
        'RadioButton12
        '
        Me.RadioButton12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Location = New System.Drawing.Point(765, 13)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton12.TabIndex = 697
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "عرض القائمة"
        Me.RadioButton12.UseVisualStyleBackColor = False
        '
        'CheckBox313
        '
        Me.CheckBox313.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox313.AutoSize = True
        Me.CheckBox313.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox313.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox313.Location = New System.Drawing.Point(153, 132)
        Me.CheckBox313.Name = "CheckBox313"
        Me.CheckBox313.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox313.Size = New System.Drawing.Size(273, 22)
        Me.CheckBox313.TabIndex = 745
        Me.CheckBox313.Text = "يطبق اسم الحساب الزامي على سند الدفع والقبض"
        Me.CheckBox313.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.ItemHeight = 18
        Me.ListBox2.Location = New System.Drawing.Point(85, 104)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox2.Size = New System.Drawing.Size(338, 382)
        Me.ListBox2.TabIndex = 696
        Me.ListBox2.Visible = False
        '
        'CheckBox287
        '
        Me.CheckBox287.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox287.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox287.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox287.Location = New System.Drawing.Point(604, 559)
        Me.CheckBox287.Name = "CheckBox287"
        Me.CheckBox287.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox287.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox287.TabIndex = 739
        Me.CheckBox287.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(642, 440)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label39.Size = New System.Drawing.Size(128, 18)
        Me.Label39.TabIndex = 664
        Me.Label39.Text = "تقرير حسابات أكثر حركة"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox306
        '
        Me.CheckBox306.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox306.AutoSize = True
        Me.CheckBox306.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox306.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox306.Location = New System.Drawing.Point(85, 104)
        Me.CheckBox306.Name = "CheckBox306"
        Me.CheckBox306.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox306.Size = New System.Drawing.Size(341, 22)
        Me.CheckBox306.TabIndex = 744
        Me.CheckBox306.Text = "استثناء يومية الصندوق من حظر المستخدم بالحركات الخاصة به"
        Me.CheckBox306.UseVisualStyleBackColor = False
        '
        'CheckBox111
        '
        Me.CheckBox111.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox111.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox111.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox111.Location = New System.Drawing.Point(604, 499)
        Me.CheckBox111.Name = "CheckBox111"
        Me.CheckBox111.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox111.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox111.TabIndex = 685
        Me.CheckBox111.UseVisualStyleBackColor = False
        '
        'CheckBox288
        '
        Me.CheckBox288.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox288.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox288.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox288.Location = New System.Drawing.Point(540, 559)
        Me.CheckBox288.Name = "CheckBox288"
        Me.CheckBox288.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox288.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox288.TabIndex = 742
        Me.CheckBox288.UseVisualStyleBackColor = False
        '
        'CheckBox98
        '
        Me.CheckBox98.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox98.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox98.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox98.Location = New System.Drawing.Point(540, 499)
        Me.CheckBox98.Name = "CheckBox98"
        Me.CheckBox98.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox98.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox98.TabIndex = 680
        Me.CheckBox98.UseVisualStyleBackColor = False
        '
        'CheckBox97
        '
        Me.CheckBox97.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox97.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox97.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox97.Location = New System.Drawing.Point(604, 437)
        Me.CheckBox97.Name = "CheckBox97"
        Me.CheckBox97.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox97.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox97.TabIndex = 681
        Me.CheckBox97.UseVisualStyleBackColor = False
        '
        'CheckBox289
        '
        Me.CheckBox289.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox289.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox289.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox289.Location = New System.Drawing.Point(540, 559)
        Me.CheckBox289.Name = "CheckBox289"
        Me.CheckBox289.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox289.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox289.TabIndex = 740
        Me.CheckBox289.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(642, 532)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label59.Size = New System.Drawing.Size(219, 18)
        Me.Label59.TabIndex = 666
        Me.Label59.Text = "الحسابات التي تجاوزت الاعتماد المخصص"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Location = New System.Drawing.Point(429, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(108, 34)
        Me.Panel2.TabIndex = 743
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(59, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(43, 22)
        Me.RadioButton1.TabIndex = 692
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "عام"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(4, 6)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(54, 22)
        Me.RadioButton2.TabIndex = 693
        Me.RadioButton2.Text = "خاص"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(642, 411)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label40.Size = New System.Drawing.Size(125, 18)
        Me.Label40.TabIndex = 665
        Me.Label40.Text = "تقرير حسابات أكثر ربحاً"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox290
        '
        Me.CheckBox290.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox290.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox290.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox290.Location = New System.Drawing.Point(604, 559)
        Me.CheckBox290.Name = "CheckBox290"
        Me.CheckBox290.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox290.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox290.TabIndex = 741
        Me.CheckBox290.UseVisualStyleBackColor = False
        '
        'Label56
        '
        Me.Label56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(642, 502)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label56.Size = New System.Drawing.Size(72, 18)
        Me.Label56.TabIndex = 661
        Me.Label56.Text = "مطابقة رصيد"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(525, 57)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label52.Size = New System.Drawing.Size(46, 18)
        Me.Label52.TabIndex = 663
        Me.Label52.Text = "الطباعة"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox94
        '
        Me.CheckBox94.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox94.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox94.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox94.Location = New System.Drawing.Point(540, 408)
        Me.CheckBox94.Name = "CheckBox94"
        Me.CheckBox94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox94.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox94.TabIndex = 684
        Me.CheckBox94.UseVisualStyleBackColor = False
        '
        'Label112
        '
        Me.Label112.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label112.AutoSize = True
        Me.Label112.BackColor = System.Drawing.Color.Transparent
        Me.Label112.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(642, 562)
        Me.Label112.Name = "Label112"
        Me.Label112.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label112.Size = New System.Drawing.Size(150, 18)
        Me.Label112.TabIndex = 738
        Me.Label112.Text = "تقرير حركة العملاء للمندوبين"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(642, 472)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label57.Size = New System.Drawing.Size(159, 18)
        Me.Label57.TabIndex = 659
        Me.Label57.Text = "تقرير تحليل حركة رصيد حساب"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(642, 114)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label53.Size = New System.Drawing.Size(98, 18)
        Me.Label53.TabIndex = 660
        Me.Label53.Text = " تقرير دفتر الاستاذ"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox96
        '
        Me.CheckBox96.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox96.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox96.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox96.Location = New System.Drawing.Point(540, 437)
        Me.CheckBox96.Name = "CheckBox96"
        Me.CheckBox96.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox96.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox96.TabIndex = 682
        Me.CheckBox96.UseVisualStyleBackColor = False
        '
        'CheckBox283
        '
        Me.CheckBox283.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox283.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox283.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox283.Location = New System.Drawing.Point(604, 589)
        Me.CheckBox283.Name = "CheckBox283"
        Me.CheckBox283.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox283.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox283.TabIndex = 734
        Me.CheckBox283.UseVisualStyleBackColor = False
        '
        'CheckBox102
        '
        Me.CheckBox102.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox102.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox102.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox102.Location = New System.Drawing.Point(540, 469)
        Me.CheckBox102.Name = "CheckBox102"
        Me.CheckBox102.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox102.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox102.TabIndex = 674
        Me.CheckBox102.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(642, 144)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label55.Size = New System.Drawing.Size(139, 18)
        Me.Label55.TabIndex = 657
        Me.Label55.Text = "تقرير كشف حساب تفصيلي"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox95
        '
        Me.CheckBox95.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox95.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox95.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox95.Location = New System.Drawing.Point(604, 408)
        Me.CheckBox95.Name = "CheckBox95"
        Me.CheckBox95.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox95.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox95.TabIndex = 683
        Me.CheckBox95.UseVisualStyleBackColor = False
        '
        'CheckBox284
        '
        Me.CheckBox284.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox284.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox284.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox284.Location = New System.Drawing.Point(540, 589)
        Me.CheckBox284.Name = "CheckBox284"
        Me.CheckBox284.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox284.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox284.TabIndex = 737
        Me.CheckBox284.UseVisualStyleBackColor = False
        '
        'CheckBox103
        '
        Me.CheckBox103.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox103.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox103.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox103.Location = New System.Drawing.Point(604, 469)
        Me.CheckBox103.Name = "CheckBox103"
        Me.CheckBox103.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox103.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox103.TabIndex = 673
        Me.CheckBox103.UseVisualStyleBackColor = False
        '
        'Label208
        '
        Me.Label208.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label208.AutoSize = True
        Me.Label208.BackColor = System.Drawing.Color.Transparent
        Me.Label208.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.Location = New System.Drawing.Point(642, 264)
        Me.Label208.Name = "Label208"
        Me.Label208.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label208.Size = New System.Drawing.Size(133, 18)
        Me.Label208.TabIndex = 686
        Me.Label208.Text = "تقرير دفتر يومية محاسبية"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(642, 321)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label54.Size = New System.Drawing.Size(112, 18)
        Me.Label54.TabIndex = 658
        Me.Label54.Text = "تقرير ميزان المراجعة"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label111
        '
        Me.Label111.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(642, 592)
        Me.Label111.Name = "Label111"
        Me.Label111.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label111.Size = New System.Drawing.Size(233, 18)
        Me.Label111.TabIndex = 733
        Me.Label111.Text = "تقرير تحليل مبيعات العملاء الشهرية للمندوبين"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox105
        '
        Me.CheckBox105.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox105.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox105.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox105.Location = New System.Drawing.Point(604, 318)
        Me.CheckBox105.Name = "CheckBox105"
        Me.CheckBox105.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox105.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox105.TabIndex = 671
        Me.CheckBox105.UseVisualStyleBackColor = False
        '
        'CheckBox109
        '
        Me.CheckBox109.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox109.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox109.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox109.Location = New System.Drawing.Point(604, 288)
        Me.CheckBox109.Name = "CheckBox109"
        Me.CheckBox109.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox109.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox109.TabIndex = 667
        Me.CheckBox109.UseVisualStyleBackColor = False
        '
        'CheckBox261
        '
        Me.CheckBox261.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox261.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox261.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox261.Location = New System.Drawing.Point(540, 231)
        Me.CheckBox261.Name = "CheckBox261"
        Me.CheckBox261.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox261.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox261.TabIndex = 707
        Me.CheckBox261.UseVisualStyleBackColor = False
        '
        'CheckBox279
        '
        Me.CheckBox279.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox279.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox279.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox279.Location = New System.Drawing.Point(604, 679)
        Me.CheckBox279.Name = "CheckBox279"
        Me.CheckBox279.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox279.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox279.TabIndex = 729
        Me.CheckBox279.UseVisualStyleBackColor = False
        '
        'CheckBox104
        '
        Me.CheckBox104.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox104.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox104.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox104.Location = New System.Drawing.Point(540, 318)
        Me.CheckBox104.Name = "CheckBox104"
        Me.CheckBox104.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox104.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox104.TabIndex = 672
        Me.CheckBox104.UseVisualStyleBackColor = False
        '
        'CheckBox100
        '
        Me.CheckBox100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox100.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox100.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox100.Location = New System.Drawing.Point(540, 111)
        Me.CheckBox100.Name = "CheckBox100"
        Me.CheckBox100.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox100.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox100.TabIndex = 676
        Me.CheckBox100.UseVisualStyleBackColor = False
        '
        'CheckBox262
        '
        Me.CheckBox262.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox262.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox262.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox262.Location = New System.Drawing.Point(604, 231)
        Me.CheckBox262.Name = "CheckBox262"
        Me.CheckBox262.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox262.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox262.TabIndex = 706
        Me.CheckBox262.UseVisualStyleBackColor = False
        '
        'CheckBox280
        '
        Me.CheckBox280.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox280.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox280.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox280.Location = New System.Drawing.Point(540, 679)
        Me.CheckBox280.Name = "CheckBox280"
        Me.CheckBox280.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox280.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox280.TabIndex = 732
        Me.CheckBox280.UseVisualStyleBackColor = False
        '
        'Label106
        '
        Me.Label106.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label106.AutoSize = True
        Me.Label106.BackColor = System.Drawing.Color.Transparent
        Me.Label106.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(642, 351)
        Me.Label106.Name = "Label106"
        Me.Label106.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label106.Size = New System.Drawing.Size(138, 18)
        Me.Label106.TabIndex = 708
        Me.Label106.Text = "تقرير دفتر استاذ مركز كلفة"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox119
        '
        Me.CheckBox119.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox119.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox119.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox119.Location = New System.Drawing.Point(604, 261)
        Me.CheckBox119.Name = "CheckBox119"
        Me.CheckBox119.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox119.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox119.TabIndex = 677
        Me.CheckBox119.UseVisualStyleBackColor = False
        '
        'Label105
        '
        Me.Label105.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label105.AutoSize = True
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(642, 234)
        Me.Label105.Name = "Label105"
        Me.Label105.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label105.Size = New System.Drawing.Size(129, 18)
        Me.Label105.TabIndex = 705
        Me.Label105.Text = "تقرير اعمار الذمم المالية"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox281
        '
        Me.CheckBox281.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox281.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox281.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox281.Location = New System.Drawing.Point(540, 679)
        Me.CheckBox281.Name = "CheckBox281"
        Me.CheckBox281.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox281.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox281.TabIndex = 730
        Me.CheckBox281.UseVisualStyleBackColor = False
        '
        'CheckBox264
        '
        Me.CheckBox264.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox264.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox264.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox264.Location = New System.Drawing.Point(604, 348)
        Me.CheckBox264.Name = "CheckBox264"
        Me.CheckBox264.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox264.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox264.TabIndex = 709
        Me.CheckBox264.UseVisualStyleBackColor = False
        '
        'CheckBox108
        '
        Me.CheckBox108.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox108.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox108.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox108.Location = New System.Drawing.Point(540, 288)
        Me.CheckBox108.Name = "CheckBox108"
        Me.CheckBox108.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox108.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox108.TabIndex = 668
        Me.CheckBox108.UseVisualStyleBackColor = False
        '
        'CheckBox259
        '
        Me.CheckBox259.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox259.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox259.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox259.Location = New System.Drawing.Point(540, 201)
        Me.CheckBox259.Name = "CheckBox259"
        Me.CheckBox259.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox259.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox259.TabIndex = 704
        Me.CheckBox259.UseVisualStyleBackColor = False
        '
        'CheckBox282
        '
        Me.CheckBox282.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox282.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox282.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox282.Location = New System.Drawing.Point(604, 679)
        Me.CheckBox282.Name = "CheckBox282"
        Me.CheckBox282.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox282.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox282.TabIndex = 731
        Me.CheckBox282.UseVisualStyleBackColor = False
        '
        'CheckBox263
        '
        Me.CheckBox263.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox263.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox263.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox263.Location = New System.Drawing.Point(540, 348)
        Me.CheckBox263.Name = "CheckBox263"
        Me.CheckBox263.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox263.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox263.TabIndex = 710
        Me.CheckBox263.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(642, 291)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label58.Size = New System.Drawing.Size(153, 18)
        Me.Label58.TabIndex = 656
        Me.Label58.Text = "تقرير اظهار ارصدة الحسابات"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox260
        '
        Me.CheckBox260.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox260.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox260.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox260.Location = New System.Drawing.Point(604, 201)
        Me.CheckBox260.Name = "CheckBox260"
        Me.CheckBox260.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox260.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox260.TabIndex = 703
        Me.CheckBox260.UseVisualStyleBackColor = False
        '
        'Label110
        '
        Me.Label110.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label110.AutoSize = True
        Me.Label110.BackColor = System.Drawing.Color.Transparent
        Me.Label110.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(642, 682)
        Me.Label110.Name = "Label110"
        Me.Label110.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label110.Size = New System.Drawing.Size(159, 18)
        Me.Label110.TabIndex = 728
        Me.Label110.Text = "كشف نقاط عميل بطاقة عضوية"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label107
        '
        Me.Label107.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label107.AutoSize = True
        Me.Label107.BackColor = System.Drawing.Color.Transparent
        Me.Label107.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(642, 381)
        Me.Label107.Name = "Label107"
        Me.Label107.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label107.Size = New System.Drawing.Size(179, 18)
        Me.Label107.TabIndex = 711
        Me.Label107.Text = "تقرير ميزان المراجعة لمراكز الكلفة"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox101
        '
        Me.CheckBox101.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox101.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox101.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox101.Location = New System.Drawing.Point(604, 111)
        Me.CheckBox101.Name = "CheckBox101"
        Me.CheckBox101.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox101.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox101.TabIndex = 675
        Me.CheckBox101.UseVisualStyleBackColor = False
        '
        'Label104
        '
        Me.Label104.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label104.AutoSize = True
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(642, 204)
        Me.Label104.Name = "Label104"
        Me.Label104.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label104.Size = New System.Drawing.Size(125, 18)
        Me.Label104.TabIndex = 702
        Me.Label104.Text = "تقرير مستحقات الفواتير"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox275
        '
        Me.CheckBox275.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox275.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox275.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox275.Location = New System.Drawing.Point(604, 649)
        Me.CheckBox275.Name = "CheckBox275"
        Me.CheckBox275.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox275.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox275.TabIndex = 724
        Me.CheckBox275.UseVisualStyleBackColor = False
        '
        'CheckBox266
        '
        Me.CheckBox266.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox266.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox266.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox266.Location = New System.Drawing.Point(604, 378)
        Me.CheckBox266.Name = "CheckBox266"
        Me.CheckBox266.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox266.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox266.TabIndex = 712
        Me.CheckBox266.UseVisualStyleBackColor = False
        '
        'CheckBox118
        '
        Me.CheckBox118.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox118.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox118.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox118.Location = New System.Drawing.Point(540, 261)
        Me.CheckBox118.Name = "CheckBox118"
        Me.CheckBox118.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox118.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox118.TabIndex = 678
        Me.CheckBox118.UseVisualStyleBackColor = False
        '
        'CheckBox257
        '
        Me.CheckBox257.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox257.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox257.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox257.Location = New System.Drawing.Point(540, 171)
        Me.CheckBox257.Name = "CheckBox257"
        Me.CheckBox257.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox257.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox257.TabIndex = 701
        Me.CheckBox257.UseVisualStyleBackColor = False
        '
        'CheckBox276
        '
        Me.CheckBox276.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox276.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox276.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox276.Location = New System.Drawing.Point(540, 649)
        Me.CheckBox276.Name = "CheckBox276"
        Me.CheckBox276.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox276.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox276.TabIndex = 727
        Me.CheckBox276.UseVisualStyleBackColor = False
        '
        'CheckBox265
        '
        Me.CheckBox265.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox265.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox265.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox265.Location = New System.Drawing.Point(540, 378)
        Me.CheckBox265.Name = "CheckBox265"
        Me.CheckBox265.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox265.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox265.TabIndex = 713
        Me.CheckBox265.UseVisualStyleBackColor = False
        '
        'CheckBox107
        '
        Me.CheckBox107.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox107.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox107.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox107.Location = New System.Drawing.Point(604, 141)
        Me.CheckBox107.Name = "CheckBox107"
        Me.CheckBox107.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox107.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox107.TabIndex = 669
        Me.CheckBox107.UseVisualStyleBackColor = False
        '
        'CheckBox258
        '
        Me.CheckBox258.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox258.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox258.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox258.Location = New System.Drawing.Point(604, 171)
        Me.CheckBox258.Name = "CheckBox258"
        Me.CheckBox258.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox258.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox258.TabIndex = 700
        Me.CheckBox258.UseVisualStyleBackColor = False
        '
        'CheckBox277
        '
        Me.CheckBox277.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox277.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox277.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox277.Location = New System.Drawing.Point(540, 649)
        Me.CheckBox277.Name = "CheckBox277"
        Me.CheckBox277.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox277.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox277.TabIndex = 725
        Me.CheckBox277.UseVisualStyleBackColor = False
        '
        'CheckBox270
        '
        Me.CheckBox270.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox270.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox270.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox270.Location = New System.Drawing.Point(604, 529)
        Me.CheckBox270.Name = "CheckBox270"
        Me.CheckBox270.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox270.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox270.TabIndex = 716
        Me.CheckBox270.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(591, 57)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label41.Size = New System.Drawing.Size(43, 18)
        Me.Label41.TabIndex = 662
        Me.Label41.Text = "الدخول"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label95
        '
        Me.Label95.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label95.AutoSize = True
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(642, 174)
        Me.Label95.Name = "Label95"
        Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label95.Size = New System.Drawing.Size(146, 18)
        Me.Label95.TabIndex = 699
        Me.Label95.Text = "كشف حساب مستحقات مالية"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox278
        '
        Me.CheckBox278.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox278.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox278.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox278.Location = New System.Drawing.Point(604, 649)
        Me.CheckBox278.Name = "CheckBox278"
        Me.CheckBox278.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox278.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox278.TabIndex = 726
        Me.CheckBox278.UseVisualStyleBackColor = False
        '
        'CheckBox269
        '
        Me.CheckBox269.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox269.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox269.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox269.Location = New System.Drawing.Point(540, 529)
        Me.CheckBox269.Name = "CheckBox269"
        Me.CheckBox269.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox269.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox269.TabIndex = 715
        Me.CheckBox269.UseVisualStyleBackColor = False
        '
        'CheckBox106
        '
        Me.CheckBox106.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox106.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox106.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox106.Location = New System.Drawing.Point(540, 141)
        Me.CheckBox106.Name = "CheckBox106"
        Me.CheckBox106.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox106.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox106.TabIndex = 670
        Me.CheckBox106.UseVisualStyleBackColor = False
        '
        'RadioButton11
        '
        Me.RadioButton11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton11.Location = New System.Drawing.Point(659, 13)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton11.TabIndex = 698
    End Sub
End Class
