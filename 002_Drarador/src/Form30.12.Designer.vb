Partial Class Form30
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        '
        'Button198
        '
        Me.Button198.Image = CType(resources.GetObject("Button198.Image"), System.Drawing.Image)
        Me.Button198.Location = New System.Drawing.Point(89, 422)
        Me.Button198.Name = "Button198"
        Me.Button198.Size = New System.Drawing.Size(25, 29)
        Me.Button198.TabIndex = 1176
        Me.Button198.UseVisualStyleBackColor = True
        '
        'Button420
        '
        Me.Button420.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button420.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button420.Location = New System.Drawing.Point(215, 746)
        Me.Button420.Name = "Button420"
        Me.Button420.Size = New System.Drawing.Size(25, 29)
        Me.Button420.TabIndex = 1536
        Me.Button420.Text = "I"
        Me.Button420.UseVisualStyleBackColor = True
        '
        'Button207
        '
        Me.Button207.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button207.Image = CType(resources.GetObject("Button207.Image"), System.Drawing.Image)
        Me.Button207.Location = New System.Drawing.Point(146, 467)
        Me.Button207.Name = "Button207"
        Me.Button207.Size = New System.Drawing.Size(25, 29)
        Me.Button207.TabIndex = 1188
        Me.Button207.UseVisualStyleBackColor = True
        '
        'Button421
        '
        Me.Button421.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button421.Location = New System.Drawing.Point(244, 746)
        Me.Button421.Name = "Button421"
        Me.Button421.Size = New System.Drawing.Size(25, 29)
        Me.Button421.TabIndex = 1535
        Me.Button421.Text = "B"
        Me.Button421.UseVisualStyleBackColor = True
        '
        'Button206
        '
        Me.Button206.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button206.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button206.Image = CType(resources.GetObject("Button206.Image"), System.Drawing.Image)
        Me.Button206.Location = New System.Drawing.Point(117, 467)
        Me.Button206.Name = "Button206"
        Me.Button206.Size = New System.Drawing.Size(25, 29)
        Me.Button206.TabIndex = 1189
        Me.Button206.UseVisualStyleBackColor = True
        '
        'Label142
        '
        Me.Label142.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label142.BackColor = System.Drawing.Color.White
        Me.Label142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label142.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label142.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label142.Location = New System.Drawing.Point(316, 747)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(50, 27)
        Me.Label142.TabIndex = 1533
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button205
        '
        Me.Button205.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button205.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button205.Image = CType(resources.GetObject("Button205.Image"), System.Drawing.Image)
        Me.Button205.Location = New System.Drawing.Point(89, 467)
        Me.Button205.Name = "Button205"
        Me.Button205.Size = New System.Drawing.Size(25, 29)
        Me.Button205.TabIndex = 1190
        Me.Button205.UseVisualStyleBackColor = True
        '
        'Label143
        '
        Me.Label143.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label143.BackColor = System.Drawing.Color.White
        Me.Label143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label143.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label143.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label143.Location = New System.Drawing.Point(373, 747)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(157, 27)
        Me.Label143.TabIndex = 1532
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button214
        '
        Me.Button214.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button214.Image = CType(resources.GetObject("Button214.Image"), System.Drawing.Image)
        Me.Button214.Location = New System.Drawing.Point(146, 496)
        Me.Button214.Name = "Button214"
        Me.Button214.Size = New System.Drawing.Size(25, 29)
        Me.Button214.TabIndex = 1202
        Me.Button214.UseVisualStyleBackColor = True
        '
        'Button422
        '
        Me.Button422.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button422.Location = New System.Drawing.Point(286, 746)
        Me.Button422.Name = "Button422"
        Me.Button422.Size = New System.Drawing.Size(27, 29)
        Me.Button422.TabIndex = 1531
        Me.Button422.Text = "F"
        Me.Button422.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button422.UseVisualStyleBackColor = True
        '
        'Button213
        '
        Me.Button213.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button213.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button213.Image = CType(resources.GetObject("Button213.Image"), System.Drawing.Image)
        Me.Button213.Location = New System.Drawing.Point(117, 496)
        Me.Button213.Name = "Button213"
        Me.Button213.Size = New System.Drawing.Size(25, 29)
        Me.Button213.TabIndex = 1203
        Me.Button213.UseVisualStyleBackColor = True
        '
        'TextBox210
        '
        Me.TextBox210.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox210.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox210.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox210.Location = New System.Drawing.Point(541, 747)
        Me.TextBox210.Multiline = True
        Me.TextBox210.Name = "TextBox210"
        Me.TextBox210.Size = New System.Drawing.Size(50, 27)
        Me.TextBox210.TabIndex = 1530
        '
        'Button212
        '
        Me.Button212.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button212.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button212.Image = CType(resources.GetObject("Button212.Image"), System.Drawing.Image)
        Me.Button212.Location = New System.Drawing.Point(89, 496)
        Me.Button212.Name = "Button212"
        Me.Button212.Size = New System.Drawing.Size(25, 29)
        Me.Button212.TabIndex = 1204
        Me.Button212.UseVisualStyleBackColor = True
        '
        'TextBox211
        '
        Me.TextBox211.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox211.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox211.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox211.Location = New System.Drawing.Point(726, 747)
        Me.TextBox211.Multiline = True
        Me.TextBox211.Name = "TextBox211"
        Me.TextBox211.Size = New System.Drawing.Size(50, 27)
        Me.TextBox211.TabIndex = 1529
        '
        'Button221
        '
        Me.Button221.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button221.Image = CType(resources.GetObject("Button221.Image"), System.Drawing.Image)
        Me.Button221.Location = New System.Drawing.Point(146, 553)
        Me.Button221.Name = "Button221"
        Me.Button221.Size = New System.Drawing.Size(25, 29)
        Me.Button221.TabIndex = 1216
        Me.Button221.UseVisualStyleBackColor = True
        '
        'CheckBox62
        '
        Me.CheckBox62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox62.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox62.Location = New System.Drawing.Point(907, 748)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(131, 23)
        Me.CheckBox62.TabIndex = 1534
        Me.CheckBox62.Text = "اظهار عامود التعبئة"
        Me.CheckBox62.UseVisualStyleBackColor = False
        '
        'Button220
        '
        Me.Button220.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button220.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button220.Image = CType(resources.GetObject("Button220.Image"), System.Drawing.Image)
        Me.Button220.Location = New System.Drawing.Point(117, 553)
        Me.Button220.Name = "Button220"
        Me.Button220.Size = New System.Drawing.Size(25, 29)
        Me.Button220.TabIndex = 1217
        Me.Button220.UseVisualStyleBackColor = True
        '
        'Button219
        '
        Me.Button219.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button219.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button219.Image = CType(resources.GetObject("Button219.Image"), System.Drawing.Image)
        Me.Button219.Location = New System.Drawing.Point(89, 553)
        Me.Button219.Name = "Button219"
        Me.Button219.Size = New System.Drawing.Size(25, 29)
        Me.Button219.TabIndex = 1218
        Me.Button219.UseVisualStyleBackColor = True
        '
        'Button228
        '
        Me.Button228.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button228.Image = CType(resources.GetObject("Button228.Image"), System.Drawing.Image)
        Me.Button228.Location = New System.Drawing.Point(146, 631)
        Me.Button228.Name = "Button228"
        Me.Button228.Size = New System.Drawing.Size(25, 29)
        Me.Button228.TabIndex = 1230
        Me.Button228.UseVisualStyleBackColor = True
        '
        'Button227
        '
        Me.Button227.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button227.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button227.Image = CType(resources.GetObject("Button227.Image"), System.Drawing.Image)
        Me.Button227.Location = New System.Drawing.Point(117, 631)
        Me.Button227.Name = "Button227"
        Me.Button227.Size = New System.Drawing.Size(25, 29)
        Me.Button227.TabIndex = 1231
        Me.Button227.UseVisualStyleBackColor = True
        '
        'Button404
        '
        Me.Button404.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button404.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button404.Location = New System.Drawing.Point(186, 130)
        Me.Button404.Name = "Button404"
        Me.Button404.Size = New System.Drawing.Size(25, 29)
        Me.Button404.TabIndex = 1097
        Me.Button404.Text = "U"
        Me.Button404.UseVisualStyleBackColor = True
        '
        'Button226
        '
        Me.Button226.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button226.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button226.Image = CType(resources.GetObject("Button226.Image"), System.Drawing.Image)
        Me.Button226.Location = New System.Drawing.Point(89, 632)
        Me.Button226.Name = "Button226"
        Me.Button226.Size = New System.Drawing.Size(25, 29)
        Me.Button226.TabIndex = 1232
        Me.Button226.UseVisualStyleBackColor = True
        '
        'Button405
        '
        Me.Button405.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button405.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button405.Location = New System.Drawing.Point(215, 130)
        Me.Button405.Name = "Button405"
        Me.Button405.Size = New System.Drawing.Size(25, 29)
        Me.Button405.TabIndex = 1096
        Me.Button405.Text = "I"
        Me.Button405.UseVisualStyleBackColor = True
        '
        'Button361
        '
        Me.Button361.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button361.Image = CType(resources.GetObject("Button361.Image"), System.Drawing.Image)
        Me.Button361.Location = New System.Drawing.Point(146, 219)
        Me.Button361.Name = "Button361"
        Me.Button361.Size = New System.Drawing.Size(25, 29)
        Me.Button361.TabIndex = 1443
        Me.Button361.UseVisualStyleBackColor = True
        '
        'Button406
        '
        Me.Button406.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button406.Location = New System.Drawing.Point(244, 130)
        Me.Button406.Name = "Button406"
        Me.Button406.Size = New System.Drawing.Size(25, 29)
        Me.Button406.TabIndex = 1095
        Me.Button406.Text = "B"
        Me.Button406.UseVisualStyleBackColor = True
        '
        'Button360
        '
        Me.Button360.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button360.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button360.Image = CType(resources.GetObject("Button360.Image"), System.Drawing.Image)
        Me.Button360.Location = New System.Drawing.Point(117, 219)
        Me.Button360.Name = "Button360"
        Me.Button360.Size = New System.Drawing.Size(25, 29)
        Me.Button360.TabIndex = 1444
        Me.Button360.UseVisualStyleBackColor = True
        '
        'Label136
        '
        Me.Label136.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label136.BackColor = System.Drawing.Color.White
        Me.Label136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label136.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label136.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label136.Location = New System.Drawing.Point(316, 131)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(50, 27)
        Me.Label136.TabIndex = 1093
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button359
        '
        Me.Button359.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button359.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button359.Image = CType(resources.GetObject("Button359.Image"), System.Drawing.Image)
        Me.Button359.Location = New System.Drawing.Point(88, 219)
        Me.Button359.Name = "Button359"
        Me.Button359.Size = New System.Drawing.Size(25, 29)
        Me.Button359.TabIndex = 1445
        Me.Button359.UseVisualStyleBackColor = True
        '
        'Label137
        '
        Me.Label137.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label137.BackColor = System.Drawing.Color.White
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label137.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label137.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label137.Location = New System.Drawing.Point(373, 131)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(157, 27)
        Me.Label137.TabIndex = 1092
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button368
        '
        Me.Button368.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button368.Image = CType(resources.GetObject("Button368.Image"), System.Drawing.Image)
        Me.Button368.Location = New System.Drawing.Point(146, 263)
        Me.Button368.Name = "Button368"
        Me.Button368.Size = New System.Drawing.Size(25, 29)
        Me.Button368.TabIndex = 1455
        Me.Button368.UseVisualStyleBackColor = True
        '
        'Button407
        '
        Me.Button407.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button407.Location = New System.Drawing.Point(286, 130)
        Me.Button407.Name = "Button407"
        Me.Button407.Size = New System.Drawing.Size(27, 29)
        Me.Button407.TabIndex = 1094
        Me.Button407.Text = "F"
        Me.Button407.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button407.UseVisualStyleBackColor = True
        '
        'Button367
        '
        Me.Button367.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button367.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button367.Image = CType(resources.GetObject("Button367.Image"), System.Drawing.Image)
        Me.Button367.Location = New System.Drawing.Point(117, 263)
        Me.Button367.Name = "Button367"
        Me.Button367.Size = New System.Drawing.Size(25, 29)
        Me.Button367.TabIndex = 1456
        Me.Button367.UseVisualStyleBackColor = True
        '
        'TextBox204
        '
        Me.TextBox204.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox204.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox204.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox204.Location = New System.Drawing.Point(541, 131)
        Me.TextBox204.Multiline = True
        Me.TextBox204.Name = "TextBox204"
        Me.TextBox204.Size = New System.Drawing.Size(50, 27)
        Me.TextBox204.TabIndex = 1091
        '
        'Button366
        '
        Me.Button366.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button366.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button366.Image = CType(resources.GetObject("Button366.Image"), System.Drawing.Image)
        Me.Button366.Location = New System.Drawing.Point(88, 263)
        Me.Button366.Name = "Button366"
        Me.Button366.Size = New System.Drawing.Size(25, 29)
        Me.Button366.TabIndex = 1457
        Me.Button366.UseVisualStyleBackColor = True
        '
        'TextBox205
        '
        Me.TextBox205.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox205.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox205.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox205.Location = New System.Drawing.Point(726, 131)
        Me.TextBox205.Multiline = True
        Me.TextBox205.Name = "TextBox205"
        Me.TextBox205.Size = New System.Drawing.Size(50, 27)
        Me.TextBox205.TabIndex = 1089
        '
        'Button375
        '
        Me.Button375.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button375.Image = CType(resources.GetObject("Button375.Image"), System.Drawing.Image)
        Me.Button375.Location = New System.Drawing.Point(146, 291)
        Me.Button375.Name = "Button375"
        Me.Button375.Size = New System.Drawing.Size(25, 29)
        Me.Button375.TabIndex = 1467
        Me.Button375.UseVisualStyleBackColor = True
        '
        'CheckBox60
        '
        Me.CheckBox60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox60.AutoSize = True
        Me.CheckBox60.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox60.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox60.Location = New System.Drawing.Point(927, 133)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(111, 23)
        Me.CheckBox60.TabIndex = 1511
        Me.CheckBox60.Text = "عامود الأوصاف"
        Me.CheckBox60.UseVisualStyleBackColor = False
        '
        'Button374
        '
        Me.Button374.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button374.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button374.Image = CType(resources.GetObject("Button374.Image"), System.Drawing.Image)
        Me.Button374.Location = New System.Drawing.Point(117, 291)
        Me.Button374.Name = "Button374"
        Me.Button374.Size = New System.Drawing.Size(25, 29)
        Me.Button374.TabIndex = 1468
        Me.Button374.UseVisualStyleBackColor = True
        '
        'Button397
        '
        Me.Button397.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button397.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button397.Location = New System.Drawing.Point(186, 717)
        Me.Button397.Name = "Button397"
        Me.Button397.Size = New System.Drawing.Size(25, 29)
        Me.Button397.TabIndex = 1502
        Me.Button397.Text = "U"
        Me.Button397.UseVisualStyleBackColor = True
        '
        'Button373
        '
        Me.Button373.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button373.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button373.Image = CType(resources.GetObject("Button373.Image"), System.Drawing.Image)
        Me.Button373.Location = New System.Drawing.Point(88, 291)
        Me.Button373.Name = "Button373"
        Me.Button373.Size = New System.Drawing.Size(25, 29)
        Me.Button373.TabIndex = 1469
        Me.Button373.UseVisualStyleBackColor = True
        '
        'Button398
        '
        Me.Button398.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button398.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button398.Location = New System.Drawing.Point(215, 717)
        Me.Button398.Name = "Button398"
        Me.Button398.Size = New System.Drawing.Size(25, 29)
        Me.Button398.TabIndex = 1501
        Me.Button398.Text = "I"
        Me.Button398.UseVisualStyleBackColor = True
        '
        'Button382
        '
        Me.Button382.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button382.Image = CType(resources.GetObject("Button382.Image"), System.Drawing.Image)
        Me.Button382.Location = New System.Drawing.Point(146, 660)
        Me.Button382.Name = "Button382"
        Me.Button382.Size = New System.Drawing.Size(25, 29)
        Me.Button382.TabIndex = 1479
        Me.Button382.UseVisualStyleBackColor = True
        '
        'Button399
        '
        Me.Button399.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button399.Location = New System.Drawing.Point(244, 717)
        Me.Button399.Name = "Button399"
        Me.Button399.Size = New System.Drawing.Size(25, 29)
        Me.Button399.TabIndex = 1500
        Me.Button399.Text = "B"
        Me.Button399.UseVisualStyleBackColor = True
        '
        'Button381
        '
        Me.Button381.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button381.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button381.Image = CType(resources.GetObject("Button381.Image"), System.Drawing.Image)
        Me.Button381.Location = New System.Drawing.Point(117, 660)
        Me.Button381.Name = "Button381"
        Me.Button381.Size = New System.Drawing.Size(25, 29)
        Me.Button381.TabIndex = 1480
        Me.Button381.UseVisualStyleBackColor = True
        '
        'Label134
        '
        Me.Label134.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label134.BackColor = System.Drawing.Color.White
        Me.Label134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label134.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label134.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label134.Location = New System.Drawing.Point(316, 718)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(50, 27)
        Me.Label134.TabIndex = 1498
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button380
        '
        Me.Button380.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button380.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button380.Image = CType(resources.GetObject("Button380.Image"), System.Drawing.Image)
        Me.Button380.Location = New System.Drawing.Point(89, 661)
        Me.Button380.Name = "Button380"
        Me.Button380.Size = New System.Drawing.Size(25, 29)
        Me.Button380.TabIndex = 1481
        Me.Button380.UseVisualStyleBackColor = True
        '
        'Label135
        '
        Me.Label135.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label135.BackColor = System.Drawing.Color.White
        Me.Label135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label135.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label135.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label135.Location = New System.Drawing.Point(373, 718)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(157, 27)
        Me.Label135.TabIndex = 1497
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button389
        '
        Me.Button389.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button389.Image = CType(resources.GetObject("Button389.Image"), System.Drawing.Image)
        Me.Button389.Location = New System.Drawing.Point(146, 689)
        Me.Button389.Name = "Button389"
        Me.Button389.Size = New System.Drawing.Size(25, 29)
        Me.Button389.TabIndex = 1491
        Me.Button389.UseVisualStyleBackColor = True
        '
        'Button400
        '
        Me.Button400.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button400.Location = New System.Drawing.Point(286, 717)
        Me.Button400.Name = "Button400"
        Me.Button400.Size = New System.Drawing.Size(27, 29)
        Me.Button400.TabIndex = 1496
        Me.Button400.Text = "F"
        Me.Button400.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button400.UseVisualStyleBackColor = True
        '
        'Button388
        '
        Me.Button388.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button388.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button388.Image = CType(resources.GetObject("Button388.Image"), System.Drawing.Image)
        Me.Button388.Location = New System.Drawing.Point(117, 689)
        Me.Button388.Name = "Button388"
        Me.Button388.Size = New System.Drawing.Size(25, 29)
        Me.Button388.TabIndex = 1492
        Me.Button388.UseVisualStyleBackColor = True
        '
        'TextBox202
        '
        Me.TextBox202.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox202.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox202.Location = New System.Drawing.Point(541, 718)
        Me.TextBox202.Multiline = True
        Me.TextBox202.Name = "TextBox202"
        Me.TextBox202.Size = New System.Drawing.Size(50, 27)
        Me.TextBox202.TabIndex = 1495
        '
        'Button387
        '
        Me.Button387.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button387.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button387.Image = CType(resources.GetObject("Button387.Image"), System.Drawing.Image)
        Me.Button387.Location = New System.Drawing.Point(89, 690)
        Me.Button387.Name = "Button387"
        Me.Button387.Size = New System.Drawing.Size(25, 29)
        Me.Button387.TabIndex = 1493
        Me.Button387.UseVisualStyleBackColor = True
        '
        'TextBox203
        '
        Me.TextBox203.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox203.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox203.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox203.Location = New System.Drawing.Point(726, 718)
        Me.TextBox203.Multiline = True
        Me.TextBox203.Name = "TextBox203"
        Me.TextBox203.Size = New System.Drawing.Size(50, 27)
        Me.TextBox203.TabIndex = 1494
        '
        'Button396
        '
        Me.Button396.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button396.Image = CType(resources.GetObject("Button396.Image"), System.Drawing.Image)
        Me.Button396.Location = New System.Drawing.Point(146, 718)
        Me.Button396.Name = "Button396"
        Me.Button396.Size = New System.Drawing.Size(25, 29)
        Me.Button396.TabIndex = 1503
        Me.Button396.UseVisualStyleBackColor = True
        '
        'CheckBox59
        '
        Me.CheckBox59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox59.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox59.Location = New System.Drawing.Point(901, 719)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(137, 23)
        Me.CheckBox59.TabIndex = 1499
        Me.CheckBox59.Text = "عامود سعر الوحدة ع"
        Me.CheckBox59.UseVisualStyleBackColor = False
        '
        'Button395
        '
        Me.Button395.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button395.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button395.Image = CType(resources.GetObject("Button395.Image"), System.Drawing.Image)
        Me.Button395.Location = New System.Drawing.Point(117, 718)
        Me.Button395.Name = "Button395"
        Me.Button395.Size = New System.Drawing.Size(25, 29)
        Me.Button395.TabIndex = 1504
        Me.Button395.UseVisualStyleBackColor = True
        '
        'Button390
        '
        Me.Button390.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button390.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button390.Location = New System.Drawing.Point(186, 688)
        Me.Button390.Name = "Button390"
        Me.Button390.Size = New System.Drawing.Size(25, 29)
        Me.Button390.TabIndex = 1490
        Me.Button390.Text = "U"
        Me.Button390.UseVisualStyleBackColor = True
        '
        'Button394
        '
        Me.Button394.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button394.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button394.Image = CType(resources.GetObject("Button394.Image"), System.Drawing.Image)
        Me.Button394.Location = New System.Drawing.Point(89, 719)
        Me.Button394.Name = "Button394"
        Me.Button394.Size = New System.Drawing.Size(25, 29)
        Me.Button394.TabIndex = 1505
        Me.Button394.UseVisualStyleBackColor = True
        '
        'Button391
        '
        Me.Button391.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button391.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button391.Location = New System.Drawing.Point(215, 688)
        Me.Button391.Name = "Button391"
        Me.Button391.Size = New System.Drawing.Size(25, 29)
        Me.Button391.TabIndex = 1489
        Me.Button391.Text = "I"
        Me.Button391.UseVisualStyleBackColor = True
        '
        'Button403
        '
        Me.Button403.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button403.Image = CType(resources.GetObject("Button403.Image"), System.Drawing.Image)
        Me.Button403.Location = New System.Drawing.Point(146, 131)
        Me.Button403.Name = "Button403"
        Me.Button403.Size = New System.Drawing.Size(25, 29)
        Me.Button403.TabIndex = 1098
        Me.Button403.UseVisualStyleBackColor = True
        '
        'Button392
        '
        Me.Button392.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button392.Location = New System.Drawing.Point(244, 688)
        Me.Button392.Name = "Button392"
        Me.Button392.Size = New System.Drawing.Size(25, 29)
        Me.Button392.TabIndex = 1488
        Me.Button392.Text = "B"
        Me.Button392.UseVisualStyleBackColor = True
        '
        'Button402
        '
        Me.Button402.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button402.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button402.Image = CType(resources.GetObject("Button402.Image"), System.Drawing.Image)
        Me.Button402.Location = New System.Drawing.Point(117, 131)
        Me.Button402.Name = "Button402"
        Me.Button402.Size = New System.Drawing.Size(25, 29)
        Me.Button402.TabIndex = 1099
        Me.Button402.UseVisualStyleBackColor = True
        '
        'Label132
        '
        Me.Label132.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label132.BackColor = System.Drawing.Color.White
        Me.Label132.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label132.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label132.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label132.Location = New System.Drawing.Point(316, 689)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(50, 27)
        Me.Label132.TabIndex = 1486
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button401
        '
        Me.Button401.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button401.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button401.Image = CType(resources.GetObject("Button401.Image"), System.Drawing.Image)
        Me.Button401.Location = New System.Drawing.Point(88, 131)
        Me.Button401.Name = "Button401"
        Me.Button401.Size = New System.Drawing.Size(25, 29)
        Me.Button401.TabIndex = 1100
        Me.Button401.UseVisualStyleBackColor = True
        '
        'Label133
        '
        Me.Label133.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label133.BackColor = System.Drawing.Color.White
        Me.Label133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label133.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label133.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label133.Location = New System.Drawing.Point(373, 689)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(157, 27)
        Me.Label133.TabIndex = 1485
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button418
        '
        Me.Button418.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button418.Image = CType(resources.GetObject("Button418.Image"), System.Drawing.Image)
        Me.Button418.Location = New System.Drawing.Point(146, 747)
        Me.Button418.Name = "Button418"
        Me.Button418.Size = New System.Drawing.Size(25, 29)
        Me.Button418.TabIndex = 1538
        Me.Button418.UseVisualStyleBackColor = True
        '
        'Button393
        '
        Me.Button393.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button393.Location = New System.Drawing.Point(286, 688)
        Me.Button393.Name = "Button393"
        Me.Button393.Size = New System.Drawing.Size(27, 29)
        Me.Button393.TabIndex = 1484
        Me.Button393.Text = "F"
        Me.Button393.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button393.UseVisualStyleBackColor = True
        '
        'Button417
        '
        Me.Button417.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button417.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button417.Image = CType(resources.GetObject("Button417.Image"), System.Drawing.Image)
        Me.Button417.Location = New System.Drawing.Point(117, 747)
        Me.Button417.Name = "Button417"
        Me.Button417.Size = New System.Drawing.Size(25, 29)
        Me.Button417.TabIndex = 1539
        Me.Button417.UseVisualStyleBackColor = True
        '
        'TextBox200
        '
        Me.TextBox200.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox200.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox200.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox200.Location = New System.Drawing.Point(541, 689)
        Me.TextBox200.Multiline = True
        Me.TextBox200.Name = "TextBox200"
        Me.TextBox200.Size = New System.Drawing.Size(50, 27)
        Me.TextBox200.TabIndex = 1483
        '
        'Button416
        '
        Me.Button416.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button416.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button416.Image = CType(resources.GetObject("Button416.Image"), System.Drawing.Image)
        Me.Button416.Location = New System.Drawing.Point(89, 748)
        Me.Button416.Name = "Button416"
        Me.Button416.Size = New System.Drawing.Size(25, 29)
        Me.Button416.TabIndex = 1540
        Me.Button416.UseVisualStyleBackColor = True
        '
        'TextBox201
        '
        Me.TextBox201.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox201.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox201.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox201.Location = New System.Drawing.Point(726, 689)
        Me.TextBox201.Multiline = True
        Me.TextBox201.Name = "TextBox201"
        Me.TextBox201.Size = New System.Drawing.Size(50, 27)
        Me.TextBox201.TabIndex = 1482
        '
        'Button432
        '
        Me.Button432.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button432.Image = CType(resources.GetObject("Button432.Image"), System.Drawing.Image)
        Me.Button432.Location = New System.Drawing.Point(146, 33)
        Me.Button432.Name = "Button432"
        Me.Button432.Size = New System.Drawing.Size(25, 29)
        Me.Button432.TabIndex = 1567
        Me.Button432.UseVisualStyleBackColor = True
        '
        'CheckBox58
        '
        Me.CheckBox58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox58.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox58.Location = New System.Drawing.Point(928, 690)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(110, 23)
        Me.CheckBox58.TabIndex = 1487
        Me.CheckBox58.Text = "عامود الوحدة ع"
        Me.CheckBox58.UseVisualStyleBackColor = False
        '
        'Button431
        '
        Me.Button431.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button431.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button431.Image = CType(resources.GetObject("Button431.Image"), System.Drawing.Image)
        Me.Button431.Location = New System.Drawing.Point(117, 33)
        Me.Button431.Name = "Button431"
        Me.Button431.Size = New System.Drawing.Size(25, 29)
        Me.Button431.TabIndex = 1568
        Me.Button431.UseVisualStyleBackColor = True
        '
        'Button383
        '
        Me.Button383.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button383.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button383.Location = New System.Drawing.Point(186, 659)
        Me.Button383.Name = "Button383"
        Me.Button383.Size = New System.Drawing.Size(25, 29)
        Me.Button383.TabIndex = 1478
        Me.Button383.Text = "U"
        Me.Button383.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox24.Location = New System.Drawing.Point(920, 65)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(118, 23)
        Me.CheckBox24.TabIndex = 1072
        Me.CheckBox24.Text = "عامود رمز المادة"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'Button384
        '
        Me.Button384.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button384.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button384.Location = New System.Drawing.Point(215, 659)
        Me.Button384.Name = "Button384"
        Me.Button384.Size = New System.Drawing.Size(25, 29)
        Me.Button384.TabIndex = 1477
        Me.Button384.Text = "I"
        Me.Button384.UseVisualStyleBackColor = True
        '
        'TextBox93
        '
        Me.TextBox93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox93.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox93.Location = New System.Drawing.Point(668, 34)
        Me.TextBox93.Multiline = True
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(50, 27)
        Me.TextBox93.TabIndex = 1065
        '
        'Button385
        '
        Me.Button385.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button385.Location = New System.Drawing.Point(244, 659)
        Me.Button385.Name = "Button385"
        Me.Button385.Size = New System.Drawing.Size(25, 29)
        Me.Button385.TabIndex = 1476
        Me.Button385.Text = "B"
        Me.Button385.UseVisualStyleBackColor = True
        '
        'TextBox92
        '
        Me.TextBox92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox92.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox92.Location = New System.Drawing.Point(726, 63)
        Me.TextBox92.Multiline = True
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(50, 27)
        Me.TextBox92.TabIndex = 1066
        '
        'Label130
        '
        Me.Label130.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label130.BackColor = System.Drawing.Color.White
        Me.Label130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label130.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label130.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label130.Location = New System.Drawing.Point(316, 660)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(50, 27)
        Me.Label130.TabIndex = 1474
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox91
        '
        Me.TextBox91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox91.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox91.Location = New System.Drawing.Point(599, 34)
        Me.TextBox91.Multiline = True
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(50, 27)
        Me.TextBox91.TabIndex = 1067
        '
        'Label131
        '
        Me.Label131.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label131.BackColor = System.Drawing.Color.White
        Me.Label131.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label131.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label131.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label131.Location = New System.Drawing.Point(373, 660)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(157, 27)
        Me.Label131.TabIndex = 1473
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox90
        '
        Me.TextBox90.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox90.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox90.Location = New System.Drawing.Point(541, 63)
        Me.TextBox90.Multiline = True
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(50, 27)
        Me.TextBox90.TabIndex = 1068
        '
        'Button386
        '
        Me.Button386.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button386.Location = New System.Drawing.Point(286, 659)
        Me.Button386.Name = "Button386"
        Me.Button386.Size = New System.Drawing.Size(27, 29)
        Me.Button386.TabIndex = 1472
        Me.Button386.Text = "F"
        Me.Button386.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button386.UseVisualStyleBackColor = True
        '
        'Button155
        '
        Me.Button155.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button155.Location = New System.Drawing.Point(286, 62)
        Me.Button155.Name = "Button155"
        Me.Button155.Size = New System.Drawing.Size(27, 29)
        Me.Button155.TabIndex = 1069
        Me.Button155.Text = "F"
        Me.Button155.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button155.UseVisualStyleBackColor = True
        '
        'TextBox198
        '
        Me.TextBox198.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox198.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox198.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox198.Location = New System.Drawing.Point(541, 660)
        Me.TextBox198.Multiline = True
        Me.TextBox198.Name = "TextBox198"
        Me.TextBox198.Size = New System.Drawing.Size(50, 27)
        Me.TextBox198.TabIndex = 1471
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.BackColor = System.Drawing.Color.White
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(373, 63)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(157, 27)
        Me.Label64.TabIndex = 1070
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox199
        '
        Me.TextBox199.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox199.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox199.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox199.Location = New System.Drawing.Point(726, 660)
        Me.TextBox199.Multiline = True
        Me.TextBox199.Name = "TextBox199"
        Me.TextBox199.Size = New System.Drawing.Size(50, 27)
        Me.TextBox199.TabIndex = 1470
        '
        'Label63
        '
        Me.Label63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.BackColor = System.Drawing.Color.White
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(316, 63)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(50, 27)
        Me.Label63.TabIndex = 1071
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox57
        '
        Me.CheckBox57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox57.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox57.Location = New System.Drawing.Point(929, 661)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(109, 23)
        Me.CheckBox57.TabIndex = 1475
        Me.CheckBox57.Text = "عامود الكمية ع"
        Me.CheckBox57.UseVisualStyleBackColor = False
        '
        'Button154
        '
        Me.Button154.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button154.Location = New System.Drawing.Point(244, 62)
        Me.Button154.Name = "Button154"
        Me.Button154.Size = New System.Drawing.Size(25, 29)
        Me.Button154.TabIndex = 1073
        Me.Button154.Text = "B"
        Me.Button154.UseVisualStyleBackColor = True
        '
        'Button376
        '
        Me.Button376.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button376.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button376.Location = New System.Drawing.Point(186, 291)
        Me.Button376.Name = "Button376"
        Me.Button376.Size = New System.Drawing.Size(25, 29)
        Me.Button376.TabIndex = 1466
        Me.Button376.Text = "U"
        Me.Button376.UseVisualStyleBackColor = True
        '
        'Button153
        '
        Me.Button153.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button153.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button153.Location = New System.Drawing.Point(215, 62)
        Me.Button153.Name = "Button153"
        Me.Button153.Size = New System.Drawing.Size(25, 29)
        Me.Button153.TabIndex = 1074
        Me.Button153.Text = "I"
        Me.Button153.UseVisualStyleBackColor = True
        '
        'Button377
        '
        Me.Button377.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button377.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button377.Location = New System.Drawing.Point(215, 291)
        Me.Button377.Name = "Button377"
        Me.Button377.Size = New System.Drawing.Size(25, 29)
        Me.Button377.TabIndex = 1465
        Me.Button377.Text = "I"
        Me.Button377.UseVisualStyleBackColor = True
        '
        'Button152
        '
        Me.Button152.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button152.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button152.Location = New System.Drawing.Point(186, 62)
        Me.Button152.Name = "Button152"
        Me.Button152.Size = New System.Drawing.Size(25, 29)
        Me.Button152.TabIndex = 1075
        Me.Button152.Text = "U"
        Me.Button152.UseVisualStyleBackColor = True
        '
        'Button378
        '
        Me.Button378.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button378.Location = New System.Drawing.Point(244, 291)
        Me.Button378.Name = "Button378"
        Me.Button378.Size = New System.Drawing.Size(25, 29)
        Me.Button378.TabIndex = 1464
        Me.Button378.Text = "B"
        Me.Button378.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox25.Location = New System.Drawing.Point(921, 94)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(117, 23)
        Me.CheckBox25.TabIndex = 1086
        Me.CheckBox25.Text = "عامود اسم المادة"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'Label128
        '
        Me.Label128.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label128.BackColor = System.Drawing.Color.White
        Me.Label128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label128.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label128.Location = New System.Drawing.Point(316, 292)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(50, 27)
        Me.Label128.TabIndex = 1462
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox96
        '
        Me.TextBox96.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox96.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox96.Location = New System.Drawing.Point(726, 92)
        Me.TextBox96.Multiline = True
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(50, 27)
        Me.TextBox96.TabIndex = 1079
        '
        'Label129
        '
        Me.Label129.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label129.BackColor = System.Drawing.Color.White
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label129.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label129.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label129.Location = New System.Drawing.Point(373, 292)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(157, 27)
        Me.Label129.TabIndex = 1461
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox94
        '
        Me.TextBox94.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox94.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox94.Location = New System.Drawing.Point(541, 92)
        Me.TextBox94.Multiline = True
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(50, 27)
        Me.TextBox94.TabIndex = 1080
        '
        'Button379
        '
        Me.Button379.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button379.Location = New System.Drawing.Point(286, 291)
        Me.Button379.Name = "Button379"
        Me.Button379.Size = New System.Drawing.Size(27, 29)
        Me.Button379.TabIndex = 1460
        Me.Button379.Text = "F"
        Me.Button379.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button379.UseVisualStyleBackColor = True
        '
        'Button162
        '
        Me.Button162.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button162.Location = New System.Drawing.Point(286, 91)
        Me.Button162.Name = "Button162"
        Me.Button162.Size = New System.Drawing.Size(27, 29)
        Me.Button162.TabIndex = 1083
        Me.Button162.Text = "F"
        Me.Button162.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button162.UseVisualStyleBackColor = True
        '
        'TextBox196
        '
        Me.TextBox196.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox196.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox196.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox196.Location = New System.Drawing.Point(541, 292)
        Me.TextBox196.Multiline = True
        Me.TextBox196.Name = "TextBox196"
        Me.TextBox196.Size = New System.Drawing.Size(50, 27)
        Me.TextBox196.TabIndex = 1459
        '
        'Label66
        '
        Me.Label66.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.BackColor = System.Drawing.Color.White
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(373, 92)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(157, 27)
        Me.Label66.TabIndex = 1081
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox197
        '
        Me.TextBox197.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox197.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox197.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox197.Location = New System.Drawing.Point(726, 292)
        Me.TextBox197.Multiline = True
        Me.TextBox197.Name = "TextBox197"
        Me.TextBox197.Size = New System.Drawing.Size(50, 27)
        Me.TextBox197.TabIndex = 1458
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.BackColor = System.Drawing.Color.White
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(316, 92)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(50, 27)
        Me.Label65.TabIndex = 1082
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox56
        '
        Me.CheckBox56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox56.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox56.Location = New System.Drawing.Point(933, 294)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(105, 23)
        Me.CheckBox56.TabIndex = 1463
        Me.CheckBox56.Text = "عامود الإرتفاع"
        Me.CheckBox56.UseVisualStyleBackColor = False
        '
        'Button161
        '
        Me.Button161.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button161.Location = New System.Drawing.Point(244, 91)
        Me.Button161.Name = "Button161"
        Me.Button161.Size = New System.Drawing.Size(25, 29)
        Me.Button161.TabIndex = 1084
        Me.Button161.Text = "B"
        Me.Button161.UseVisualStyleBackColor = True
        '
        'Button369
        '
        Me.Button369.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button369.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button369.Location = New System.Drawing.Point(186, 262)
        Me.Button369.Name = "Button369"
    End Sub
End Class
