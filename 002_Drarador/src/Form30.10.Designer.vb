Partial Class Form30
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        '
        'TextBox137
        '
        Me.TextBox137.TabIndex = 1365
        '
        'TextBox143
        '
        Me.TextBox143.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox143.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox143.Location = New System.Drawing.Point(548, 179)
        Me.TextBox143.Multiline = True
        Me.TextBox143.Name = "TextBox143"
        Me.TextBox143.Size = New System.Drawing.Size(50, 27)
        Me.TextBox143.TabIndex = 1249
        '
        'TextBox166
        '
        Me.TextBox166.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox166.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox166.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox166.Location = New System.Drawing.Point(558, 645)
        Me.TextBox166.Multiline = True
        Me.TextBox166.Name = "TextBox166"
        Me.TextBox166.Size = New System.Drawing.Size(50, 27)
        Me.TextBox166.TabIndex = 1364
        '
        'TextBox142
        '
        Me.TextBox142.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox142.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox142.Location = New System.Drawing.Point(490, 179)
        Me.TextBox142.Multiline = True
        Me.TextBox142.Name = "TextBox142"
        Me.TextBox142.Size = New System.Drawing.Size(50, 27)
        Me.TextBox142.TabIndex = 1250
        '
        'TextBox167
        '
        Me.TextBox167.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox167.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox167.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox167.Location = New System.Drawing.Point(275, 616)
        Me.TextBox167.Multiline = True
        Me.TextBox167.Name = "TextBox167"
        Me.TextBox167.Size = New System.Drawing.Size(643, 27)
        Me.TextBox167.TabIndex = 1361
        '
        'Button246
        '
        Me.Button246.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button246.Location = New System.Drawing.Point(235, 178)
        Me.Button246.Name = "Button246"
        Me.Button246.Size = New System.Drawing.Size(27, 29)
        Me.Button246.TabIndex = 1251
        Me.Button246.Text = "F"
        Me.Button246.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button246.UseVisualStyleBackColor = True
        '
        'TextBox168
        '
        Me.TextBox168.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox168.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox168.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox168.Location = New System.Drawing.Point(685, 645)
        Me.TextBox168.Multiline = True
        Me.TextBox168.Name = "TextBox168"
        Me.TextBox168.Size = New System.Drawing.Size(50, 27)
        Me.TextBox168.TabIndex = 1363
        '
        'Label90
        '
        Me.Label90.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label90.BackColor = System.Drawing.Color.White
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(322, 179)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(157, 27)
        Me.Label90.TabIndex = 1252
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox169
        '
        Me.TextBox169.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox169.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox169.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox169.Location = New System.Drawing.Point(627, 645)
        Me.TextBox169.Multiline = True
        Me.TextBox169.Name = "TextBox169"
        Me.TextBox169.Size = New System.Drawing.Size(50, 27)
        Me.TextBox169.TabIndex = 1362
        '
        'Label89
        '
        Me.Label89.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label89.BackColor = System.Drawing.Color.White
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(265, 179)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(50, 27)
        Me.Label89.TabIndex = 1253
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox45
        '
        Me.CheckBox45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox45.Location = New System.Drawing.Point(917, 618)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox45.TabIndex = 1369
        Me.CheckBox45.Text = "ملاحظة 3"
        Me.CheckBox45.UseVisualStyleBackColor = False
        '
        'Button245
        '
        Me.Button245.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button245.Location = New System.Drawing.Point(193, 178)
        Me.Button245.Name = "Button245"
        Me.Button245.Size = New System.Drawing.Size(25, 29)
        Me.Button245.TabIndex = 1255
        Me.Button245.Text = "B"
        Me.Button245.UseVisualStyleBackColor = True
        '
        'Button292
        '
        Me.Button292.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button292.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button292.Location = New System.Drawing.Point(145, 577)
        Me.Button292.Name = "Button292"
        Me.Button292.Size = New System.Drawing.Size(25, 29)
        Me.Button292.TabIndex = 1357
        Me.Button292.Text = "U"
        Me.Button292.UseVisualStyleBackColor = True
        '
        'Button244
        '
        Me.Button244.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button244.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button244.Location = New System.Drawing.Point(164, 178)
        Me.Button244.Name = "Button244"
        Me.Button244.Size = New System.Drawing.Size(25, 29)
        Me.Button244.TabIndex = 1256
        Me.Button244.Text = "I"
        Me.Button244.UseVisualStyleBackColor = True
        '
        'Button293
        '
        Me.Button293.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button293.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button293.Location = New System.Drawing.Point(174, 577)
        Me.Button293.Name = "Button293"
        Me.Button293.Size = New System.Drawing.Size(25, 29)
        Me.Button293.TabIndex = 1356
        Me.Button293.Text = "I"
        Me.Button293.UseVisualStyleBackColor = True
        '
        'Button243
        '
        Me.Button243.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button243.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button243.Location = New System.Drawing.Point(135, 178)
        Me.Button243.Name = "Button243"
        Me.Button243.Size = New System.Drawing.Size(25, 29)
        Me.Button243.TabIndex = 1257
        Me.Button243.Text = "U"
        Me.Button243.UseVisualStyleBackColor = True
        '
        'Button294
        '
        Me.Button294.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button294.Location = New System.Drawing.Point(203, 577)
        Me.Button294.Name = "Button294"
        Me.Button294.Size = New System.Drawing.Size(25, 29)
        Me.Button294.TabIndex = 1355
        Me.Button294.Text = "B"
        Me.Button294.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox38.Location = New System.Drawing.Point(856, 208)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(140, 23)
        Me.CheckBox38.TabIndex = 1268
        Me.CheckBox38.Text = "رصيد الفاتورة النهائي"
        Me.CheckBox38.UseVisualStyleBackColor = False
        '
        'Label103
        '
        Me.Label103.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label103.BackColor = System.Drawing.Color.White
        Me.Label103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label103.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(275, 578)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(50, 27)
        Me.Label103.TabIndex = 1353
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox149
        '
        Me.TextBox149.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox149.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox149.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox149.Location = New System.Drawing.Point(617, 207)
        Me.TextBox149.Multiline = True
        Me.TextBox149.Name = "TextBox149"
        Me.TextBox149.Size = New System.Drawing.Size(50, 27)
        Me.TextBox149.TabIndex = 1261
        '
        'Label104
        '
        Me.Label104.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label104.BackColor = System.Drawing.Color.White
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label104.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(332, 578)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(157, 27)
        Me.Label104.TabIndex = 1352
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox148
        '
        Me.TextBox148.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox148.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox148.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox148.Location = New System.Drawing.Point(675, 207)
        Me.TextBox148.Multiline = True
        Me.TextBox148.Name = "TextBox148"
        Me.TextBox148.Size = New System.Drawing.Size(50, 27)
        Me.TextBox148.TabIndex = 1262
        '
        'Button295
        '
        Me.Button295.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button295.Location = New System.Drawing.Point(245, 577)
        Me.Button295.Name = "Button295"
        Me.Button295.Size = New System.Drawing.Size(27, 29)
        Me.Button295.TabIndex = 1351
        Me.Button295.Text = "F"
        Me.Button295.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button295.UseVisualStyleBackColor = True
        '
        'TextBox147
        '
        Me.TextBox147.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox147.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox147.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox147.Location = New System.Drawing.Point(548, 207)
        Me.TextBox147.Multiline = True
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Size = New System.Drawing.Size(50, 27)
        Me.TextBox147.TabIndex = 1263
        '
        'TextBox117
        '
        Me.TextBox117.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox117.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox117.Location = New System.Drawing.Point(500, 578)
        Me.TextBox117.Multiline = True
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.Size = New System.Drawing.Size(50, 27)
        Me.TextBox117.TabIndex = 1350
        '
        'TextBox146
        '
        Me.TextBox146.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox146.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox146.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox146.Location = New System.Drawing.Point(490, 207)
        Me.TextBox146.Multiline = True
        Me.TextBox146.Name = "TextBox146"
        Me.TextBox146.Size = New System.Drawing.Size(50, 27)
        Me.TextBox146.TabIndex = 1264
        '
        'TextBox121
        '
        Me.TextBox121.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox121.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox121.Location = New System.Drawing.Point(558, 578)
        Me.TextBox121.Multiline = True
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.Size = New System.Drawing.Size(50, 27)
        Me.TextBox121.TabIndex = 1349
        '
        'Button253
        '
        Me.Button253.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button253.Location = New System.Drawing.Point(235, 206)
        Me.Button253.Name = "Button253"
        Me.Button253.Size = New System.Drawing.Size(27, 29)
        Me.Button253.TabIndex = 1265
        Me.Button253.Text = "F"
        Me.Button253.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button253.UseVisualStyleBackColor = True
        '
        'TextBox125
        '
        Me.TextBox125.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox125.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox125.Location = New System.Drawing.Point(275, 549)
        Me.TextBox125.Multiline = True
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.Size = New System.Drawing.Size(643, 27)
        Me.TextBox125.TabIndex = 1346
        '
        'Label92
        '
        Me.Label92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label92.BackColor = System.Drawing.Color.White
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(322, 207)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(157, 27)
        Me.Label92.TabIndex = 1266
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox129
        '
        Me.TextBox129.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox129.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox129.Location = New System.Drawing.Point(685, 578)
        Me.TextBox129.Multiline = True
        Me.TextBox129.Name = "TextBox129"
        Me.TextBox129.Size = New System.Drawing.Size(50, 27)
        Me.TextBox129.TabIndex = 1348
        '
        'Label91
        '
        Me.Label91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label91.BackColor = System.Drawing.Color.White
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(265, 207)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(50, 27)
        Me.Label91.TabIndex = 1267
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox133
        '
        Me.TextBox133.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox133.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox133.Location = New System.Drawing.Point(627, 578)
        Me.TextBox133.Multiline = True
        Me.TextBox133.Name = "TextBox133"
        Me.TextBox133.Size = New System.Drawing.Size(50, 27)
        Me.TextBox133.TabIndex = 1347
        '
        'Button252
        '
        Me.Button252.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button252.Location = New System.Drawing.Point(193, 206)
        Me.Button252.Name = "Button252"
        Me.Button252.Size = New System.Drawing.Size(25, 29)
        Me.Button252.TabIndex = 1269
        Me.Button252.Text = "B"
        Me.Button252.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        Me.CheckBox44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox44.Location = New System.Drawing.Point(917, 551)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox44.TabIndex = 1354
        Me.CheckBox44.Text = "ملاحظة 2"
        Me.CheckBox44.UseVisualStyleBackColor = False
        '
        'Button251
        '
        Me.Button251.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button251.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button251.Location = New System.Drawing.Point(164, 206)
        Me.Button251.Name = "Button251"
        Me.Button251.Size = New System.Drawing.Size(25, 29)
        Me.Button251.TabIndex = 1270
        Me.Button251.Text = "I"
        Me.Button251.UseVisualStyleBackColor = True
        '
        'Button285
        '
        Me.Button285.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button285.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button285.Location = New System.Drawing.Point(145, 509)
        Me.Button285.Name = "Button285"
        Me.Button285.Size = New System.Drawing.Size(25, 29)
        Me.Button285.TabIndex = 1342
        Me.Button285.Text = "U"
        Me.Button285.UseVisualStyleBackColor = True
        '
        'Button250
        '
        Me.Button250.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button250.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button250.Location = New System.Drawing.Point(135, 206)
        Me.Button250.Name = "Button250"
        Me.Button250.Size = New System.Drawing.Size(25, 29)
        Me.Button250.TabIndex = 1271
        Me.Button250.Text = "U"
        Me.Button250.UseVisualStyleBackColor = True
        '
        'Button286
        '
        Me.Button286.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button286.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button286.Location = New System.Drawing.Point(174, 509)
        Me.Button286.Name = "Button286"
        Me.Button286.Size = New System.Drawing.Size(25, 29)
        Me.Button286.TabIndex = 1341
        Me.Button286.Text = "I"
        Me.Button286.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox39.Location = New System.Drawing.Point(827, 236)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(169, 23)
        Me.CheckBox39.TabIndex = 1282
        Me.CheckBox39.Text = "رصيد الفاتورة النهائي كتابة"
        Me.CheckBox39.UseVisualStyleBackColor = False
        '
        'Button287
        '
        Me.Button287.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button287.Location = New System.Drawing.Point(203, 509)
        Me.Button287.Name = "Button287"
        Me.Button287.Size = New System.Drawing.Size(25, 29)
        Me.Button287.TabIndex = 1340
        Me.Button287.Text = "B"
        Me.Button287.UseVisualStyleBackColor = True
        '
        'TextBox153
        '
        Me.TextBox153.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox153.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox153.Location = New System.Drawing.Point(617, 235)
        Me.TextBox153.Multiline = True
        Me.TextBox153.Name = "TextBox153"
        Me.TextBox153.Size = New System.Drawing.Size(50, 27)
        Me.TextBox153.TabIndex = 1275
        '
        'Label101
        '
        Me.Label101.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label101.BackColor = System.Drawing.Color.White
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label101.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(275, 510)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(50, 27)
        Me.Label101.TabIndex = 1338
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox152
        '
        Me.TextBox152.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox152.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox152.Location = New System.Drawing.Point(675, 235)
        Me.TextBox152.Multiline = True
        Me.TextBox152.Name = "TextBox152"
        Me.TextBox152.Size = New System.Drawing.Size(50, 27)
        Me.TextBox152.TabIndex = 1276
        '
        'Label102
        '
        Me.Label102.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label102.BackColor = System.Drawing.Color.White
        Me.Label102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label102.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(332, 510)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(157, 27)
        Me.Label102.TabIndex = 1337
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox151
        '
        Me.TextBox151.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox151.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox151.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox151.Location = New System.Drawing.Point(548, 235)
        Me.TextBox151.Multiline = True
        Me.TextBox151.Name = "TextBox151"
        Me.TextBox151.Size = New System.Drawing.Size(50, 27)
        Me.TextBox151.TabIndex = 1277
        '
        'Button288
        '
        Me.Button288.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button288.Location = New System.Drawing.Point(245, 509)
        Me.Button288.Name = "Button288"
        Me.Button288.Size = New System.Drawing.Size(27, 29)
        Me.Button288.TabIndex = 1336
        Me.Button288.Text = "F"
        Me.Button288.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button288.UseVisualStyleBackColor = True
        '
        'TextBox150
        '
        Me.TextBox150.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox150.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox150.Location = New System.Drawing.Point(490, 235)
        Me.TextBox150.Multiline = True
        Me.TextBox150.Name = "TextBox150"
        Me.TextBox150.Size = New System.Drawing.Size(50, 27)
        Me.TextBox150.TabIndex = 1278
        '
        'TextBox97
        '
        Me.TextBox97.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox97.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox97.Location = New System.Drawing.Point(500, 510)
        Me.TextBox97.Multiline = True
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(50, 27)
        Me.TextBox97.TabIndex = 1335
        '
        'Button260
        '
        Me.Button260.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button260.Location = New System.Drawing.Point(235, 234)
        Me.Button260.Name = "Button260"
        Me.Button260.Size = New System.Drawing.Size(27, 29)
        Me.Button260.TabIndex = 1279
        Me.Button260.Text = "F"
        Me.Button260.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button260.UseVisualStyleBackColor = True
        '
        'TextBox101
        '
        Me.TextBox101.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox101.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox101.Location = New System.Drawing.Point(558, 510)
        Me.TextBox101.Multiline = True
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(50, 27)
        Me.TextBox101.TabIndex = 1334
        '
        'Label94
        '
        Me.Label94.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label94.BackColor = System.Drawing.Color.White
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(322, 235)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(157, 27)
        Me.Label94.TabIndex = 1280
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox105
        '
        Me.TextBox105.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox105.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox105.Location = New System.Drawing.Point(275, 481)
        Me.TextBox105.Multiline = True
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(643, 27)
        Me.TextBox105.TabIndex = 1331
        '
        'Label93
        '
        Me.Label93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label93.BackColor = System.Drawing.Color.White
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label93.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(265, 235)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(50, 27)
        Me.Label93.TabIndex = 1281
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox109
        '
        Me.TextBox109.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox109.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox109.Location = New System.Drawing.Point(685, 510)
        Me.TextBox109.Multiline = True
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(50, 27)
        Me.TextBox109.TabIndex = 1333
        '
        'Button259
        '
        Me.Button259.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button259.Location = New System.Drawing.Point(193, 234)
        Me.Button259.Name = "Button259"
        Me.Button259.Size = New System.Drawing.Size(25, 29)
        Me.Button259.TabIndex = 1283
        Me.Button259.Text = "B"
        Me.Button259.UseVisualStyleBackColor = True
        '
        'TextBox113
        '
        Me.TextBox113.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox113.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox113.Location = New System.Drawing.Point(627, 510)
        Me.TextBox113.Multiline = True
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(50, 27)
        Me.TextBox113.TabIndex = 1332
        '
        'Button258
        '
        Me.Button258.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button258.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button258.Location = New System.Drawing.Point(164, 234)
        Me.Button258.Name = "Button258"
        Me.Button258.Size = New System.Drawing.Size(25, 29)
        Me.Button258.TabIndex = 1284
        Me.Button258.Text = "I"
        Me.Button258.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox43.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox43.Location = New System.Drawing.Point(917, 483)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox43.TabIndex = 1339
        Me.CheckBox43.Text = "ملاحظة 1"
        Me.CheckBox43.UseVisualStyleBackColor = False
        '
        'Button257
        '
        Me.Button257.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button257.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button257.Location = New System.Drawing.Point(135, 234)
        Me.Button257.Name = "Button257"
        Me.Button257.Size = New System.Drawing.Size(25, 29)
        Me.Button257.TabIndex = 1285
        Me.Button257.Text = "U"
        Me.Button257.UseVisualStyleBackColor = True
        '
        'Button278
        '
        Me.Button278.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button278.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button278.Location = New System.Drawing.Point(135, 355)
        Me.Button278.Name = "Button278"
        Me.Button278.Size = New System.Drawing.Size(25, 29)
        Me.Button278.TabIndex = 1327
        Me.Button278.Text = "U"
        Me.Button278.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox40.Location = New System.Drawing.Point(897, 290)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(100, 23)
        Me.CheckBox40.TabIndex = 1296
        Me.CheckBox40.Text = "اسم المستخدم"
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'Button279
        '
        Me.Button279.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button279.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button279.Location = New System.Drawing.Point(164, 355)
        Me.Button279.Name = "Button279"
        Me.Button279.Size = New System.Drawing.Size(25, 29)
        Me.Button279.TabIndex = 1326
        Me.Button279.Text = "I"
        Me.Button279.UseVisualStyleBackColor = True
        '
        'TextBox157
        '
        Me.TextBox157.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox157.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox157.Location = New System.Drawing.Point(617, 290)
        Me.TextBox157.Multiline = True
        Me.TextBox157.Name = "TextBox157"
        Me.TextBox157.Size = New System.Drawing.Size(50, 27)
        Me.TextBox157.TabIndex = 1289
        '
        'Button280
        '
        Me.Button280.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button280.Location = New System.Drawing.Point(193, 355)
        Me.Button280.Name = "Button280"
        Me.Button280.Size = New System.Drawing.Size(25, 29)
        Me.Button280.TabIndex = 1325
        Me.Button280.Text = "B"
        Me.Button280.UseVisualStyleBackColor = True
        '
        'TextBox156
        '
        Me.TextBox156.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox156.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox156.Location = New System.Drawing.Point(675, 290)
        Me.TextBox156.Multiline = True
        Me.TextBox156.Name = "TextBox156"
        Me.TextBox156.Size = New System.Drawing.Size(50, 27)
        Me.TextBox156.TabIndex = 1290
        '
        'Label99
        '
        Me.Label99.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label99.BackColor = System.Drawing.Color.White
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label99.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label99.Location = New System.Drawing.Point(265, 356)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(50, 27)
        Me.Label99.TabIndex = 1323
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox155
        '
        Me.TextBox155.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox155.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox155.Location = New System.Drawing.Point(548, 290)
        Me.TextBox155.Multiline = True
        Me.TextBox155.Name = "TextBox155"
        Me.TextBox155.Size = New System.Drawing.Size(50, 27)
        Me.TextBox155.TabIndex = 1291
        '
        'Label100
        '
        Me.Label100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label100.BackColor = System.Drawing.Color.White
        Me.Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label100.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(322, 356)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(157, 27)
        Me.Label100.TabIndex = 1322
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox154
        '
        Me.TextBox154.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox154.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox154.Location = New System.Drawing.Point(490, 290)
        Me.TextBox154.Multiline = True
        Me.TextBox154.Name = "TextBox154"
        Me.TextBox154.Size = New System.Drawing.Size(50, 27)
        Me.TextBox154.TabIndex = 1292
        '
        'Button281
        '
        Me.Button281.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button281.Location = New System.Drawing.Point(235, 355)
        Me.Button281.Name = "Button281"
        Me.Button281.Size = New System.Drawing.Size(27, 29)
        Me.Button281.TabIndex = 1321
        Me.Button281.Text = "F"
        Me.Button281.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button281.UseVisualStyleBackColor = True
        '
        'Button267
        '
        Me.Button267.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button267.Location = New System.Drawing.Point(235, 289)
        Me.Button267.Name = "Button267"
        Me.Button267.Size = New System.Drawing.Size(27, 29)
        Me.Button267.TabIndex = 1293
        Me.Button267.Text = "F"
        Me.Button267.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button267.UseVisualStyleBackColor = True
        '
        'TextBox162
        '
        Me.TextBox162.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox162.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox162.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox162.Location = New System.Drawing.Point(490, 356)
        Me.TextBox162.Multiline = True
        Me.TextBox162.Name = "TextBox162"
        Me.TextBox162.Size = New System.Drawing.Size(50, 27)
        Me.TextBox162.TabIndex = 1320
        '
        'Label96
        '
        Me.Label96.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label96.BackColor = System.Drawing.Color.White
        Me.Label96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label96.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(322, 290)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(157, 27)
        Me.Label96.TabIndex = 1294
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox163
        '
        Me.TextBox163.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox163.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox163.Location = New System.Drawing.Point(548, 356)
        Me.TextBox163.Multiline = True
        Me.TextBox163.Name = "TextBox163"
        Me.TextBox163.Size = New System.Drawing.Size(50, 27)
        Me.TextBox163.TabIndex = 1319
        '
        'Label95
        '
        Me.Label95.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label95.BackColor = System.Drawing.Color.White
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label95.Location = New System.Drawing.Point(265, 290)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(50, 27)
        Me.Label95.TabIndex = 1295
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox164
        '
        Me.TextBox164.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox164.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox164.Location = New System.Drawing.Point(675, 356)
        Me.TextBox164.Multiline = True
        Me.TextBox164.Name = "TextBox164"
        Me.TextBox164.Size = New System.Drawing.Size(50, 27)
        Me.TextBox164.TabIndex = 1318
        '
        'Button266
        '
        Me.Button266.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button266.Location = New System.Drawing.Point(193, 289)
        Me.Button266.Name = "Button266"
        Me.Button266.Size = New System.Drawing.Size(25, 29)
        Me.Button266.TabIndex = 1297
        Me.Button266.Text = "B"
        Me.Button266.UseVisualStyleBackColor = True
        '
        'TextBox165
        '
        Me.TextBox165.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox165.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox165.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox165.Location = New System.Drawing.Point(617, 356)
        Me.TextBox165.Multiline = True
        Me.TextBox165.Name = "TextBox165"
        Me.TextBox165.Size = New System.Drawing.Size(50, 27)
        Me.TextBox165.TabIndex = 1317
        '
        'Button265
        '
        Me.Button265.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button265.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button265.Location = New System.Drawing.Point(164, 289)
        Me.Button265.Name = "Button265"
        Me.Button265.Size = New System.Drawing.Size(25, 29)
        Me.Button265.TabIndex = 1298
        Me.Button265.Text = "I"
        Me.Button265.UseVisualStyleBackColor = True
        '
        'CheckBox42
        '
        Me.CheckBox42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox42.Location = New System.Drawing.Point(870, 356)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(127, 23)
        Me.CheckBox42.TabIndex = 1324
        Me.CheckBox42.Text = "الرصيد بعد الفاتورة"
        Me.CheckBox42.UseVisualStyleBackColor = False
        '
        'Button264
        '
        Me.Button264.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button264.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button264.Location = New System.Drawing.Point(135, 289)
        Me.Button264.Name = "Button264"
        Me.Button264.Size = New System.Drawing.Size(25, 29)
        Me.Button264.TabIndex = 1299
        Me.Button264.Text = "U"
        Me.Button264.UseVisualStyleBackColor = True
        '
        'Button271
        '
        Me.Button271.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button271.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button271.Location = New System.Drawing.Point(135, 318)
        Me.Button271.Name = "Button271"
        Me.Button271.Size = New System.Drawing.Size(25, 29)
        Me.Button271.TabIndex = 1313
        Me.Button271.Text = "U"
        Me.Button271.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox41.Location = New System.Drawing.Point(917, 319)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox41.TabIndex = 1310
        Me.CheckBox41.Text = "اسم البائع"
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'Button272
        '
        Me.Button272.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button272.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button272.Location = New System.Drawing.Point(164, 318)
        Me.Button272.Name = "Button272"
        Me.Button272.Size = New System.Drawing.Size(25, 29)
        Me.Button272.TabIndex = 1312
        Me.Button272.Text = "I"
        Me.Button272.UseVisualStyleBackColor = True
        '
        'TextBox161
        '
        Me.TextBox161.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox161.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox161.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox161.Location = New System.Drawing.Point(617, 319)
        Me.TextBox161.Multiline = True
        Me.TextBox161.Name = "TextBox161"
        Me.TextBox161.Size = New System.Drawing.Size(50, 27)
        Me.TextBox161.TabIndex = 1303
        '
        'Button273
        '
        Me.Button273.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button273.Location = New System.Drawing.Point(193, 318)
        Me.Button273.Name = "Button273"
        Me.Button273.Size = New System.Drawing.Size(25, 29)
        Me.Button273.TabIndex = 1311
        Me.Button273.Text = "B"
        Me.Button273.UseVisualStyleBackColor = True
        '
        'TextBox160
        '
        Me.TextBox160.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox160.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox160.Location = New System.Drawing.Point(675, 319)
        Me.TextBox160.Multiline = True
        Me.TextBox160.Name = "TextBox160"
        Me.TextBox160.Size = New System.Drawing.Size(50, 27)
        Me.TextBox160.TabIndex = 1304
        '
        'Label97
        '
        Me.Label97.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label97.BackColor = System.Drawing.Color.White
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label97.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(265, 319)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(50, 27)
        Me.Label97.TabIndex = 1309
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox159
        '
        Me.TextBox159.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox159.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox159.Location = New System.Drawing.Point(548, 319)
        Me.TextBox159.Multiline = True
        Me.TextBox159.Name = "TextBox159"
        Me.TextBox159.Size = New System.Drawing.Size(50, 27)
        Me.TextBox159.TabIndex = 1305
        '
        'Label98
        '
        Me.Label98.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label98.BackColor = System.Drawing.Color.White
        Me.Label98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label98.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(322, 319)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(157, 27)
        Me.Label98.TabIndex = 1308
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox158
        '
        Me.TextBox158.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox158.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox158.Location = New System.Drawing.Point(490, 319)
        Me.TextBox158.Multiline = True
        Me.TextBox158.Name = "TextBox158"
        Me.TextBox158.Size = New System.Drawing.Size(50, 27)
        Me.TextBox158.TabIndex = 1306
        '
        'Button274
        '
        Me.Button274.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button274.Location = New System.Drawing.Point(235, 318)
        Me.Button274.Name = "Button274"
        Me.Button274.Size = New System.Drawing.Size(27, 29)
        Me.Button274.TabIndex = 1307
        Me.Button274.Text = "F"
        Me.Button274.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button274.UseVisualStyleBackColor = True
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel5
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "الذيل"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.Button598)
        Me.TabControlPanel4.Controls.Add(Me.Button599)
        Me.TabControlPanel4.Controls.Add(Me.Button600)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox88)
        Me.TabControlPanel4.Controls.Add(Me.TextBox311)
        Me.TabControlPanel4.Controls.Add(Me.TextBox312)
        Me.TabControlPanel4.Controls.Add(Me.Button601)
        Me.TabControlPanel4.Controls.Add(Me.Label212)
        Me.TabControlPanel4.Controls.Add(Me.Label213)
        Me.TabControlPanel4.Controls.Add(Me.Button602)
        Me.TabControlPanel4.Controls.Add(Me.Button603)
        Me.TabControlPanel4.Controls.Add(Me.Button604)
        Me.TabControlPanel4.Controls.Add(Me.Button556)
        Me.TabControlPanel4.Controls.Add(Me.Button557)
        Me.TabControlPanel4.Controls.Add(Me.Button558)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox82)
        Me.TabControlPanel4.Controls.Add(Me.TextBox286)
        Me.TabControlPanel4.Controls.Add(Me.TextBox287)
        Me.TabControlPanel4.Controls.Add(Me.Button559)
        Me.TabControlPanel4.Controls.Add(Me.Label200)
        Me.TabControlPanel4.Controls.Add(Me.Label201)
        Me.TabControlPanel4.Controls.Add(Me.Button560)
        Me.TabControlPanel4.Controls.Add(Me.Button561)
        Me.TabControlPanel4.Controls.Add(Me.Button562)
        Me.TabControlPanel4.Controls.Add(Me.Label154)
        Me.TabControlPanel4.Controls.Add(Me.Label155)
        Me.TabControlPanel4.Controls.Add(Me.Label156)
        Me.TabControlPanel4.Controls.Add(Me.Label157)
        Me.TabControlPanel4.Controls.Add(Me.Label158)
        Me.TabControlPanel4.Controls.Add(Me.Label159)
        Me.TabControlPanel4.Controls.Add(Me.Label160)
        Me.TabControlPanel4.Controls.Add(Me.Label161)
        Me.TabControlPanel4.Controls.Add(Me.Button430)
        Me.TabControlPanel4.Controls.Add(Me.Button151)
        Me.TabControlPanel4.Controls.Add(Me.Button150)
        Me.TabControlPanel4.Controls.Add(Me.Button149)
        Me.TabControlPanel4.Controls.Add(Me.Button158)
        Me.TabControlPanel4.Controls.Add(Me.Button157)
        Me.TabControlPanel4.Controls.Add(Me.Button156)
        Me.TabControlPanel4.Controls.Add(Me.Button165)
        Me.TabControlPanel4.Controls.Add(Me.Button164)
        Me.TabControlPanel4.Controls.Add(Me.Button163)
        Me.TabControlPanel4.Controls.Add(Me.Button172)
        Me.TabControlPanel4.Controls.Add(Me.Button171)
        Me.TabControlPanel4.Controls.Add(Me.Button170)
        Me.TabControlPanel4.Controls.Add(Me.Button179)
        Me.TabControlPanel4.Controls.Add(Me.Label147)
        Me.TabControlPanel4.Controls.Add(Me.Button178)
        Me.TabControlPanel4.Controls.Add(Me.Button433)
        Me.TabControlPanel4.Controls.Add(Me.Button177)
        Me.TabControlPanel4.Controls.Add(Me.Button434)
        Me.TabControlPanel4.Controls.Add(Me.Button186)
        Me.TabControlPanel4.Controls.Add(Me.Button435)
        Me.TabControlPanel4.Controls.Add(Me.Button185)
        Me.TabControlPanel4.Controls.Add(Me.Label148)
        Me.TabControlPanel4.Controls.Add(Me.Button184)
        Me.TabControlPanel4.Controls.Add(Me.Label149)
        Me.TabControlPanel4.Controls.Add(Me.Button193)
        Me.TabControlPanel4.Controls.Add(Me.Button436)
        Me.TabControlPanel4.Controls.Add(Me.Button192)
        Me.TabControlPanel4.Controls.Add(Me.TextBox217)
        Me.TabControlPanel4.Controls.Add(Me.Button191)
        Me.TabControlPanel4.Controls.Add(Me.TextBox219)
        Me.TabControlPanel4.Controls.Add(Me.Button200)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox64)
        Me.TabControlPanel4.Controls.Add(Me.Button199)
        Me.TabControlPanel4.Controls.Add(Me.Button419)
        Me.TabControlPanel4.Controls.Add(Me.Button198)
        Me.TabControlPanel4.Controls.Add(Me.Button420)
        Me.TabControlPanel4.Controls.Add(Me.Button207)
        Me.TabControlPanel4.Controls.Add(Me.Button421)
        Me.TabControlPanel4.Controls.Add(Me.Button206)
        Me.TabControlPanel4.Controls.Add(Me.Label142)
        Me.TabControlPanel4.Controls.Add(Me.Button205)
        Me.TabControlPanel4.Controls.Add(Me.Label143)
        Me.TabControlPanel4.Controls.Add(Me.Button214)
        Me.TabControlPanel4.Controls.Add(Me.Button422)
        Me.TabControlPanel4.Controls.Add(Me.Button213)
        Me.TabControlPanel4.Controls.Add(Me.TextBox210)
        Me.TabControlPanel4.Controls.Add(Me.Button212)
        Me.TabControlPanel4.Controls.Add(Me.TextBox211)
        Me.TabControlPanel4.Controls.Add(Me.Button221)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox62)
        Me.TabControlPanel4.Controls.Add(Me.Button220)
        Me.TabControlPanel4.Controls.Add(Me.Button219)
        Me.TabControlPanel4.Controls.Add(Me.Button228)
        Me.TabControlPanel4.Controls.Add(Me.Button227)
        Me.TabControlPanel4.Controls.Add(Me.Button404)
        Me.TabControlPanel4.Controls.Add(Me.Button226)
        Me.TabControlPanel4.Controls.Add(Me.Button405)
        Me.TabControlPanel4.Controls.Add(Me.Button361)
        Me.TabControlPanel4.Controls.Add(Me.Button406)
        Me.TabControlPanel4.Controls.Add(Me.Button360)
        Me.TabControlPanel4.Controls.Add(Me.Label136)
    End Sub

End Class
