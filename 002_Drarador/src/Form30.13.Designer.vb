Partial Class Form30
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Me.Button369.Size = New System.Drawing.Size(25, 29)
        Me.Button369.TabIndex = 1454
        Me.Button369.Text = "U"
        Me.Button369.UseVisualStyleBackColor = True
        '
        'Button160
        '
        Me.Button160.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button160.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button160.Location = New System.Drawing.Point(215, 91)
        Me.Button160.Name = "Button160"
        Me.Button160.Size = New System.Drawing.Size(25, 29)
        Me.Button160.TabIndex = 1085
        Me.Button160.Text = "I"
        Me.Button160.UseVisualStyleBackColor = True
        '
        'Button370
        '
        Me.Button370.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button370.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button370.Location = New System.Drawing.Point(215, 262)
        Me.Button370.Name = "Button370"
        Me.Button370.Size = New System.Drawing.Size(25, 29)
        Me.Button370.TabIndex = 1453
        Me.Button370.Text = "I"
        Me.Button370.UseVisualStyleBackColor = True
        '
        'Button159
        '
        Me.Button159.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button159.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button159.Location = New System.Drawing.Point(186, 91)
        Me.Button159.Name = "Button159"
        Me.Button159.Size = New System.Drawing.Size(25, 29)
        Me.Button159.TabIndex = 1086
        Me.Button159.Text = "U"
        Me.Button159.UseVisualStyleBackColor = True
        '
        'Button371
        '
        Me.Button371.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button371.Location = New System.Drawing.Point(244, 262)
        Me.Button371.Name = "Button371"
        Me.Button371.Size = New System.Drawing.Size(25, 29)
        Me.Button371.TabIndex = 1452
        Me.Button371.Text = "B"
        Me.Button371.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox26.Location = New System.Drawing.Point(945, 163)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(93, 23)
        Me.CheckBox26.TabIndex = 1100
        Me.CheckBox26.Text = "عامود البيان"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'Label126
        '
        Me.Label126.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label126.BackColor = System.Drawing.Color.White
        Me.Label126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label126.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label126.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label126.Location = New System.Drawing.Point(316, 263)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(50, 27)
        Me.Label126.TabIndex = 1450
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox100
        '
        Me.TextBox100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox100.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox100.Location = New System.Drawing.Point(726, 161)
        Me.TextBox100.Multiline = True
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(50, 27)
        Me.TextBox100.TabIndex = 1101
        '
        'Label127
        '
        Me.Label127.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label127.BackColor = System.Drawing.Color.White
        Me.Label127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label127.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label127.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label127.Location = New System.Drawing.Point(373, 263)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(157, 27)
        Me.Label127.TabIndex = 1449
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox98
        '
        Me.TextBox98.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox98.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox98.Location = New System.Drawing.Point(541, 161)
        Me.TextBox98.Multiline = True
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(50, 27)
        Me.TextBox98.TabIndex = 1102
        '
        'Button372
        '
        Me.Button372.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button372.Location = New System.Drawing.Point(286, 262)
        Me.Button372.Name = "Button372"
        Me.Button372.Size = New System.Drawing.Size(27, 29)
        Me.Button372.TabIndex = 1448
        Me.Button372.Text = "F"
        Me.Button372.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button372.UseVisualStyleBackColor = True
        '
        'Button169
        '
        Me.Button169.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button169.Location = New System.Drawing.Point(286, 160)
        Me.Button169.Name = "Button169"
        Me.Button169.Size = New System.Drawing.Size(27, 29)
        Me.Button169.TabIndex = 1105
        Me.Button169.Text = "F"
        Me.Button169.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button169.UseVisualStyleBackColor = True
        '
        'TextBox194
        '
        Me.TextBox194.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox194.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox194.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox194.Location = New System.Drawing.Point(541, 263)
        Me.TextBox194.Multiline = True
        Me.TextBox194.Name = "TextBox194"
        Me.TextBox194.Size = New System.Drawing.Size(50, 27)
        Me.TextBox194.TabIndex = 1447
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.BackColor = System.Drawing.Color.White
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(373, 161)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(157, 27)
        Me.Label68.TabIndex = 1103
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox195
        '
        Me.TextBox195.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox195.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox195.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox195.Location = New System.Drawing.Point(726, 263)
        Me.TextBox195.Multiline = True
        Me.TextBox195.Name = "TextBox195"
        Me.TextBox195.Size = New System.Drawing.Size(50, 27)
        Me.TextBox195.TabIndex = 1446
        '
        'Label67
        '
        Me.Label67.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.BackColor = System.Drawing.Color.White
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(316, 161)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(50, 27)
        Me.Label67.TabIndex = 1104
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox55
        '
        Me.CheckBox55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox55.AutoSize = True
        Me.CheckBox55.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox55.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox55.Location = New System.Drawing.Point(936, 265)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(102, 23)
        Me.CheckBox55.TabIndex = 1451
        Me.CheckBox55.Text = "عامود العرض"
        Me.CheckBox55.UseVisualStyleBackColor = False
        '
        'Button168
        '
        Me.Button168.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button168.Location = New System.Drawing.Point(244, 160)
        Me.Button168.Name = "Button168"
        Me.Button168.Size = New System.Drawing.Size(25, 29)
        Me.Button168.TabIndex = 1106
        Me.Button168.Text = "B"
        Me.Button168.UseVisualStyleBackColor = True
        '
        'Button362
        '
        Me.Button362.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button362.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button362.Location = New System.Drawing.Point(186, 218)
        Me.Button362.Name = "Button362"
        Me.Button362.Size = New System.Drawing.Size(25, 29)
        Me.Button362.TabIndex = 1442
        Me.Button362.Text = "U"
        Me.Button362.UseVisualStyleBackColor = True
        '
        'Button167
        '
        Me.Button167.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button167.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button167.Location = New System.Drawing.Point(215, 160)
        Me.Button167.Name = "Button167"
        Me.Button167.Size = New System.Drawing.Size(25, 29)
        Me.Button167.TabIndex = 1107
        Me.Button167.Text = "I"
        Me.Button167.UseVisualStyleBackColor = True
        '
        'Button363
        '
        Me.Button363.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button363.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button363.Location = New System.Drawing.Point(215, 218)
        Me.Button363.Name = "Button363"
        Me.Button363.Size = New System.Drawing.Size(25, 29)
        Me.Button363.TabIndex = 1441
        Me.Button363.Text = "I"
        Me.Button363.UseVisualStyleBackColor = True
        '
        'Button166
        '
        Me.Button166.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button166.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button166.Location = New System.Drawing.Point(186, 160)
        Me.Button166.Name = "Button166"
        Me.Button166.Size = New System.Drawing.Size(25, 29)
        Me.Button166.TabIndex = 1108
        Me.Button166.Text = "U"
        Me.Button166.UseVisualStyleBackColor = True
        '
        'Button364
        '
        Me.Button364.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button364.Location = New System.Drawing.Point(244, 218)
        Me.Button364.Name = "Button364"
        Me.Button364.Size = New System.Drawing.Size(25, 29)
        Me.Button364.TabIndex = 1440
        Me.Button364.Text = "B"
        Me.Button364.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox27.Location = New System.Drawing.Point(939, 192)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(99, 23)
        Me.CheckBox27.TabIndex = 1114
        Me.CheckBox27.Text = "عامود القياس"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'Label124
        '
        Me.Label124.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label124.BackColor = System.Drawing.Color.White
        Me.Label124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label124.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label124.Location = New System.Drawing.Point(316, 219)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(50, 27)
        Me.Label124.TabIndex = 1438
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox104
        '
        Me.TextBox104.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox104.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox104.Location = New System.Drawing.Point(726, 190)
        Me.TextBox104.Multiline = True
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(50, 27)
        Me.TextBox104.TabIndex = 1112
        '
        'Label125
        '
        Me.Label125.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label125.BackColor = System.Drawing.Color.White
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(373, 219)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(157, 27)
        Me.Label125.TabIndex = 1437
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox102
        '
        Me.TextBox102.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox102.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox102.Location = New System.Drawing.Point(541, 190)
        Me.TextBox102.Multiline = True
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(50, 27)
        Me.TextBox102.TabIndex = 1113
        '
        'Button365
        '
        Me.Button365.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button365.Location = New System.Drawing.Point(286, 218)
        Me.Button365.Name = "Button365"
        Me.Button365.Size = New System.Drawing.Size(27, 29)
        Me.Button365.TabIndex = 1436
        Me.Button365.Text = "F"
        Me.Button365.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button365.UseVisualStyleBackColor = True
        '
        'Button176
        '
        Me.Button176.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button176.Location = New System.Drawing.Point(286, 189)
        Me.Button176.Name = "Button176"
        Me.Button176.Size = New System.Drawing.Size(27, 29)
        Me.Button176.TabIndex = 1116
        Me.Button176.Text = "F"
        Me.Button176.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button176.UseVisualStyleBackColor = True
        '
        'TextBox192
        '
        Me.TextBox192.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox192.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox192.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox192.Location = New System.Drawing.Point(541, 219)
        Me.TextBox192.Multiline = True
        Me.TextBox192.Name = "TextBox192"
        Me.TextBox192.Size = New System.Drawing.Size(50, 27)
        Me.TextBox192.TabIndex = 1435
        '
        'Label70
        '
        Me.Label70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label70.BackColor = System.Drawing.Color.White
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(373, 190)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(157, 27)
        Me.Label70.TabIndex = 1114
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox193
        '
        Me.TextBox193.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox193.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox193.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox193.Location = New System.Drawing.Point(726, 219)
        Me.TextBox193.Multiline = True
        Me.TextBox193.Name = "TextBox193"
        Me.TextBox193.Size = New System.Drawing.Size(50, 27)
        Me.TextBox193.TabIndex = 1434
        '
        'Label69
        '
        Me.Label69.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.BackColor = System.Drawing.Color.White
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label69.Location = New System.Drawing.Point(316, 190)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(50, 27)
        Me.Label69.TabIndex = 1115
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox54
        '
        Me.CheckBox54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox54.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox54.Location = New System.Drawing.Point(946, 221)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(92, 23)
        Me.CheckBox54.TabIndex = 1439
        Me.CheckBox54.Text = "عامود اللون"
        Me.CheckBox54.UseVisualStyleBackColor = False
        '
        'Button175
        '
        Me.Button175.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button175.Location = New System.Drawing.Point(244, 189)
        Me.Button175.Name = "Button175"
        Me.Button175.Size = New System.Drawing.Size(25, 29)
        Me.Button175.TabIndex = 1117
        Me.Button175.Text = "B"
        Me.Button175.UseVisualStyleBackColor = True
        '
        'Button174
        '
        Me.Button174.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button174.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button174.Location = New System.Drawing.Point(215, 189)
        Me.Button174.Name = "Button174"
        Me.Button174.Size = New System.Drawing.Size(25, 29)
        Me.Button174.TabIndex = 1118
        Me.Button174.Text = "I"
        Me.Button174.UseVisualStyleBackColor = True
        '
        'Button173
        '
        Me.Button173.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button173.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button173.Location = New System.Drawing.Point(186, 189)
        Me.Button173.Name = "Button173"
        Me.Button173.Size = New System.Drawing.Size(25, 29)
        Me.Button173.TabIndex = 1119
        Me.Button173.Text = "U"
        Me.Button173.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox28.Location = New System.Drawing.Point(942, 336)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(96, 23)
        Me.CheckBox28.TabIndex = 1128
        Me.CheckBox28.Text = "عامود الكمية"
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'TextBox108
        '
        Me.TextBox108.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox108.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox108.Location = New System.Drawing.Point(726, 335)
        Me.TextBox108.Multiline = True
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(50, 27)
        Me.TextBox108.TabIndex = 1122
        '
        'TextBox106
        '
        Me.TextBox106.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox106.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox106.Location = New System.Drawing.Point(541, 335)
        Me.TextBox106.Multiline = True
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Size = New System.Drawing.Size(50, 27)
        Me.TextBox106.TabIndex = 1124
        '
        'Button183
        '
        Me.Button183.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button183.Location = New System.Drawing.Point(286, 334)
        Me.Button183.Name = "Button183"
        Me.Button183.Size = New System.Drawing.Size(27, 29)
        Me.Button183.TabIndex = 1125
        Me.Button183.Text = "F"
        Me.Button183.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button183.UseVisualStyleBackColor = True
        '
        'Label72
        '
        Me.Label72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.BackColor = System.Drawing.Color.White
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(373, 335)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(157, 27)
        Me.Label72.TabIndex = 1126
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label71.BackColor = System.Drawing.Color.White
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(316, 335)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(50, 27)
        Me.Label71.TabIndex = 1127
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button182
        '
        Me.Button182.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button182.Location = New System.Drawing.Point(244, 334)
        Me.Button182.Name = "Button182"
        Me.Button182.Size = New System.Drawing.Size(25, 29)
        Me.Button182.TabIndex = 1129
        Me.Button182.Text = "B"
        Me.Button182.UseVisualStyleBackColor = True
        '
        'Button181
        '
        Me.Button181.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button181.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button181.Location = New System.Drawing.Point(215, 334)
        Me.Button181.Name = "Button181"
        Me.Button181.Size = New System.Drawing.Size(25, 29)
        Me.Button181.TabIndex = 1130
        Me.Button181.Text = "I"
        Me.Button181.UseVisualStyleBackColor = True
        '
        'Button180
        '
        Me.Button180.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button180.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button180.Location = New System.Drawing.Point(186, 334)
        Me.Button180.Name = "Button180"
        Me.Button180.Size = New System.Drawing.Size(25, 29)
        Me.Button180.TabIndex = 1131
        Me.Button180.Text = "U"
        Me.Button180.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox29.Location = New System.Drawing.Point(943, 365)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(95, 23)
        Me.CheckBox29.TabIndex = 1142
        Me.CheckBox29.Text = "عامود الهدية"
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'TextBox112
        '
        Me.TextBox112.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox112.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox112.Location = New System.Drawing.Point(726, 364)
        Me.TextBox112.Multiline = True
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(50, 27)
        Me.TextBox112.TabIndex = 1136
        '
        'TextBox110
        '
        Me.TextBox110.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox110.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox110.Location = New System.Drawing.Point(541, 364)
        Me.TextBox110.Multiline = True
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(50, 27)
        Me.TextBox110.TabIndex = 1138
        '
        'Button190
        '
        Me.Button190.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button190.Location = New System.Drawing.Point(286, 363)
        Me.Button190.Name = "Button190"
        Me.Button190.Size = New System.Drawing.Size(27, 29)
        Me.Button190.TabIndex = 1139
        Me.Button190.Text = "F"
        Me.Button190.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button190.UseVisualStyleBackColor = True
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label74.BackColor = System.Drawing.Color.White
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(373, 364)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(157, 27)
        Me.Label74.TabIndex = 1140
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label73.BackColor = System.Drawing.Color.White
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(316, 364)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(50, 27)
        Me.Label73.TabIndex = 1141
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button189
        '
        Me.Button189.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button189.Location = New System.Drawing.Point(244, 363)
        Me.Button189.Name = "Button189"
        Me.Button189.Size = New System.Drawing.Size(25, 29)
        Me.Button189.TabIndex = 1143
        Me.Button189.Text = "B"
        Me.Button189.UseVisualStyleBackColor = True
        '
        'Button188
        '
        Me.Button188.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button188.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button188.Location = New System.Drawing.Point(215, 363)
        Me.Button188.Name = "Button188"
        Me.Button188.Size = New System.Drawing.Size(25, 29)
        Me.Button188.TabIndex = 1144
        Me.Button188.Text = "I"
        Me.Button188.UseVisualStyleBackColor = True
        '
        'Button187
        '
        Me.Button187.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button187.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button187.Location = New System.Drawing.Point(186, 363)
        Me.Button187.Name = "Button187"
        Me.Button187.Size = New System.Drawing.Size(25, 29)
        Me.Button187.TabIndex = 1145
        Me.Button187.Text = "U"
        Me.Button187.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox30.Location = New System.Drawing.Point(941, 394)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(97, 23)
        Me.CheckBox30.TabIndex = 1156
        Me.CheckBox30.Text = "عامود الوحدة"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'TextBox116
        '
        Me.TextBox116.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox116.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox116.Location = New System.Drawing.Point(726, 393)
        Me.TextBox116.Multiline = True
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Size = New System.Drawing.Size(50, 27)
        Me.TextBox116.TabIndex = 1150
        '
        'TextBox114
        '
        Me.TextBox114.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox114.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox114.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox114.Location = New System.Drawing.Point(541, 393)
        Me.TextBox114.Multiline = True
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Size = New System.Drawing.Size(50, 27)
        Me.TextBox114.TabIndex = 1152
        '
        'Button197
        '
        Me.Button197.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button197.Location = New System.Drawing.Point(286, 392)
        Me.Button197.Name = "Button197"
        Me.Button197.Size = New System.Drawing.Size(27, 29)
        Me.Button197.TabIndex = 1153
        Me.Button197.Text = "F"
        Me.Button197.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button197.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label76.BackColor = System.Drawing.Color.White
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(373, 393)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(157, 27)
        Me.Label76.TabIndex = 1154
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label75.BackColor = System.Drawing.Color.White
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(316, 393)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(50, 27)
        Me.Label75.TabIndex = 1155
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button196
        '
        Me.Button196.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button196.Location = New System.Drawing.Point(244, 392)
        Me.Button196.Name = "Button196"
        Me.Button196.Size = New System.Drawing.Size(25, 29)
        Me.Button196.TabIndex = 1157
        Me.Button196.Text = "B"
        Me.Button196.UseVisualStyleBackColor = True
        '
        'Button195
        '
        Me.Button195.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button195.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button195.Location = New System.Drawing.Point(215, 392)
        Me.Button195.Name = "Button195"
        Me.Button195.Size = New System.Drawing.Size(25, 29)
        Me.Button195.TabIndex = 1158
        Me.Button195.Text = "I"
        Me.Button195.UseVisualStyleBackColor = True
        '
        'Button194
        '
        Me.Button194.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button194.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button194.Location = New System.Drawing.Point(186, 392)
        Me.Button194.Name = "Button194"
        Me.Button194.Size = New System.Drawing.Size(25, 29)
        Me.Button194.TabIndex = 1159
        Me.Button194.Text = "U"
        Me.Button194.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox31.Location = New System.Drawing.Point(943, 423)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(95, 23)
        Me.CheckBox31.TabIndex = 1170
        Me.CheckBox31.Text = "عامود السعر"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'TextBox120
        '
        Me.TextBox120.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox120.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox120.Location = New System.Drawing.Point(726, 422)
        Me.TextBox120.Multiline = True
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Size = New System.Drawing.Size(50, 27)
        Me.TextBox120.TabIndex = 1164
        '
        'TextBox118
        '
        Me.TextBox118.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox118.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox118.Location = New System.Drawing.Point(541, 422)
        Me.TextBox118.Multiline = True
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Size = New System.Drawing.Size(50, 27)
        Me.TextBox118.TabIndex = 1166
        '
        'Button204
        '
        Me.Button204.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button204.Location = New System.Drawing.Point(286, 421)
        Me.Button204.Name = "Button204"
        Me.Button204.Size = New System.Drawing.Size(27, 29)
        Me.Button204.TabIndex = 1167
        Me.Button204.Text = "F"
        Me.Button204.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button204.UseVisualStyleBackColor = True
        '
        'TextBox95
        '
        Me.TextBox95.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox95.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox95.Location = New System.Drawing.Point(788, 34)
        Me.TextBox95.Multiline = True
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(50, 27)
        Me.TextBox95.TabIndex = 1390
        '
        'Label78
        '
        Me.Label78.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label78.BackColor = System.Drawing.Color.White
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label78.Location = New System.Drawing.Point(373, 422)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(157, 27)
        Me.Label78.TabIndex = 1168
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label77.BackColor = System.Drawing.Color.White
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label77.Location = New System.Drawing.Point(316, 422)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(50, 27)
        Me.Label77.TabIndex = 1169
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button203
        '
        Me.Button203.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button203.Location = New System.Drawing.Point(244, 421)
        Me.Button203.Name = "Button203"
        Me.Button203.Size = New System.Drawing.Size(25, 29)
        Me.Button203.TabIndex = 1171
        Me.Button203.Text = "B"
        Me.Button203.UseVisualStyleBackColor = True
        '
        'Button202
        '
        Me.Button202.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button202.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button202.Location = New System.Drawing.Point(215, 421)
        Me.Button202.Name = "Button202"
        Me.Button202.Size = New System.Drawing.Size(25, 29)
        Me.Button202.TabIndex = 1172
        Me.Button202.Text = "I"
        Me.Button202.UseVisualStyleBackColor = True
        '
        'Button201
        '
        Me.Button201.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button201.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button201.Location = New System.Drawing.Point(186, 421)
        Me.Button201.Name = "Button201"
        Me.Button201.Size = New System.Drawing.Size(25, 29)
        Me.Button201.TabIndex = 1173
        Me.Button201.Text = "U"
        Me.Button201.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox32.Location = New System.Drawing.Point(940, 468)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(98, 23)
        Me.CheckBox32.TabIndex = 1184
        Me.CheckBox32.Text = "عامود الخصم"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'TextBox124
        '
        Me.TextBox124.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox124.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox124.Location = New System.Drawing.Point(726, 467)
        Me.TextBox124.Multiline = True
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.Size = New System.Drawing.Size(50, 27)
        Me.TextBox124.TabIndex = 1178
        '
        'TextBox122
        '
        Me.TextBox122.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox122.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox122.Location = New System.Drawing.Point(541, 467)
        Me.TextBox122.Multiline = True
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Size = New System.Drawing.Size(50, 27)
        Me.TextBox122.TabIndex = 1180
        '
        'Button211
        '
        Me.Button211.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button211.Location = New System.Drawing.Point(286, 466)
        Me.Button211.Name = "Button211"
        Me.Button211.Size = New System.Drawing.Size(27, 29)
        Me.Button211.TabIndex = 1181
        Me.Button211.Text = "F"
        Me.Button211.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button211.UseVisualStyleBackColor = True
        '
        'Label80
        '
        Me.Label80.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label80.BackColor = System.Drawing.Color.White
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(373, 467)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(157, 27)
        Me.Label80.TabIndex = 1182
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label79.BackColor = System.Drawing.Color.White
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(316, 467)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(50, 27)
        Me.Label79.TabIndex = 1183
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button210
        '
        Me.Button210.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button210.Location = New System.Drawing.Point(244, 466)
        Me.Button210.Name = "Button210"
        Me.Button210.Size = New System.Drawing.Size(25, 29)
        Me.Button210.TabIndex = 1185
        Me.Button210.Text = "B"
        Me.Button210.UseVisualStyleBackColor = True
        '
        'Button209
        '
        Me.Button209.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button209.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button209.Location = New System.Drawing.Point(215, 466)
        Me.Button209.Name = "Button209"
        Me.Button209.Size = New System.Drawing.Size(25, 29)
        Me.Button209.TabIndex = 1186
        Me.Button209.Text = "I"
        Me.Button209.UseVisualStyleBackColor = True
        '
        'Button208
        '
        Me.Button208.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button208.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button208.Location = New System.Drawing.Point(186, 466)
        Me.Button208.Name = "Button208"
        Me.Button208.Size = New System.Drawing.Size(25, 29)
        Me.Button208.TabIndex = 1187
        Me.Button208.Text = "U"
        Me.Button208.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox33.Location = New System.Drawing.Point(931, 497)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(107, 23)
        Me.CheckBox33.TabIndex = 1198
        Me.CheckBox33.Text = "عامود الافرادي"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'TextBox128
        '
        Me.TextBox128.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox128.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox128.Location = New System.Drawing.Point(726, 496)
        Me.TextBox128.Multiline = True
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Size = New System.Drawing.Size(50, 27)
        Me.TextBox128.TabIndex = 1192
        '
        'TextBox126
        '
        Me.TextBox126.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox126.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox126.Location = New System.Drawing.Point(541, 496)
        Me.TextBox126.Multiline = True
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.Size = New System.Drawing.Size(50, 27)
        Me.TextBox126.TabIndex = 1194
        '
        'Button218
        '
        Me.Button218.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button218.Location = New System.Drawing.Point(286, 495)
        Me.Button218.Name = "Button218"
        Me.Button218.Size = New System.Drawing.Size(27, 29)
        Me.Button218.TabIndex = 1195
        Me.Button218.Text = "F"
        Me.Button218.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button218.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label82.BackColor = System.Drawing.Color.White
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(373, 496)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(157, 27)
        Me.Label82.TabIndex = 1196
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label81
        '
        Me.Label81.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label81.BackColor = System.Drawing.Color.White
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(316, 496)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(50, 27)
        Me.Label81.TabIndex = 1197
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button217
        '
        Me.Button217.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button217.Location = New System.Drawing.Point(244, 495)
        Me.Button217.Name = "Button217"
        Me.Button217.Size = New System.Drawing.Size(25, 29)
        Me.Button217.TabIndex = 1199
        Me.Button217.Text = "B"
        Me.Button217.UseVisualStyleBackColor = True
        '
        'Button216
        '
        Me.Button216.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button216.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button216.Location = New System.Drawing.Point(215, 495)
        Me.Button216.Name = "Button216"
        Me.Button216.Size = New System.Drawing.Size(25, 29)
        Me.Button216.TabIndex = 1200
        Me.Button216.Text = "I"
        Me.Button216.UseVisualStyleBackColor = True
        '
        'Button215
        '
        Me.Button215.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button215.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button215.Location = New System.Drawing.Point(186, 495)
        Me.Button215.Name = "Button215"
        Me.Button215.Size = New System.Drawing.Size(25, 29)
        Me.Button215.TabIndex = 1201
        Me.Button215.Text = "U"
        Me.Button215.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox34.Location = New System.Drawing.Point(855, 556)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(183, 23)
        Me.CheckBox34.TabIndex = 1212
        Me.CheckBox34.Text = "عامود الاجمالي بدون الضريبة"
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'TextBox132
        '
        Me.TextBox132.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox132.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox132.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox132.Location = New System.Drawing.Point(726, 554)
        Me.TextBox132.Multiline = True
        Me.TextBox132.Name = "TextBox132"
        Me.TextBox132.Size = New System.Drawing.Size(50, 27)
        Me.TextBox132.TabIndex = 1206
        '
        'TextBox130
        '
        Me.TextBox130.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox130.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox130.Location = New System.Drawing.Point(541, 554)
        Me.TextBox130.Multiline = True
        Me.TextBox130.Name = "TextBox130"
        Me.TextBox130.Size = New System.Drawing.Size(50, 27)
        Me.TextBox130.TabIndex = 1208
        '
        'Button225
        '
        Me.Button225.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button225.Location = New System.Drawing.Point(286, 553)
        Me.Button225.Name = "Button225"
        Me.Button225.Size = New System.Drawing.Size(27, 29)
        Me.Button225.TabIndex = 1209
        Me.Button225.Text = "F"
        Me.Button225.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button225.UseVisualStyleBackColor = True
        '
        'Label84
        '
        Me.Label84.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label84.BackColor = System.Drawing.Color.White
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(373, 554)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(157, 27)
        Me.Label84.TabIndex = 1210
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label83.BackColor = System.Drawing.Color.White
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(316, 554)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(50, 27)
        Me.Label83.TabIndex = 1211
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button224
        '
        Me.Button224.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button224.Location = New System.Drawing.Point(244, 553)
        Me.Button224.Name = "Button224"
        Me.Button224.Size = New System.Drawing.Size(25, 29)
        Me.Button224.TabIndex = 1213
        Me.Button224.Text = "B"
        Me.Button224.UseVisualStyleBackColor = True
        '
        'Button223
        '
        Me.Button223.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button223.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button223.Location = New System.Drawing.Point(215, 553)
        Me.Button223.Name = "Button223"
        Me.Button223.Size = New System.Drawing.Size(25, 29)
        Me.Button223.TabIndex = 1214
        Me.Button223.Text = "I"
        Me.Button223.UseVisualStyleBackColor = True
        '
        'Button222
        '
        Me.Button222.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button222.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button222.Location = New System.Drawing.Point(186, 553)
        Me.Button222.Name = "Button222"
        Me.Button222.Size = New System.Drawing.Size(25, 29)
        Me.Button222.TabIndex = 1215
        Me.Button222.Text = "U"
        Me.Button222.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox35.Location = New System.Drawing.Point(924, 632)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(114, 23)
        Me.CheckBox35.TabIndex = 1226
        Me.CheckBox35.Text = "عامود المستودع"
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'TextBox136
        '
        Me.TextBox136.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox136.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox136.Location = New System.Drawing.Point(726, 631)
        Me.TextBox136.Multiline = True
        Me.TextBox136.Name = "TextBox136"
        Me.TextBox136.Size = New System.Drawing.Size(50, 27)
        Me.TextBox136.TabIndex = 1220
        '
        'TextBox134
        '
        Me.TextBox134.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox134.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox134.Location = New System.Drawing.Point(541, 631)
        Me.TextBox134.Multiline = True
        Me.TextBox134.Name = "TextBox134"
        Me.TextBox134.Size = New System.Drawing.Size(50, 27)
        Me.TextBox134.TabIndex = 1222
        '
        'Button232
        '
        Me.Button232.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button232.Location = New System.Drawing.Point(286, 630)
        Me.Button232.Name = "Button232"
        Me.Button232.Size = New System.Drawing.Size(27, 29)
        Me.Button232.TabIndex = 1223
        Me.Button232.Text = "F"
        Me.Button232.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button232.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label86.BackColor = System.Drawing.Color.White
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label86.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(373, 631)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(157, 27)
        Me.Label86.TabIndex = 1224
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label85
        '
        Me.Label85.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label85.BackColor = System.Drawing.Color.White
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(316, 631)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(50, 27)
        Me.Label85.TabIndex = 1225
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button231
        '
        Me.Button231.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button231.Location = New System.Drawing.Point(244, 630)
        Me.Button231.Name = "Button231"
        Me.Button231.Size = New System.Drawing.Size(25, 29)
        Me.Button231.TabIndex = 1227
        Me.Button231.Text = "B"
        Me.Button231.UseVisualStyleBackColor = True
        '
        'Button230
        '
        Me.Button230.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button230.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button230.Location = New System.Drawing.Point(215, 630)
        Me.Button230.Name = "Button230"
        Me.Button230.Size = New System.Drawing.Size(25, 29)
        Me.Button230.TabIndex = 1228
        Me.Button230.Text = "I"
        Me.Button230.UseVisualStyleBackColor = True
        '
        'Button229
        '
        Me.Button229.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button229.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub

End Class
