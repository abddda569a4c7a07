Partial Class Form212
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.CheckBox161.Location = New System.Drawing.Point(347, 282)
        Me.CheckBox161.Name = "CheckBox161"
        Me.CheckBox161.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox161.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox161.TabIndex = 537
        Me.CheckBox161.UseVisualStyleBackColor = False
        '
        'Label98
        '
        Me.Label98.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label98.AutoSize = True
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label98.Location = New System.Drawing.Point(539, 455)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label98.Size = New System.Drawing.Size(70, 18)
        Me.Label98.TabIndex = 603
        Me.Label98.Text = "فواتير ادخال"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.Location = New System.Drawing.Point(539, 333)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label16.Size = New System.Drawing.Size(84, 18)
        Me.Label16.TabIndex = 501
        Me.Label16.Text = "بضاعة اول مدة"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox225
        '
        Me.CheckBox225.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox225.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox225.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox225.Location = New System.Drawing.Point(154, 452)
        Me.CheckBox225.Name = "CheckBox225"
        Me.CheckBox225.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox225.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox225.TabIndex = 607
        Me.CheckBox225.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label60.Location = New System.Drawing.Point(315, 32)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label60.Size = New System.Drawing.Size(78, 36)
        Me.Label60.TabIndex = 533
        Me.Label60.Text = "عرض  التكلفة" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "والأرباح"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox226
        '
        Me.CheckBox226.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox226.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox226.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox226.Location = New System.Drawing.Point(218, 452)
        Me.CheckBox226.Name = "CheckBox226"
        Me.CheckBox226.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox226.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox226.TabIndex = 606
        Me.CheckBox226.UseVisualStyleBackColor = False
        '
        'CheckBox44
        '
        Me.CheckBox44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox44.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox44.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox44.Location = New System.Drawing.Point(154, 333)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox44.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox44.TabIndex = 530
        Me.CheckBox44.UseVisualStyleBackColor = False
        '
        'CheckBox227
        '
        Me.CheckBox227.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox227.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox227.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox227.Location = New System.Drawing.Point(281, 452)
        Me.CheckBox227.Name = "CheckBox227"
        Me.CheckBox227.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox227.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox227.TabIndex = 605
        Me.CheckBox227.UseVisualStyleBackColor = False
        '
        'CheckBox160
        '
        Me.CheckBox160.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox160.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox160.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox160.Location = New System.Drawing.Point(347, 333)
        Me.CheckBox160.Name = "CheckBox160"
        Me.CheckBox160.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox160.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox160.TabIndex = 538
        Me.CheckBox160.UseVisualStyleBackColor = False
        '
        'CheckBox228
        '
        Me.CheckBox228.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox228.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox228.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox228.Location = New System.Drawing.Point(414, 452)
        Me.CheckBox228.Name = "CheckBox228"
        Me.CheckBox228.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox228.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox228.TabIndex = 604
        Me.CheckBox228.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.Location = New System.Drawing.Point(539, 282)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(86, 18)
        Me.Label15.TabIndex = 500
        Me.Label15.Text = "مرتجع مشتريات"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox219
        '
        Me.CheckBox219.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox219.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox219.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox219.Location = New System.Drawing.Point(92, 398)
        Me.CheckBox219.Name = "CheckBox219"
        Me.CheckBox219.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox219.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox219.TabIndex = 602
        Me.CheckBox219.UseVisualStyleBackColor = False
        '
        'CheckBox170
        '
        Me.CheckBox170.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox170.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox170.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox170.Location = New System.Drawing.Point(218, 307)
        Me.CheckBox170.Name = "CheckBox170"
        Me.CheckBox170.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox170.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox170.TabIndex = 542
        Me.CheckBox170.UseVisualStyleBackColor = False
        '
        'Label97
        '
        Me.Label97.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label97.Location = New System.Drawing.Point(539, 398)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label97.Size = New System.Drawing.Size(70, 18)
        Me.Label97.TabIndex = 597
        Me.Label97.Text = "فواتير تكليف"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox45
        '
        Me.CheckBox45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox45.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox45.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox45.Location = New System.Drawing.Point(218, 333)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox45.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox45.TabIndex = 529
        Me.CheckBox45.UseVisualStyleBackColor = False
        '
        'CheckBox220
        '
        Me.CheckBox220.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox220.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox220.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox220.Location = New System.Drawing.Point(154, 398)
        Me.CheckBox220.Name = "CheckBox220"
        Me.CheckBox220.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox220.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox220.TabIndex = 601
        Me.CheckBox220.UseVisualStyleBackColor = False
        '
        'CheckBox169
        '
        Me.CheckBox169.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox169.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox169.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox169.Location = New System.Drawing.Point(154, 307)
        Me.CheckBox169.Name = "CheckBox169"
        Me.CheckBox169.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox169.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox169.TabIndex = 543
        Me.CheckBox169.UseVisualStyleBackColor = False
        '
        'CheckBox221
        '
        Me.CheckBox221.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox221.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox221.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox221.Location = New System.Drawing.Point(218, 398)
        Me.CheckBox221.Name = "CheckBox221"
        Me.CheckBox221.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox221.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox221.TabIndex = 600
        Me.CheckBox221.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.Location = New System.Drawing.Point(539, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(76, 18)
        Me.Label14.TabIndex = 499
        Me.Label14.Text = "مرتجع مبيعات"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox222
        '
        Me.CheckBox222.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox222.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox222.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox222.Location = New System.Drawing.Point(281, 398)
        Me.CheckBox222.Name = "CheckBox222"
        Me.CheckBox222.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox222.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox222.TabIndex = 599
        Me.CheckBox222.UseVisualStyleBackColor = False
        '
        'CheckBox168
        '
        Me.CheckBox168.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox168.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox168.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox168.Location = New System.Drawing.Point(281, 307)
        Me.CheckBox168.Name = "CheckBox168"
        Me.CheckBox168.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox168.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox168.TabIndex = 541
        Me.CheckBox168.UseVisualStyleBackColor = False
        '
        'CheckBox223
        '
        Me.CheckBox223.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox223.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox223.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox223.Location = New System.Drawing.Point(414, 398)
        Me.CheckBox223.Name = "CheckBox223"
        Me.CheckBox223.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox223.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox223.TabIndex = 598
        Me.CheckBox223.UseVisualStyleBackColor = False
        '
        'CheckBox46
        '
        Me.CheckBox46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox46.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox46.Location = New System.Drawing.Point(281, 333)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox46.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox46.TabIndex = 528
        Me.CheckBox46.UseVisualStyleBackColor = False
        '
        'CheckBox212
        '
        Me.CheckBox212.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox212.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox212.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox212.Location = New System.Drawing.Point(414, 369)
        Me.CheckBox212.Name = "CheckBox212"
        Me.CheckBox212.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox212.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox212.TabIndex = 591
        Me.CheckBox212.UseVisualStyleBackColor = False
        '
        'CheckBox167
        '
        Me.CheckBox167.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox167.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox167.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox167.Location = New System.Drawing.Point(92, 307)
        Me.CheckBox167.Name = "CheckBox167"
        Me.CheckBox167.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox167.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox167.TabIndex = 544
        Me.CheckBox167.UseVisualStyleBackColor = False
        '
        'CheckBox213
        '
        Me.CheckBox213.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox213.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox213.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox213.Location = New System.Drawing.Point(281, 369)
        Me.CheckBox213.Name = "CheckBox213"
        Me.CheckBox213.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox213.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox213.TabIndex = 592
        Me.CheckBox213.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.Location = New System.Drawing.Point(539, 257)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(85, 18)
        Me.Label13.TabIndex = 498
        Me.Label13.Text = "فواتير مشتريات"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox215
        '
        Me.CheckBox215.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox215.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox215.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox215.Location = New System.Drawing.Point(218, 369)
        Me.CheckBox215.Name = "CheckBox215"
        Me.CheckBox215.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox215.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox215.TabIndex = 593
        Me.CheckBox215.UseVisualStyleBackColor = False
        '
        'CheckBox166
        '
        Me.CheckBox166.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox166.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox166.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox166.Location = New System.Drawing.Point(414, 307)
        Me.CheckBox166.Name = "CheckBox166"
        Me.CheckBox166.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox166.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox166.TabIndex = 540
        Me.CheckBox166.UseVisualStyleBackColor = False
        '
        'CheckBox217
        '
        Me.CheckBox217.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox217.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox217.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox217.Location = New System.Drawing.Point(154, 369)
        Me.CheckBox217.Name = "CheckBox217"
        Me.CheckBox217.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox217.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox217.TabIndex = 594
        Me.CheckBox217.UseVisualStyleBackColor = False
        '
        'CheckBox47
        '
        Me.CheckBox47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox47.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox47.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox47.Location = New System.Drawing.Point(414, 333)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox47.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox47.TabIndex = 527
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'Label89
        '
        Me.Label89.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label89.AutoSize = True
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label89.Location = New System.Drawing.Point(539, 369)
        Me.Label89.Name = "Label89"
        Me.Label89.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label89.Size = New System.Drawing.Size(63, 18)
        Me.Label89.TabIndex = 590
        Me.Label89.Text = "مناقلة مواد"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label61.Location = New System.Drawing.Point(539, 307)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label61.Size = New System.Drawing.Size(110, 18)
        Me.Label61.TabIndex = 539
        Me.Label61.Text = "فواتير طلبات الشراء"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox218
        '
        Me.CheckBox218.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox218.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox218.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox218.Location = New System.Drawing.Point(92, 369)
        Me.CheckBox218.Name = "CheckBox218"
        Me.CheckBox218.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox218.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox218.TabIndex = 595
        Me.CheckBox218.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.Location = New System.Drawing.Point(539, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(75, 18)
        Me.Label12.TabIndex = 497
        Me.Label12.Text = "فواتير مبيعات"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox155
        '
        Me.CheckBox155.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox155.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox155.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox155.Location = New System.Drawing.Point(414, 219)
        Me.CheckBox155.Name = "CheckBox155"
        Me.CheckBox155.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox155.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox155.TabIndex = 589
        Me.CheckBox155.UseVisualStyleBackColor = False
        '
        'CheckBox179
        '
        Me.CheckBox179.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox179.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox179.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox179.Location = New System.Drawing.Point(92, 117)
        Me.CheckBox179.Name = "CheckBox179"
        Me.CheckBox179.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox179.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox179.TabIndex = 550
        Me.CheckBox179.UseVisualStyleBackColor = False
        '
        'Label88
        '
        Me.Label88.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label88.AutoSize = True
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label88.Location = New System.Drawing.Point(539, 219)
        Me.Label88.Name = "Label88"
        Me.Label88.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label88.Size = New System.Drawing.Size(132, 18)
        Me.Label88.TabIndex = 588
        Me.Label88.Text = "تقرير ذمم فواتير المبيعات"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox23
        '
        Me.CheckBox23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox23.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox23.Location = New System.Drawing.Point(92, 282)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox23.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox23.TabIndex = 526
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'CheckBox149
        '
        Me.CheckBox149.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox149.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox149.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox149.Location = New System.Drawing.Point(414, 141)
        Me.CheckBox149.Name = "CheckBox149"
        Me.CheckBox149.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox149.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox149.TabIndex = 582
        Me.CheckBox149.UseVisualStyleBackColor = False
        '
        'CheckBox178
        '
        Me.CheckBox178.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox178.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox178.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox178.Location = New System.Drawing.Point(154, 117)
        Me.CheckBox178.Name = "CheckBox178"
        Me.CheckBox178.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox178.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox178.TabIndex = 549
        Me.CheckBox178.UseVisualStyleBackColor = False
        '
        'CheckBox150
        '
        Me.CheckBox150.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox150.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox150.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox150.Location = New System.Drawing.Point(281, 141)
        Me.CheckBox150.Name = "CheckBox150"
        Me.CheckBox150.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox150.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox150.TabIndex = 583
        Me.CheckBox150.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label33.Location = New System.Drawing.Point(266, 39)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label33.Size = New System.Drawing.Size(46, 18)
        Me.Label33.TabIndex = 503
        Me.Label33.Text = "الاضافة"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox151
        '
        Me.CheckBox151.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox151.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox151.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox151.Location = New System.Drawing.Point(218, 141)
        Me.CheckBox151.Name = "CheckBox151"
        Me.CheckBox151.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox151.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox151.TabIndex = 584
        Me.CheckBox151.UseVisualStyleBackColor = False
        '
        'CheckBox177
        '
        Me.CheckBox177.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox177.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox177.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox177.Location = New System.Drawing.Point(218, 117)
        Me.CheckBox177.Name = "CheckBox177"
        Me.CheckBox177.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox177.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox177.TabIndex = 548
        Me.CheckBox177.UseVisualStyleBackColor = False
        '
        'CheckBox152
        '
        Me.CheckBox152.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox152.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox152.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox152.Location = New System.Drawing.Point(154, 142)
        Me.CheckBox152.Name = "CheckBox152"
        Me.CheckBox152.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox152.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox152.TabIndex = 585
        Me.CheckBox152.UseVisualStyleBackColor = False
        '
        'CheckBox24
        '
        Me.CheckBox24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox24.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox24.Location = New System.Drawing.Point(154, 282)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox24.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox24.TabIndex = 525
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox153
        '
        Me.CheckBox153.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox153.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox153.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox153.Location = New System.Drawing.Point(92, 142)
        Me.CheckBox153.Name = "CheckBox153"
        Me.CheckBox153.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox153.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox153.TabIndex = 586
        Me.CheckBox153.UseVisualStyleBackColor = False
        '
        'CheckBox176
        '
        Me.CheckBox176.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox176.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox176.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox176.Location = New System.Drawing.Point(281, 117)
        Me.CheckBox176.Name = "CheckBox176"
        Me.CheckBox176.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox176.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox176.TabIndex = 547
        Me.CheckBox176.UseVisualStyleBackColor = False
        '
        'Label87
        '
        Me.Label87.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label87.Location = New System.Drawing.Point(539, 141)
        Me.Label87.Name = "Label87"
        Me.Label87.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label87.Size = New System.Drawing.Size(91, 18)
        Me.Label87.TabIndex = 581
        Me.Label87.Text = "فواتير طلبات بيع"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox25
        '
        Me.CheckBox25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox25.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox25.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox25.Location = New System.Drawing.Point(218, 282)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox25.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox25.TabIndex = 524
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'CheckBox143
        '
        Me.CheckBox143.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox143.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox143.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox143.Location = New System.Drawing.Point(92, 67)
        Me.CheckBox143.Name = "CheckBox143"
        Me.CheckBox143.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox143.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox143.TabIndex = 579
        Me.CheckBox143.UseVisualStyleBackColor = False
        '
        'CheckBox175
        '
        Me.CheckBox175.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox175.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox175.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox175.Location = New System.Drawing.Point(414, 117)
        Me.CheckBox175.Name = "CheckBox175"
        Me.CheckBox175.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox175.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox175.TabIndex = 546
        Me.CheckBox175.UseVisualStyleBackColor = False
        '
        'CheckBox144
        '
        Me.CheckBox144.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox144.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox144.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox144.Location = New System.Drawing.Point(154, 67)
        Me.CheckBox144.Name = "CheckBox144"
        Me.CheckBox144.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox144.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox144.TabIndex = 578
        Me.CheckBox144.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label30.Location = New System.Drawing.Point(142, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(40, 18)
        Me.Label30.TabIndex = 505
        Me.Label30.Text = "الحذف"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox145
        '
        Me.CheckBox145.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox145.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox145.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox145.Location = New System.Drawing.Point(218, 67)
        Me.CheckBox145.Name = "CheckBox145"
        Me.CheckBox145.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox145.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox145.TabIndex = 577
        Me.CheckBox145.UseVisualStyleBackColor = False
        '
        'Label69
        '
        Me.Label69.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label69.Location = New System.Drawing.Point(539, 117)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label69.Size = New System.Drawing.Size(84, 18)
        Me.Label69.TabIndex = 545
        Me.Label69.Text = "فواتير نقطة بيع"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox146
        '
        Me.CheckBox146.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox146.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox146.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox146.Location = New System.Drawing.Point(281, 69)
        Me.CheckBox146.Name = "CheckBox146"
        Me.CheckBox146.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox146.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox146.TabIndex = 576
        Me.CheckBox146.UseVisualStyleBackColor = False
        '
        'CheckBox26
        '
        Me.CheckBox26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox26.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox26.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox26.Location = New System.Drawing.Point(281, 282)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox26.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox26.TabIndex = 523
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'CheckBox147
        '
        Me.CheckBox147.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox147.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox147.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox147.Location = New System.Drawing.Point(414, 69)
        Me.CheckBox147.Name = "CheckBox147"
        Me.CheckBox147.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox147.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox147.TabIndex = 575
        Me.CheckBox147.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label29.Location = New System.Drawing.Point(206, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(41, 18)
        Me.Label29.TabIndex = 504
        Me.Label29.Text = "التعديل"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label86
        '
        Me.Label86.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label86.Location = New System.Drawing.Point(539, 69)
        Me.Label86.Name = "Label86"
        Me.Label86.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label86.Size = New System.Drawing.Size(96, 18)
        Me.Label86.TabIndex = 574
        Me.Label86.Text = "فواتير عرض سعر"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox27
        '
        Me.CheckBox27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox27.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox27.Location = New System.Drawing.Point(414, 282)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox27.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox27.TabIndex = 522
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'CheckBox148
        '
        Me.CheckBox148.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox148.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox148.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox148.Location = New System.Drawing.Point(347, 69)
        Me.CheckBox148.Name = "CheckBox148"
        Me.CheckBox148.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox148.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox148.TabIndex = 580
        Me.CheckBox148.UseVisualStyleBackColor = False
        '
        'CheckBox42
        '
        Me.CheckBox42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox42.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox42.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox42.Location = New System.Drawing.Point(414, 93)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox42.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox42.TabIndex = 507
        Me.CheckBox42.UseVisualStyleBackColor = False
        '
        'RadioButton5
        '
        Me.RadioButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton5.Location = New System.Drawing.Point(585, 14)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(91, 22)
        Me.RadioButton5.TabIndex = 573
        Me.RadioButton5.Text = "اخفاء القائمة"
        Me.RadioButton5.UseVisualStyleBackColor = False
        '
        'CheckBox28
        '
        Me.CheckBox28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox28.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox28.Location = New System.Drawing.Point(92, 166)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox28.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox28.TabIndex = 521
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'CheckBox41
        '
        Me.CheckBox41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox41.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox41.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox41.Location = New System.Drawing.Point(281, 93)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox41.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox41.TabIndex = 508
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'CheckBox211
        '
        Me.CheckBox211.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox211.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox211.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox211.Location = New System.Drawing.Point(476, 117)
        Me.CheckBox211.Name = "CheckBox211"
        Me.CheckBox211.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox211.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox211.TabIndex = 571
        Me.CheckBox211.UseVisualStyleBackColor = False
        '
        'CheckBox29
        '
        Me.CheckBox29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox29.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox29.Location = New System.Drawing.Point(154, 166)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox29.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox29.TabIndex = 520
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label31.Location = New System.Drawing.Point(77, 39)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(46, 18)
        Me.Label31.TabIndex = 506
        Me.Label31.Text = "الطباعة"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox188
        '
        Me.CheckBox188.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox188.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox188.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox188.Location = New System.Drawing.Point(414, 420)
        Me.CheckBox188.Name = "CheckBox188"
        Me.CheckBox188.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox188.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox188.TabIndex = 558
        Me.CheckBox188.UseVisualStyleBackColor = False
        '
        'Label77
        '
        Me.Label77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label77.Location = New System.Drawing.Point(443, 31)
        Me.Label77.Name = "Label77"
        Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label77.Size = New System.Drawing.Size(83, 36)
        Me.Label77.TabIndex = 570
        Me.Label77.Text = "حصر المستخدم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بالدخول"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox40
        '
        Me.CheckBox40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox40.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox40.Location = New System.Drawing.Point(218, 91)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox40.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox40.TabIndex = 509
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'CheckBox189
        '
        Me.CheckBox189.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox189.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox189.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox189.Location = New System.Drawing.Point(92, 195)
        Me.CheckBox189.Name = "CheckBox189"
        Me.CheckBox189.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox189.Size = New System.Drawing.Size(16, 20)
        Me.CheckBox189.TabIndex = 568
        Me.CheckBox189.UseVisualStyleBackColor = False
        '
        'CheckBox187
        '
        Me.CheckBox187.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox187.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox187.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox187.Location = New System.Drawing.Point(281, 420)
        Me.CheckBox187.Name = "CheckBox187"
        Me.CheckBox187.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox187.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox187.TabIndex = 559
        Me.CheckBox187.UseVisualStyleBackColor = False
        '
        'CheckBox35
        '
        Me.CheckBox35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox35.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox35.Location = New System.Drawing.Point(218, 257)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox35.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox35.TabIndex = 514
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'CheckBox30
        '
        Me.CheckBox30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox30.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox30.Location = New System.Drawing.Point(218, 165)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox30.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox30.TabIndex = 519
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'Label72
        '
        Me.Label72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label72.Location = New System.Drawing.Point(539, 193)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label72.Size = New System.Drawing.Size(69, 18)
        Me.Label72.TabIndex = 563
        Me.Label72.Text = "فاتورة تسليم"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox186
        '
        Me.CheckBox186.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox186.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox186.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox186.Location = New System.Drawing.Point(218, 420)
        Me.CheckBox186.Name = "CheckBox186"
        Me.CheckBox186.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox186.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox186.TabIndex = 560
        Me.CheckBox186.UseVisualStyleBackColor = False
        '
        'CheckBox34
        '
        Me.CheckBox34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox34.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox34.Location = New System.Drawing.Point(154, 257)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox34.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox34.TabIndex = 515
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'CheckBox39
        '
        Me.CheckBox39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox39.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox39.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox39.Location = New System.Drawing.Point(154, 91)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox39.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox39.TabIndex = 510
        Me.CheckBox39.UseVisualStyleBackColor = False
        '
        'CheckBox190
        '
        Me.CheckBox190.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox190.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox190.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox190.Location = New System.Drawing.Point(154, 195)
        Me.CheckBox190.Name = "CheckBox190"
        Me.CheckBox190.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox190.Size = New System.Drawing.Size(16, 20)
        Me.CheckBox190.TabIndex = 567
        Me.CheckBox190.UseVisualStyleBackColor = False
        '
        'CheckBox185
        '
        Me.CheckBox185.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox185.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox185.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox185.Location = New System.Drawing.Point(154, 420)
        Me.CheckBox185.Name = "CheckBox185"
        Me.CheckBox185.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox185.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox185.TabIndex = 561
        Me.CheckBox185.UseVisualStyleBackColor = False
        '
        'CheckBox36
        '
        Me.CheckBox36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox36.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox36.Location = New System.Drawing.Point(281, 257)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox36.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox36.TabIndex = 513
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        Me.CheckBox31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox31.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox31.Location = New System.Drawing.Point(281, 165)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox31.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox31.TabIndex = 518
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox191
        '
        Me.CheckBox191.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox191.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox191.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox191.Location = New System.Drawing.Point(218, 195)
        Me.CheckBox191.Name = "CheckBox191"
        Me.CheckBox191.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox191.Size = New System.Drawing.Size(16, 20)
        Me.CheckBox191.TabIndex = 566
        Me.CheckBox191.UseVisualStyleBackColor = False
        '
        'Label71
        '
        Me.Label71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label71.Location = New System.Drawing.Point(539, 423)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label71.Size = New System.Drawing.Size(78, 18)
        Me.Label71.TabIndex = 557
        Me.Label71.Text = "فواتير استيراد"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox33
        '
        Me.CheckBox33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox33.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox33.Location = New System.Drawing.Point(92, 257)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox33.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox33.TabIndex = 516
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'CheckBox38
        '
        Me.CheckBox38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox38.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
