Partial Class Form30
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Me.TabControlPanel5.Controls.Add(Me.TextBox142)
        Me.TabControlPanel5.Controls.Add(Me.TextBox167)
        Me.TabControlPanel5.Controls.Add(Me.Button246)
        Me.TabControlPanel5.Controls.Add(Me.TextBox168)
        Me.TabControlPanel5.Controls.Add(Me.Label90)
        Me.TabControlPanel5.Controls.Add(Me.TextBox169)
        Me.TabControlPanel5.Controls.Add(Me.Label89)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox45)
        Me.TabControlPanel5.Controls.Add(Me.Button245)
        Me.TabControlPanel5.Controls.Add(Me.Button292)
        Me.TabControlPanel5.Controls.Add(Me.Button244)
        Me.TabControlPanel5.Controls.Add(Me.Button293)
        Me.TabControlPanel5.Controls.Add(Me.Button243)
        Me.TabControlPanel5.Controls.Add(Me.Button294)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox38)
        Me.TabControlPanel5.Controls.Add(Me.Label103)
        Me.TabControlPanel5.Controls.Add(Me.TextBox149)
        Me.TabControlPanel5.Controls.Add(Me.Label104)
        Me.TabControlPanel5.Controls.Add(Me.TextBox148)
        Me.TabControlPanel5.Controls.Add(Me.Button295)
        Me.TabControlPanel5.Controls.Add(Me.TextBox147)
        Me.TabControlPanel5.Controls.Add(Me.TextBox117)
        Me.TabControlPanel5.Controls.Add(Me.TextBox146)
        Me.TabControlPanel5.Controls.Add(Me.TextBox121)
        Me.TabControlPanel5.Controls.Add(Me.Button253)
        Me.TabControlPanel5.Controls.Add(Me.TextBox125)
        Me.TabControlPanel5.Controls.Add(Me.Label92)
        Me.TabControlPanel5.Controls.Add(Me.TextBox129)
        Me.TabControlPanel5.Controls.Add(Me.Label91)
        Me.TabControlPanel5.Controls.Add(Me.TextBox133)
        Me.TabControlPanel5.Controls.Add(Me.Button252)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox44)
        Me.TabControlPanel5.Controls.Add(Me.Button251)
        Me.TabControlPanel5.Controls.Add(Me.Button285)
        Me.TabControlPanel5.Controls.Add(Me.Button250)
        Me.TabControlPanel5.Controls.Add(Me.Button286)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox39)
        Me.TabControlPanel5.Controls.Add(Me.Button287)
        Me.TabControlPanel5.Controls.Add(Me.TextBox153)
        Me.TabControlPanel5.Controls.Add(Me.Label101)
        Me.TabControlPanel5.Controls.Add(Me.TextBox152)
        Me.TabControlPanel5.Controls.Add(Me.Label102)
        Me.TabControlPanel5.Controls.Add(Me.TextBox151)
        Me.TabControlPanel5.Controls.Add(Me.Button288)
        Me.TabControlPanel5.Controls.Add(Me.TextBox150)
        Me.TabControlPanel5.Controls.Add(Me.TextBox97)
        Me.TabControlPanel5.Controls.Add(Me.Button260)
        Me.TabControlPanel5.Controls.Add(Me.TextBox101)
        Me.TabControlPanel5.Controls.Add(Me.Label94)
        Me.TabControlPanel5.Controls.Add(Me.TextBox105)
        Me.TabControlPanel5.Controls.Add(Me.Label93)
        Me.TabControlPanel5.Controls.Add(Me.TextBox109)
        Me.TabControlPanel5.Controls.Add(Me.Button259)
        Me.TabControlPanel5.Controls.Add(Me.TextBox113)
        Me.TabControlPanel5.Controls.Add(Me.Button258)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox43)
        Me.TabControlPanel5.Controls.Add(Me.Button257)
        Me.TabControlPanel5.Controls.Add(Me.Button278)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox40)
        Me.TabControlPanel5.Controls.Add(Me.Button279)
        Me.TabControlPanel5.Controls.Add(Me.TextBox157)
        Me.TabControlPanel5.Controls.Add(Me.Button280)
        Me.TabControlPanel5.Controls.Add(Me.TextBox156)
        Me.TabControlPanel5.Controls.Add(Me.Label99)
        Me.TabControlPanel5.Controls.Add(Me.TextBox155)
        Me.TabControlPanel5.Controls.Add(Me.Label100)
        Me.TabControlPanel5.Controls.Add(Me.TextBox154)
        Me.TabControlPanel5.Controls.Add(Me.Button281)
        Me.TabControlPanel5.Controls.Add(Me.Button267)
        Me.TabControlPanel5.Controls.Add(Me.TextBox162)
        Me.TabControlPanel5.Controls.Add(Me.Label96)
        Me.TabControlPanel5.Controls.Add(Me.TextBox163)
        Me.TabControlPanel5.Controls.Add(Me.Label95)
        Me.TabControlPanel5.Controls.Add(Me.TextBox164)
        Me.TabControlPanel5.Controls.Add(Me.Button266)
        Me.TabControlPanel5.Controls.Add(Me.TextBox165)
        Me.TabControlPanel5.Controls.Add(Me.Button265)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox42)
        Me.TabControlPanel5.Controls.Add(Me.Button264)
        Me.TabControlPanel5.Controls.Add(Me.Button271)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox41)
        Me.TabControlPanel5.Controls.Add(Me.Button272)
        Me.TabControlPanel5.Controls.Add(Me.TextBox161)
        Me.TabControlPanel5.Controls.Add(Me.Button273)
        Me.TabControlPanel5.Controls.Add(Me.TextBox160)
        Me.TabControlPanel5.Controls.Add(Me.Label97)
        Me.TabControlPanel5.Controls.Add(Me.TextBox159)
        Me.TabControlPanel5.Controls.Add(Me.Label98)
        Me.TabControlPanel5.Controls.Add(Me.TextBox158)
        Me.TabControlPanel5.Controls.Add(Me.Button274)
        Me.TabControlPanel5.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(1049, 889)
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
        'Button619
        '
        Me.Button619.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button619.Image = CType(resources.GetObject("Button619.Image"), System.Drawing.Image)
        Me.Button619.Location = New System.Drawing.Point(95, 150)
        Me.Button619.Name = "Button619"
        Me.Button619.Size = New System.Drawing.Size(25, 29)
        Me.Button619.TabIndex = 1691
        Me.Button619.UseVisualStyleBackColor = True
        '
        'Button620
        '
        Me.Button620.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button620.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button620.Image = CType(resources.GetObject("Button620.Image"), System.Drawing.Image)
        Me.Button620.Location = New System.Drawing.Point(66, 150)
        Me.Button620.Name = "Button620"
        Me.Button620.Size = New System.Drawing.Size(25, 29)
        Me.Button620.TabIndex = 1692
        Me.Button620.UseVisualStyleBackColor = True
        '
        'Button621
        '
        Me.Button621.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button621.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button621.Image = CType(resources.GetObject("Button621.Image"), System.Drawing.Image)
        Me.Button621.Location = New System.Drawing.Point(37, 150)
        Me.Button621.Name = "Button621"
        Me.Button621.Size = New System.Drawing.Size(25, 29)
        Me.Button621.TabIndex = 1693
        Me.Button621.UseVisualStyleBackColor = True
        '
        'CheckBox91
        '
        Me.CheckBox91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox91.AutoSize = True
        Me.CheckBox91.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox91.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox91.Location = New System.Drawing.Point(821, 153)
        Me.CheckBox91.Name = "CheckBox91"
        Me.CheckBox91.Size = New System.Drawing.Size(175, 23)
        Me.CheckBox91.TabIndex = 1687
        Me.CheckBox91.Text = "مجموع الفاتورة بعد الضريبة"
        Me.CheckBox91.UseVisualStyleBackColor = False
        '
        'TextBox321
        '
        Me.TextBox321.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox321.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox321.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox321.Location = New System.Drawing.Point(617, 151)
        Me.TextBox321.Multiline = True
        Me.TextBox321.Name = "TextBox321"
        Me.TextBox321.Size = New System.Drawing.Size(50, 27)
        Me.TextBox321.TabIndex = 1680
        '
        'TextBox322
        '
        Me.TextBox322.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox322.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox322.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox322.Location = New System.Drawing.Point(675, 151)
        Me.TextBox322.Multiline = True
        Me.TextBox322.Name = "TextBox322"
        Me.TextBox322.Size = New System.Drawing.Size(50, 27)
        Me.TextBox322.TabIndex = 1681
        '
        'TextBox323
        '
        Me.TextBox323.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox323.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox323.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox323.Location = New System.Drawing.Point(548, 151)
        Me.TextBox323.Multiline = True
        Me.TextBox323.Name = "TextBox323"
        Me.TextBox323.Size = New System.Drawing.Size(50, 27)
        Me.TextBox323.TabIndex = 1682
        '
        'TextBox324
        '
        Me.TextBox324.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox324.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox324.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox324.Location = New System.Drawing.Point(490, 151)
        Me.TextBox324.Multiline = True
        Me.TextBox324.Name = "TextBox324"
        Me.TextBox324.Size = New System.Drawing.Size(50, 27)
        Me.TextBox324.TabIndex = 1683
        '
        'Button622
        '
        Me.Button622.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button622.Location = New System.Drawing.Point(235, 150)
        Me.Button622.Name = "Button622"
        Me.Button622.Size = New System.Drawing.Size(27, 29)
        Me.Button622.TabIndex = 1684
        Me.Button622.Text = "F"
        Me.Button622.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button622.UseVisualStyleBackColor = True
        '
        'Label219
        '
        Me.Label219.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label219.BackColor = System.Drawing.Color.White
        Me.Label219.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label219.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label219.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label219.Location = New System.Drawing.Point(322, 151)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(157, 27)
        Me.Label219.TabIndex = 1685
        Me.Label219.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label220
        '
        Me.Label220.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label220.BackColor = System.Drawing.Color.White
        Me.Label220.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label220.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label220.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label220.Location = New System.Drawing.Point(265, 151)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(50, 27)
        Me.Label220.TabIndex = 1686
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button623
        '
        Me.Button623.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button623.Location = New System.Drawing.Point(193, 150)
        Me.Button623.Name = "Button623"
        Me.Button623.Size = New System.Drawing.Size(25, 29)
        Me.Button623.TabIndex = 1688
        Me.Button623.Text = "B"
        Me.Button623.UseVisualStyleBackColor = True
        '
        'Button624
        '
        Me.Button624.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button624.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button624.Location = New System.Drawing.Point(164, 150)
        Me.Button624.Name = "Button624"
        Me.Button624.Size = New System.Drawing.Size(25, 29)
        Me.Button624.TabIndex = 1689
        Me.Button624.Text = "I"
        Me.Button624.UseVisualStyleBackColor = True
        '
        'Button625
        '
        Me.Button625.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button625.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button625.Location = New System.Drawing.Point(135, 150)
        Me.Button625.Name = "Button625"
        Me.Button625.Size = New System.Drawing.Size(25, 29)
        Me.Button625.TabIndex = 1690
        Me.Button625.Text = "U"
        Me.Button625.UseVisualStyleBackColor = True
        '
        'Button605
        '
        Me.Button605.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button605.Image = CType(resources.GetObject("Button605.Image"), System.Drawing.Image)
        Me.Button605.Location = New System.Drawing.Point(95, 94)
        Me.Button605.Name = "Button605"
        Me.Button605.Size = New System.Drawing.Size(25, 29)
        Me.Button605.TabIndex = 1663
        Me.Button605.UseVisualStyleBackColor = True
        '
        'Button606
        '
        Me.Button606.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button606.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button606.Image = CType(resources.GetObject("Button606.Image"), System.Drawing.Image)
        Me.Button606.Location = New System.Drawing.Point(66, 94)
        Me.Button606.Name = "Button606"
        Me.Button606.Size = New System.Drawing.Size(25, 29)
        Me.Button606.TabIndex = 1664
        Me.Button606.UseVisualStyleBackColor = True
        '
        'Button607
        '
        Me.Button607.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button607.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button607.Image = CType(resources.GetObject("Button607.Image"), System.Drawing.Image)
        Me.Button607.Location = New System.Drawing.Point(37, 94)
        Me.Button607.Name = "Button607"
        Me.Button607.Size = New System.Drawing.Size(25, 29)
        Me.Button607.TabIndex = 1665
        Me.Button607.UseVisualStyleBackColor = True
        '
        'CheckBox89
        '
        Me.CheckBox89.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox89.AutoSize = True
        Me.CheckBox89.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox89.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox89.Location = New System.Drawing.Point(793, 96)
        Me.CheckBox89.Name = "CheckBox89"
        Me.CheckBox89.Size = New System.Drawing.Size(203, 23)
        Me.CheckBox89.TabIndex = 1659
        Me.CheckBox89.Text = "مجموع الفاتورة بعد خصم الفاتورة"
        Me.CheckBox89.UseVisualStyleBackColor = False
        '
        'TextBox313
        '
        Me.TextBox313.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox313.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox313.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox313.Location = New System.Drawing.Point(617, 95)
        Me.TextBox313.Multiline = True
        Me.TextBox313.Name = "TextBox313"
        Me.TextBox313.Size = New System.Drawing.Size(50, 27)
        Me.TextBox313.TabIndex = 1652
        '
        'TextBox314
        '
        Me.TextBox314.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox314.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox314.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox314.Location = New System.Drawing.Point(675, 95)
        Me.TextBox314.Multiline = True
        Me.TextBox314.Name = "TextBox314"
        Me.TextBox314.Size = New System.Drawing.Size(50, 27)
        Me.TextBox314.TabIndex = 1653
        '
        'TextBox315
        '
        Me.TextBox315.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox315.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox315.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox315.Location = New System.Drawing.Point(548, 95)
        Me.TextBox315.Multiline = True
        Me.TextBox315.Name = "TextBox315"
        Me.TextBox315.Size = New System.Drawing.Size(50, 27)
        Me.TextBox315.TabIndex = 1654
        '
        'TextBox316
        '
        Me.TextBox316.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox316.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox316.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox316.Location = New System.Drawing.Point(490, 95)
        Me.TextBox316.Multiline = True
        Me.TextBox316.Name = "TextBox316"
        Me.TextBox316.Size = New System.Drawing.Size(50, 27)
        Me.TextBox316.TabIndex = 1655
        '
        'Button608
        '
        Me.Button608.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button608.Location = New System.Drawing.Point(235, 94)
        Me.Button608.Name = "Button608"
        Me.Button608.Size = New System.Drawing.Size(27, 29)
        Me.Button608.TabIndex = 1656
        Me.Button608.Text = "F"
        Me.Button608.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button608.UseVisualStyleBackColor = True
        '
        'Label215
        '
        Me.Label215.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label215.BackColor = System.Drawing.Color.White
        Me.Label215.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label215.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label215.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label215.Location = New System.Drawing.Point(322, 95)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(157, 27)
        Me.Label215.TabIndex = 1657
        Me.Label215.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label216
        '
        Me.Label216.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label216.BackColor = System.Drawing.Color.White
        Me.Label216.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label216.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label216.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label216.Location = New System.Drawing.Point(265, 95)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(50, 27)
        Me.Label216.TabIndex = 1658
        Me.Label216.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button609
        '
        Me.Button609.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button609.Location = New System.Drawing.Point(193, 94)
        Me.Button609.Name = "Button609"
        Me.Button609.Size = New System.Drawing.Size(25, 29)
        Me.Button609.TabIndex = 1660
        Me.Button609.Text = "B"
        Me.Button609.UseVisualStyleBackColor = True
        '
        'Button610
        '
        Me.Button610.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button610.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button610.Location = New System.Drawing.Point(164, 94)
        Me.Button610.Name = "Button610"
        Me.Button610.Size = New System.Drawing.Size(25, 29)
        Me.Button610.TabIndex = 1661
        Me.Button610.Text = "I"
        Me.Button610.UseVisualStyleBackColor = True
        '
        'Button611
        '
        Me.Button611.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button611.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button611.Location = New System.Drawing.Point(135, 94)
        Me.Button611.Name = "Button611"
        Me.Button611.Size = New System.Drawing.Size(25, 29)
        Me.Button611.TabIndex = 1662
        Me.Button611.Text = "U"
        Me.Button611.UseVisualStyleBackColor = True
        '
        'Button570
        '
        Me.Button570.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button570.Image = CType(resources.GetObject("Button570.Image"), System.Drawing.Image)
        Me.Button570.Location = New System.Drawing.Point(105, 713)
        Me.Button570.Name = "Button570"
        Me.Button570.Size = New System.Drawing.Size(25, 29)
        Me.Button570.TabIndex = 1619
        Me.Button570.UseVisualStyleBackColor = True
        '
        'Button571
        '
        Me.Button571.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button571.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button571.Image = CType(resources.GetObject("Button571.Image"), System.Drawing.Image)
        Me.Button571.Location = New System.Drawing.Point(76, 713)
        Me.Button571.Name = "Button571"
        Me.Button571.Size = New System.Drawing.Size(25, 29)
        Me.Button571.TabIndex = 1620
        Me.Button571.UseVisualStyleBackColor = True
        '
        'Button572
        '
        Me.Button572.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button572.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button572.Image = CType(resources.GetObject("Button572.Image"), System.Drawing.Image)
        Me.Button572.Location = New System.Drawing.Point(47, 713)
        Me.Button572.Name = "Button572"
        Me.Button572.Size = New System.Drawing.Size(25, 29)
        Me.Button572.TabIndex = 1621
        Me.Button572.UseVisualStyleBackColor = True
        '
        'Button573
        '
        Me.Button573.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button573.Image = CType(resources.GetObject("Button573.Image"), System.Drawing.Image)
        Me.Button573.Location = New System.Drawing.Point(105, 780)
        Me.Button573.Name = "Button573"
        Me.Button573.Size = New System.Drawing.Size(25, 29)
        Me.Button573.TabIndex = 1634
        Me.Button573.UseVisualStyleBackColor = True
        '
        'Button574
        '
        Me.Button574.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button574.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button574.Image = CType(resources.GetObject("Button574.Image"), System.Drawing.Image)
        Me.Button574.Location = New System.Drawing.Point(76, 780)
        Me.Button574.Name = "Button574"
        Me.Button574.Size = New System.Drawing.Size(25, 29)
        Me.Button574.TabIndex = 1635
        Me.Button574.UseVisualStyleBackColor = True
        '
        'Button575
        '
        Me.Button575.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button575.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button575.Image = CType(resources.GetObject("Button575.Image"), System.Drawing.Image)
        Me.Button575.Location = New System.Drawing.Point(47, 780)
        Me.Button575.Name = "Button575"
        Me.Button575.Size = New System.Drawing.Size(25, 29)
        Me.Button575.TabIndex = 1636
        Me.Button575.UseVisualStyleBackColor = True
        '
        'Button576
        '
        Me.Button576.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button576.Image = CType(resources.GetObject("Button576.Image"), System.Drawing.Image)
        Me.Button576.Location = New System.Drawing.Point(105, 850)
        Me.Button576.Name = "Button576"
        Me.Button576.Size = New System.Drawing.Size(25, 29)
        Me.Button576.TabIndex = 1649
        Me.Button576.UseVisualStyleBackColor = True
        '
        'Button577
        '
        Me.Button577.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button577.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button577.Image = CType(resources.GetObject("Button577.Image"), System.Drawing.Image)
        Me.Button577.Location = New System.Drawing.Point(76, 850)
        Me.Button577.Name = "Button577"
        Me.Button577.Size = New System.Drawing.Size(25, 29)
        Me.Button577.TabIndex = 1650
        Me.Button577.UseVisualStyleBackColor = True
        '
        'Button578
        '
        Me.Button578.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button578.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button578.Image = CType(resources.GetObject("Button578.Image"), System.Drawing.Image)
        Me.Button578.Location = New System.Drawing.Point(47, 850)
        Me.Button578.Name = "Button578"
        Me.Button578.Size = New System.Drawing.Size(25, 29)
        Me.Button578.TabIndex = 1651
        Me.Button578.UseVisualStyleBackColor = True
        '
        'Button579
        '
        Me.Button579.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button579.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button579.Location = New System.Drawing.Point(145, 849)
        Me.Button579.Name = "Button579"
        Me.Button579.Size = New System.Drawing.Size(25, 29)
        Me.Button579.TabIndex = 1648
        Me.Button579.Text = "U"
        Me.Button579.UseVisualStyleBackColor = True
        '
        'Button580
        '
        Me.Button580.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button580.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button580.Location = New System.Drawing.Point(174, 849)
        Me.Button580.Name = "Button580"
        Me.Button580.Size = New System.Drawing.Size(25, 29)
        Me.Button580.TabIndex = 1647
        Me.Button580.Text = "I"
        Me.Button580.UseVisualStyleBackColor = True
        '
        'Button581
        '
        Me.Button581.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button581.Location = New System.Drawing.Point(203, 849)
        Me.Button581.Name = "Button581"
        Me.Button581.Size = New System.Drawing.Size(25, 29)
        Me.Button581.TabIndex = 1646
        Me.Button581.Text = "B"
        Me.Button581.UseVisualStyleBackColor = True
        '
        'Label204
        '
        Me.Label204.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label204.BackColor = System.Drawing.Color.White
        Me.Label204.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label204.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label204.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label204.Location = New System.Drawing.Point(275, 850)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(50, 27)
        Me.Label204.TabIndex = 1644
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label205
        '
        Me.Label205.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label205.BackColor = System.Drawing.Color.White
        Me.Label205.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label205.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label205.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label205.Location = New System.Drawing.Point(332, 850)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(157, 27)
        Me.Label205.TabIndex = 1643
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button582
        '
        Me.Button582.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button582.Location = New System.Drawing.Point(245, 849)
        Me.Button582.Name = "Button582"
        Me.Button582.Size = New System.Drawing.Size(27, 29)
        Me.Button582.TabIndex = 1642
        Me.Button582.Text = "F"
        Me.Button582.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button582.UseVisualStyleBackColor = True
        '
        'TextBox292
        '
        Me.TextBox292.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox292.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox292.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox292.Location = New System.Drawing.Point(500, 850)
        Me.TextBox292.Multiline = True
        Me.TextBox292.Name = "TextBox292"
        Me.TextBox292.Size = New System.Drawing.Size(50, 27)
        Me.TextBox292.TabIndex = 1641
        '
        'TextBox293
        '
        Me.TextBox293.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox293.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox293.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox293.Location = New System.Drawing.Point(558, 850)
        Me.TextBox293.Multiline = True
        Me.TextBox293.Name = "TextBox293"
        Me.TextBox293.Size = New System.Drawing.Size(50, 27)
        Me.TextBox293.TabIndex = 1640
        '
        'TextBox294
        '
        Me.TextBox294.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox294.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox294.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox294.Location = New System.Drawing.Point(275, 821)
        Me.TextBox294.Multiline = True
        Me.TextBox294.Name = "TextBox294"
        Me.TextBox294.Size = New System.Drawing.Size(643, 27)
        Me.TextBox294.TabIndex = 1637
        '
        'TextBox295
        '
        Me.TextBox295.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox295.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox295.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox295.Location = New System.Drawing.Point(685, 850)
        Me.TextBox295.Multiline = True
        Me.TextBox295.Name = "TextBox295"
        Me.TextBox295.Size = New System.Drawing.Size(50, 27)
        Me.TextBox295.TabIndex = 1639
        '
        'TextBox296
        '
        Me.TextBox296.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox296.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox296.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox296.Location = New System.Drawing.Point(627, 850)
        Me.TextBox296.Multiline = True
        Me.TextBox296.Name = "TextBox296"
        Me.TextBox296.Size = New System.Drawing.Size(50, 27)
        Me.TextBox296.TabIndex = 1638
        '
        'CheckBox84
        '
        Me.CheckBox84.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox84.AutoSize = True
        Me.CheckBox84.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox84.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox84.Location = New System.Drawing.Point(917, 823)
        Me.CheckBox84.Name = "CheckBox84"
        Me.CheckBox84.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox84.TabIndex = 1645
        Me.CheckBox84.Text = "ملاحظة 6"
        Me.CheckBox84.UseVisualStyleBackColor = False
        '
        'Button583
        '
        Me.Button583.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button583.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button583.Location = New System.Drawing.Point(145, 779)
        Me.Button583.Name = "Button583"
        Me.Button583.Size = New System.Drawing.Size(25, 29)
        Me.Button583.TabIndex = 1633
        Me.Button583.Text = "U"
        Me.Button583.UseVisualStyleBackColor = True
        '
        'Button584
        '
        Me.Button584.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button584.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button584.Location = New System.Drawing.Point(174, 779)
        Me.Button584.Name = "Button584"
        Me.Button584.Size = New System.Drawing.Size(25, 29)
        Me.Button584.TabIndex = 1632
        Me.Button584.Text = "I"
        Me.Button584.UseVisualStyleBackColor = True
        '
        'Button585
        '
        Me.Button585.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button585.Location = New System.Drawing.Point(203, 779)
        Me.Button585.Name = "Button585"
        Me.Button585.Size = New System.Drawing.Size(25, 29)
        Me.Button585.TabIndex = 1631
        Me.Button585.Text = "B"
        Me.Button585.UseVisualStyleBackColor = True
        '
        'Label206
        '
        Me.Label206.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label206.BackColor = System.Drawing.Color.White
        Me.Label206.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label206.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label206.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label206.Location = New System.Drawing.Point(275, 780)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(50, 27)
        Me.Label206.TabIndex = 1629
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label207
        '
        Me.Label207.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label207.BackColor = System.Drawing.Color.White
        Me.Label207.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label207.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label207.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label207.Location = New System.Drawing.Point(332, 780)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(157, 27)
        Me.Label207.TabIndex = 1628
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button586
        '
        Me.Button586.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button586.Location = New System.Drawing.Point(245, 779)
        Me.Button586.Name = "Button586"
        Me.Button586.Size = New System.Drawing.Size(27, 29)
        Me.Button586.TabIndex = 1627
        Me.Button586.Text = "F"
        Me.Button586.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button586.UseVisualStyleBackColor = True
        '
        'TextBox297
        '
        Me.TextBox297.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox297.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox297.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox297.Location = New System.Drawing.Point(500, 780)
        Me.TextBox297.Multiline = True
        Me.TextBox297.Name = "TextBox297"
        Me.TextBox297.Size = New System.Drawing.Size(50, 27)
        Me.TextBox297.TabIndex = 1626
        '
        'TextBox298
        '
        Me.TextBox298.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox298.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox298.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox298.Location = New System.Drawing.Point(558, 780)
        Me.TextBox298.Multiline = True
        Me.TextBox298.Name = "TextBox298"
        Me.TextBox298.Size = New System.Drawing.Size(50, 27)
        Me.TextBox298.TabIndex = 1625
        '
        'TextBox299
        '
        Me.TextBox299.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox299.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox299.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox299.Location = New System.Drawing.Point(275, 751)
        Me.TextBox299.Multiline = True
        Me.TextBox299.Name = "TextBox299"
        Me.TextBox299.Size = New System.Drawing.Size(643, 27)
        Me.TextBox299.TabIndex = 1622
        '
        'TextBox300
        '
        Me.TextBox300.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox300.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox300.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox300.Location = New System.Drawing.Point(685, 780)
        Me.TextBox300.Multiline = True
        Me.TextBox300.Name = "TextBox300"
        Me.TextBox300.Size = New System.Drawing.Size(50, 27)
        Me.TextBox300.TabIndex = 1624
        '
        'TextBox301
        '
        Me.TextBox301.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox301.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox301.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox301.Location = New System.Drawing.Point(627, 780)
        Me.TextBox301.Multiline = True
        Me.TextBox301.Name = "TextBox301"
        Me.TextBox301.Size = New System.Drawing.Size(50, 27)
        Me.TextBox301.TabIndex = 1623
        '
        'CheckBox85
        '
        Me.CheckBox85.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox85.AutoSize = True
        Me.CheckBox85.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox85.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox85.Location = New System.Drawing.Point(917, 753)
        Me.CheckBox85.Name = "CheckBox85"
        Me.CheckBox85.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox85.TabIndex = 1630
        Me.CheckBox85.Text = "ملاحظة 5"
        Me.CheckBox85.UseVisualStyleBackColor = False
        '
        'Button587
        '
        Me.Button587.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button587.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button587.Location = New System.Drawing.Point(145, 712)
        Me.Button587.Name = "Button587"
        Me.Button587.Size = New System.Drawing.Size(25, 29)
        Me.Button587.TabIndex = 1618
        Me.Button587.Text = "U"
        Me.Button587.UseVisualStyleBackColor = True
        '
        'Button588
        '
        Me.Button588.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button588.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button588.Location = New System.Drawing.Point(174, 712)
        Me.Button588.Name = "Button588"
        Me.Button588.Size = New System.Drawing.Size(25, 29)
        Me.Button588.TabIndex = 1617
        Me.Button588.Text = "I"
        Me.Button588.UseVisualStyleBackColor = True
        '
        'Button589
        '
        Me.Button589.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button589.Location = New System.Drawing.Point(203, 712)
        Me.Button589.Name = "Button589"
        Me.Button589.Size = New System.Drawing.Size(25, 29)
        Me.Button589.TabIndex = 1616
        Me.Button589.Text = "B"
        Me.Button589.UseVisualStyleBackColor = True
        '
        'Label208
        '
        Me.Label208.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label208.BackColor = System.Drawing.Color.White
        Me.Label208.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label208.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label208.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label208.Location = New System.Drawing.Point(275, 713)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(50, 27)
        Me.Label208.TabIndex = 1614
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label209
        '
        Me.Label209.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label209.BackColor = System.Drawing.Color.White
        Me.Label209.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label209.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label209.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label209.Location = New System.Drawing.Point(332, 713)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(157, 27)
        Me.Label209.TabIndex = 1613
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button590
        '
        Me.Button590.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button590.Location = New System.Drawing.Point(245, 712)
        Me.Button590.Name = "Button590"
        Me.Button590.Size = New System.Drawing.Size(27, 29)
        Me.Button590.TabIndex = 1612
        Me.Button590.Text = "F"
        Me.Button590.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button590.UseVisualStyleBackColor = True
        '
        'TextBox302
        '
        Me.TextBox302.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox302.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox302.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox302.Location = New System.Drawing.Point(500, 713)
        Me.TextBox302.Multiline = True
        Me.TextBox302.Name = "TextBox302"
        Me.TextBox302.Size = New System.Drawing.Size(50, 27)
        Me.TextBox302.TabIndex = 1611
        '
        'TextBox303
        '
        Me.TextBox303.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox303.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox303.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox303.Location = New System.Drawing.Point(558, 713)
        Me.TextBox303.Multiline = True
        Me.TextBox303.Name = "TextBox303"
        Me.TextBox303.Size = New System.Drawing.Size(50, 27)
        Me.TextBox303.TabIndex = 1610
        '
        'TextBox304
        '
        Me.TextBox304.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox304.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox304.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox304.Location = New System.Drawing.Point(275, 684)
        Me.TextBox304.Multiline = True
        Me.TextBox304.Name = "TextBox304"
        Me.TextBox304.Size = New System.Drawing.Size(643, 27)
        Me.TextBox304.TabIndex = 1607
        '
        'TextBox305
        '
        Me.TextBox305.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox305.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox305.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox305.Location = New System.Drawing.Point(685, 713)
        Me.TextBox305.Multiline = True
        Me.TextBox305.Name = "TextBox305"
        Me.TextBox305.Size = New System.Drawing.Size(50, 27)
        Me.TextBox305.TabIndex = 1609
        '
        'TextBox306
        '
        Me.TextBox306.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox306.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox306.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox306.Location = New System.Drawing.Point(627, 713)
        Me.TextBox306.Multiline = True
        Me.TextBox306.Name = "TextBox306"
        Me.TextBox306.Size = New System.Drawing.Size(50, 27)
        Me.TextBox306.TabIndex = 1608
        '
        'CheckBox86
        '
        Me.CheckBox86.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox86.AutoSize = True
        Me.CheckBox86.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox86.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox86.Location = New System.Drawing.Point(917, 686)
        Me.CheckBox86.Name = "CheckBox86"
        Me.CheckBox86.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox86.TabIndex = 1615
        Me.CheckBox86.Text = "ملاحظة 4"
        Me.CheckBox86.UseVisualStyleBackColor = False
        '
        'Button563
        '
        Me.Button563.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button563.Image = CType(resources.GetObject("Button563.Image"), System.Drawing.Image)
        Me.Button563.Location = New System.Drawing.Point(95, 122)
        Me.Button563.Name = "Button563"
        Me.Button563.Size = New System.Drawing.Size(25, 29)
        Me.Button563.TabIndex = 1604
        Me.Button563.UseVisualStyleBackColor = True
        '
        'Button564
        '
        Me.Button564.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button564.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button564.Image = CType(resources.GetObject("Button564.Image"), System.Drawing.Image)
        Me.Button564.Location = New System.Drawing.Point(66, 122)
        Me.Button564.Name = "Button564"
        Me.Button564.Size = New System.Drawing.Size(25, 29)
        Me.Button564.TabIndex = 1605
        Me.Button564.UseVisualStyleBackColor = True
        '
        'Button565
        '
        Me.Button565.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button565.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button565.Image = CType(resources.GetObject("Button565.Image"), System.Drawing.Image)
        Me.Button565.Location = New System.Drawing.Point(37, 122)
        Me.Button565.Name = "Button565"
        Me.Button565.Size = New System.Drawing.Size(25, 29)
        Me.Button565.TabIndex = 1606
        Me.Button565.UseVisualStyleBackColor = True
        '
        'CheckBox83
        '
        Me.CheckBox83.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox83.AutoSize = True
        Me.CheckBox83.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox83.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox83.Location = New System.Drawing.Point(852, 124)
        Me.CheckBox83.Name = "CheckBox83"
        Me.CheckBox83.Size = New System.Drawing.Size(144, 23)
        Me.CheckBox83.TabIndex = 1600
        Me.CheckBox83.Text = "ضريبة القيمة المضافة"
        Me.CheckBox83.UseVisualStyleBackColor = False
        '
        'TextBox288
        '
        Me.TextBox288.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox288.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox288.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox288.Location = New System.Drawing.Point(617, 123)
        Me.TextBox288.Multiline = True
        Me.TextBox288.Name = "TextBox288"
        Me.TextBox288.Size = New System.Drawing.Size(50, 27)
        Me.TextBox288.TabIndex = 1593
        '
        'TextBox289
        '
        Me.TextBox289.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox289.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox289.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox289.Location = New System.Drawing.Point(675, 123)
        Me.TextBox289.Multiline = True
        Me.TextBox289.Name = "TextBox289"
        Me.TextBox289.Size = New System.Drawing.Size(50, 27)
        Me.TextBox289.TabIndex = 1594
        '
        'TextBox290
        '
        Me.TextBox290.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox290.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox290.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox290.Location = New System.Drawing.Point(548, 123)
        Me.TextBox290.Multiline = True
        Me.TextBox290.Name = "TextBox290"
        Me.TextBox290.Size = New System.Drawing.Size(50, 27)
        Me.TextBox290.TabIndex = 1595
        '
        'TextBox291
        '
        Me.TextBox291.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox291.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox291.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox291.Location = New System.Drawing.Point(490, 123)
        Me.TextBox291.Multiline = True
        Me.TextBox291.Name = "TextBox291"
        Me.TextBox291.Size = New System.Drawing.Size(50, 27)
        Me.TextBox291.TabIndex = 1596
        '
        'Button566
        '
        Me.Button566.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button566.Location = New System.Drawing.Point(235, 122)
        Me.Button566.Name = "Button566"
        Me.Button566.Size = New System.Drawing.Size(27, 29)
        Me.Button566.TabIndex = 1597
        Me.Button566.Text = "F"
        Me.Button566.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button566.UseVisualStyleBackColor = True
        '
        'Label202
        '
        Me.Label202.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label202.BackColor = System.Drawing.Color.White
        Me.Label202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label202.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label202.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label202.Location = New System.Drawing.Point(322, 123)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(157, 27)
        Me.Label202.TabIndex = 1598
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label203
        '
        Me.Label203.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label203.BackColor = System.Drawing.Color.White
        Me.Label203.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label203.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label203.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label203.Location = New System.Drawing.Point(265, 123)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(50, 27)
        Me.Label203.TabIndex = 1599
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button567
        '
        Me.Button567.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button567.Location = New System.Drawing.Point(193, 122)
        Me.Button567.Name = "Button567"
        Me.Button567.Size = New System.Drawing.Size(25, 29)
        Me.Button567.TabIndex = 1601
        Me.Button567.Text = "B"
        Me.Button567.UseVisualStyleBackColor = True
        '
        'Button568
        '
        Me.Button568.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button568.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button568.Location = New System.Drawing.Point(164, 122)
        Me.Button568.Name = "Button568"
        Me.Button568.Size = New System.Drawing.Size(25, 29)
        Me.Button568.TabIndex = 1602
        Me.Button568.Text = "I"
        Me.Button568.UseVisualStyleBackColor = True
        '
        'Button569
        '
        Me.Button569.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button569.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button569.Location = New System.Drawing.Point(135, 122)
        Me.Button569.Name = "Button569"
        Me.Button569.Size = New System.Drawing.Size(25, 29)
        Me.Button569.TabIndex = 1603
        Me.Button569.Text = "U"
        Me.Button569.UseVisualStyleBackColor = True
        '
        'Label162
        '
        Me.Label162.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label162.AutoSize = True
        Me.Label162.BackColor = System.Drawing.Color.Transparent
        Me.Label162.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label162.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label162.Location = New System.Drawing.Point(268, 14)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(42, 18)
        Me.Label162.TabIndex = 1591
        Me.Label162.Text = "القياس"
        Me.Label162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label163
        '
        Me.Label163.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label163.AutoSize = True
        Me.Label163.BackColor = System.Drawing.Color.Transparent
        Me.Label163.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label163.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label163.Location = New System.Drawing.Point(541, 14)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(66, 18)
        Me.Label163.TabIndex = 1589
        Me.Label163.Text = "هامش أعلى"
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label164
        '
        Me.Label164.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label164.AutoSize = True
        Me.Label164.BackColor = System.Drawing.Color.Transparent
        Me.Label164.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label164.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label164.Location = New System.Drawing.Point(614, 14)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(46, 18)
        Me.Label164.TabIndex = 1587
        Me.Label164.Text = "الارتفاع"
    End Sub

End Class
