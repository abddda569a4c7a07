Partial Class Form30
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4() 
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Me.Label187.BackColor = System.Drawing.Color.Transparent
        Me.Label187.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label187.ForeColor = System.Drawing.Color.Navy
        Me.Label187.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label187.Location = New System.Drawing.Point(501, 739)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(86, 18)
        Me.Label187.TabIndex = 1736
        Me.Label187.Text = "التسليم والشحن"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button486
        '
        Me.Button486.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button486.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button486.Location = New System.Drawing.Point(186, 703)
        Me.Button486.Name = "Button486"
        Me.Button486.Size = New System.Drawing.Size(25, 29)
        Me.Button486.TabIndex = 1732
        Me.Button486.Text = "U"
        Me.Button486.UseVisualStyleBackColor = True
        '
        'Button487
        '
        Me.Button487.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button487.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button487.Location = New System.Drawing.Point(215, 703)
        Me.Button487.Name = "Button487"
        Me.Button487.Size = New System.Drawing.Size(25, 29)
        Me.Button487.TabIndex = 1731
        Me.Button487.Text = "I"
        Me.Button487.UseVisualStyleBackColor = True
        '
        'Button488
        '
        Me.Button488.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button488.Location = New System.Drawing.Point(244, 703)
        Me.Button488.Name = "Button488"
        Me.Button488.Size = New System.Drawing.Size(25, 29)
        Me.Button488.TabIndex = 1730
        Me.Button488.Text = "B"
        Me.Button488.UseVisualStyleBackColor = True
        '
        'Label179
        '
        Me.Label179.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label179.BackColor = System.Drawing.Color.White
        Me.Label179.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label179.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label179.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label179.Location = New System.Drawing.Point(316, 704)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(50, 27)
        Me.Label179.TabIndex = 1728
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label180
        '
        Me.Label180.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label180.BackColor = System.Drawing.Color.White
        Me.Label180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label180.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label180.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label180.Location = New System.Drawing.Point(372, 704)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(157, 27)
        Me.Label180.TabIndex = 1727
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button489
        '
        Me.Button489.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button489.Location = New System.Drawing.Point(286, 703)
        Me.Button489.Name = "Button489"
        Me.Button489.Size = New System.Drawing.Size(27, 29)
        Me.Button489.TabIndex = 1726
        Me.Button489.Text = "F"
        Me.Button489.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button489.UseVisualStyleBackColor = True
        '
        'TextBox246
        '
        Me.TextBox246.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox246.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox246.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox246.Location = New System.Drawing.Point(540, 704)
        Me.TextBox246.Multiline = True
        Me.TextBox246.Name = "TextBox246"
        Me.TextBox246.Size = New System.Drawing.Size(50, 27)
        Me.TextBox246.TabIndex = 1725
        '
        'TextBox247
        '
        Me.TextBox247.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox247.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox247.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox247.Location = New System.Drawing.Point(598, 704)
        Me.TextBox247.Multiline = True
        Me.TextBox247.Name = "TextBox247"
        Me.TextBox247.Size = New System.Drawing.Size(50, 27)
        Me.TextBox247.TabIndex = 1724
        '
        'TextBox248
        '
        Me.TextBox248.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox248.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox248.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox248.Location = New System.Drawing.Point(725, 704)
        Me.TextBox248.Multiline = True
        Me.TextBox248.Name = "TextBox248"
        Me.TextBox248.Size = New System.Drawing.Size(50, 27)
        Me.TextBox248.TabIndex = 1723
        '
        'TextBox249
        '
        Me.TextBox249.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox249.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox249.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox249.Location = New System.Drawing.Point(667, 704)
        Me.TextBox249.Multiline = True
        Me.TextBox249.Name = "TextBox249"
        Me.TextBox249.Size = New System.Drawing.Size(50, 27)
        Me.TextBox249.TabIndex = 1722
        '
        'CheckBox72
        '
        Me.CheckBox72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox72.AutoSize = True
        Me.CheckBox72.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox72.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox72.Location = New System.Drawing.Point(962, 708)
        Me.CheckBox72.Name = "CheckBox72"
        Me.CheckBox72.Size = New System.Drawing.Size(75, 23)
        Me.CheckBox72.TabIndex = 1729
        Me.CheckBox72.Text = "اضافي 4"
        Me.CheckBox72.UseVisualStyleBackColor = False
        '
        'Button490
        '
        Me.Button490.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button490.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button490.Image = CType(resources.GetObject("Button490.Image"), System.Drawing.Image)
        Me.Button490.Location = New System.Drawing.Point(88, 704)
        Me.Button490.Name = "Button490"
        Me.Button490.Size = New System.Drawing.Size(25, 29)
        Me.Button490.TabIndex = 1735
        Me.Button490.UseVisualStyleBackColor = True
        '
        'Button491
        '
        Me.Button491.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button491.Image = CType(resources.GetObject("Button491.Image"), System.Drawing.Image)
        Me.Button491.Location = New System.Drawing.Point(146, 704)
        Me.Button491.Name = "Button491"
        Me.Button491.Size = New System.Drawing.Size(25, 29)
        Me.Button491.TabIndex = 1733
        Me.Button491.UseVisualStyleBackColor = True
        '
        'Button492
        '
        Me.Button492.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button492.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button492.Image = CType(resources.GetObject("Button492.Image"), System.Drawing.Image)
        Me.Button492.Location = New System.Drawing.Point(117, 704)
        Me.Button492.Name = "Button492"
        Me.Button492.Size = New System.Drawing.Size(25, 29)
        Me.Button492.TabIndex = 1734
        Me.Button492.UseVisualStyleBackColor = True
        '
        'Button493
        '
        Me.Button493.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button493.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button493.Location = New System.Drawing.Point(186, 674)
        Me.Button493.Name = "Button493"
        Me.Button493.Size = New System.Drawing.Size(25, 29)
        Me.Button493.TabIndex = 1718
        Me.Button493.Text = "U"
        Me.Button493.UseVisualStyleBackColor = True
        '
        'Button494
        '
        Me.Button494.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button494.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button494.Location = New System.Drawing.Point(215, 674)
        Me.Button494.Name = "Button494"
        Me.Button494.Size = New System.Drawing.Size(25, 29)
        Me.Button494.TabIndex = 1717
        Me.Button494.Text = "I"
        Me.Button494.UseVisualStyleBackColor = True
        '
        'Button495
        '
        Me.Button495.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button495.Location = New System.Drawing.Point(244, 674)
        Me.Button495.Name = "Button495"
        Me.Button495.Size = New System.Drawing.Size(25, 29)
        Me.Button495.TabIndex = 1716
        Me.Button495.Text = "B"
        Me.Button495.UseVisualStyleBackColor = True
        '
        'Label181
        '
        Me.Label181.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label181.BackColor = System.Drawing.Color.White
        Me.Label181.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label181.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label181.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label181.Location = New System.Drawing.Point(316, 675)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(50, 27)
        Me.Label181.TabIndex = 1714
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label182
        '
        Me.Label182.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label182.BackColor = System.Drawing.Color.White
        Me.Label182.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label182.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label182.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label182.Location = New System.Drawing.Point(372, 675)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(157, 27)
        Me.Label182.TabIndex = 1713
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button496
        '
        Me.Button496.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button496.Location = New System.Drawing.Point(286, 674)
        Me.Button496.Name = "Button496"
        Me.Button496.Size = New System.Drawing.Size(27, 29)
        Me.Button496.TabIndex = 1712
        Me.Button496.Text = "F"
        Me.Button496.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button496.UseVisualStyleBackColor = True
        '
        'TextBox250
        '
        Me.TextBox250.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox250.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox250.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox250.Location = New System.Drawing.Point(540, 675)
        Me.TextBox250.Multiline = True
        Me.TextBox250.Name = "TextBox250"
        Me.TextBox250.Size = New System.Drawing.Size(50, 27)
        Me.TextBox250.TabIndex = 1711
        '
        'TextBox251
        '
        Me.TextBox251.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox251.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox251.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox251.Location = New System.Drawing.Point(598, 675)
        Me.TextBox251.Multiline = True
        Me.TextBox251.Name = "TextBox251"
        Me.TextBox251.Size = New System.Drawing.Size(50, 27)
        Me.TextBox251.TabIndex = 1710
        '
        'TextBox252
        '
        Me.TextBox252.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox252.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox252.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox252.Location = New System.Drawing.Point(725, 675)
        Me.TextBox252.Multiline = True
        Me.TextBox252.Name = "TextBox252"
        Me.TextBox252.Size = New System.Drawing.Size(50, 27)
        Me.TextBox252.TabIndex = 1709
        '
        'TextBox253
        '
        Me.TextBox253.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox253.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox253.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox253.Location = New System.Drawing.Point(667, 675)
        Me.TextBox253.Multiline = True
        Me.TextBox253.Name = "TextBox253"
        Me.TextBox253.Size = New System.Drawing.Size(50, 27)
        Me.TextBox253.TabIndex = 1708
        '
        'CheckBox73
        '
        Me.CheckBox73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox73.AutoSize = True
        Me.CheckBox73.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox73.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox73.Location = New System.Drawing.Point(962, 679)
        Me.CheckBox73.Name = "CheckBox73"
        Me.CheckBox73.Size = New System.Drawing.Size(75, 23)
        Me.CheckBox73.TabIndex = 1715
        Me.CheckBox73.Text = "اضافي 3"
        Me.CheckBox73.UseVisualStyleBackColor = False
        '
        'Button497
        '
        Me.Button497.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button497.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button497.Image = CType(resources.GetObject("Button497.Image"), System.Drawing.Image)
        Me.Button497.Location = New System.Drawing.Point(88, 675)
        Me.Button497.Name = "Button497"
        Me.Button497.Size = New System.Drawing.Size(25, 29)
        Me.Button497.TabIndex = 1721
        Me.Button497.UseVisualStyleBackColor = True
        '
        'Button498
        '
        Me.Button498.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button498.Image = CType(resources.GetObject("Button498.Image"), System.Drawing.Image)
        Me.Button498.Location = New System.Drawing.Point(146, 675)
        Me.Button498.Name = "Button498"
        Me.Button498.Size = New System.Drawing.Size(25, 29)
        Me.Button498.TabIndex = 1719
        Me.Button498.UseVisualStyleBackColor = True
        '
        'Button499
        '
        Me.Button499.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button499.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button499.Image = CType(resources.GetObject("Button499.Image"), System.Drawing.Image)
        Me.Button499.Location = New System.Drawing.Point(117, 675)
        Me.Button499.Name = "Button499"
        Me.Button499.Size = New System.Drawing.Size(25, 29)
        Me.Button499.TabIndex = 1720
        Me.Button499.UseVisualStyleBackColor = True
        '
        'Button500
        '
        Me.Button500.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button500.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button500.Location = New System.Drawing.Point(186, 645)
        Me.Button500.Name = "Button500"
        Me.Button500.Size = New System.Drawing.Size(25, 29)
        Me.Button500.TabIndex = 1704
        Me.Button500.Text = "U"
        Me.Button500.UseVisualStyleBackColor = True
        '
        'Button501
        '
        Me.Button501.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button501.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button501.Location = New System.Drawing.Point(215, 645)
        Me.Button501.Name = "Button501"
        Me.Button501.Size = New System.Drawing.Size(25, 29)
        Me.Button501.TabIndex = 1703
        Me.Button501.Text = "I"
        Me.Button501.UseVisualStyleBackColor = True
        '
        'Button502
        '
        Me.Button502.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button502.Location = New System.Drawing.Point(244, 645)
        Me.Button502.Name = "Button502"
        Me.Button502.Size = New System.Drawing.Size(25, 29)
        Me.Button502.TabIndex = 1702
        Me.Button502.Text = "B"
        Me.Button502.UseVisualStyleBackColor = True
        '
        'Label183
        '
        Me.Label183.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label183.BackColor = System.Drawing.Color.White
        Me.Label183.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label183.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label183.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label183.Location = New System.Drawing.Point(316, 646)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(50, 27)
        Me.Label183.TabIndex = 1700
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label184
        '
        Me.Label184.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label184.BackColor = System.Drawing.Color.White
        Me.Label184.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label184.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label184.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label184.Location = New System.Drawing.Point(372, 646)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(157, 27)
        Me.Label184.TabIndex = 1699
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button503
        '
        Me.Button503.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button503.Location = New System.Drawing.Point(286, 645)
        Me.Button503.Name = "Button503"
        Me.Button503.Size = New System.Drawing.Size(27, 29)
        Me.Button503.TabIndex = 1698
        Me.Button503.Text = "F"
        Me.Button503.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button503.UseVisualStyleBackColor = True
        '
        'TextBox254
        '
        Me.TextBox254.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox254.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox254.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox254.Location = New System.Drawing.Point(540, 646)
        Me.TextBox254.Multiline = True
        Me.TextBox254.Name = "TextBox254"
        Me.TextBox254.Size = New System.Drawing.Size(50, 27)
        Me.TextBox254.TabIndex = 1697
        '
        'TextBox255
        '
        Me.TextBox255.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox255.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox255.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox255.Location = New System.Drawing.Point(598, 646)
        Me.TextBox255.Multiline = True
        Me.TextBox255.Name = "TextBox255"
        Me.TextBox255.Size = New System.Drawing.Size(50, 27)
        Me.TextBox255.TabIndex = 1696
        '
        'TextBox256
        '
        Me.TextBox256.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox256.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox256.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox256.Location = New System.Drawing.Point(725, 646)
        Me.TextBox256.Multiline = True
        Me.TextBox256.Name = "TextBox256"
        Me.TextBox256.Size = New System.Drawing.Size(50, 27)
        Me.TextBox256.TabIndex = 1695
        '
        'TextBox257
        '
        Me.TextBox257.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox257.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox257.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox257.Location = New System.Drawing.Point(667, 646)
        Me.TextBox257.Multiline = True
        Me.TextBox257.Name = "TextBox257"
        Me.TextBox257.Size = New System.Drawing.Size(50, 27)
        Me.TextBox257.TabIndex = 1694
        '
        'CheckBox74
        '
        Me.CheckBox74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox74.AutoSize = True
        Me.CheckBox74.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox74.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox74.Location = New System.Drawing.Point(962, 650)
        Me.CheckBox74.Name = "CheckBox74"
        Me.CheckBox74.Size = New System.Drawing.Size(75, 23)
        Me.CheckBox74.TabIndex = 1701
        Me.CheckBox74.Text = "اضافي 2"
        Me.CheckBox74.UseVisualStyleBackColor = False
        '
        'Button504
        '
        Me.Button504.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button504.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button504.Image = CType(resources.GetObject("Button504.Image"), System.Drawing.Image)
        Me.Button504.Location = New System.Drawing.Point(88, 646)
        Me.Button504.Name = "Button504"
        Me.Button504.Size = New System.Drawing.Size(25, 29)
        Me.Button504.TabIndex = 1707
        Me.Button504.UseVisualStyleBackColor = True
        '
        'Button505
        '
        Me.Button505.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button505.Image = CType(resources.GetObject("Button505.Image"), System.Drawing.Image)
        Me.Button505.Location = New System.Drawing.Point(146, 646)
        Me.Button505.Name = "Button505"
        Me.Button505.Size = New System.Drawing.Size(25, 29)
        Me.Button505.TabIndex = 1705
        Me.Button505.UseVisualStyleBackColor = True
        '
        'Button506
        '
        Me.Button506.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button506.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button506.Image = CType(resources.GetObject("Button506.Image"), System.Drawing.Image)
        Me.Button506.Location = New System.Drawing.Point(117, 646)
        Me.Button506.Name = "Button506"
        Me.Button506.Size = New System.Drawing.Size(25, 29)
        Me.Button506.TabIndex = 1706
        Me.Button506.UseVisualStyleBackColor = True
        '
        'Button507
        '
        Me.Button507.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button507.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button507.Location = New System.Drawing.Point(186, 616)
        Me.Button507.Name = "Button507"
        Me.Button507.Size = New System.Drawing.Size(25, 29)
        Me.Button507.TabIndex = 1690
        Me.Button507.Text = "U"
        Me.Button507.UseVisualStyleBackColor = True
        '
        'Button508
        '
        Me.Button508.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button508.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button508.Location = New System.Drawing.Point(215, 616)
        Me.Button508.Name = "Button508"
        Me.Button508.Size = New System.Drawing.Size(25, 29)
        Me.Button508.TabIndex = 1689
        Me.Button508.Text = "I"
        Me.Button508.UseVisualStyleBackColor = True
        '
        'Button509
        '
        Me.Button509.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button509.Location = New System.Drawing.Point(244, 616)
        Me.Button509.Name = "Button509"
        Me.Button509.Size = New System.Drawing.Size(25, 29)
        Me.Button509.TabIndex = 1688
        Me.Button509.Text = "B"
        Me.Button509.UseVisualStyleBackColor = True
        '
        'Label185
        '
        Me.Label185.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label185.BackColor = System.Drawing.Color.White
        Me.Label185.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label185.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label185.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label185.Location = New System.Drawing.Point(316, 617)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(50, 27)
        Me.Label185.TabIndex = 1686
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label186
        '
        Me.Label186.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label186.BackColor = System.Drawing.Color.White
        Me.Label186.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label186.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label186.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label186.Location = New System.Drawing.Point(372, 617)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(157, 27)
        Me.Label186.TabIndex = 1685
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button510
        '
        Me.Button510.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button510.Location = New System.Drawing.Point(286, 616)
        Me.Button510.Name = "Button510"
        Me.Button510.Size = New System.Drawing.Size(27, 29)
        Me.Button510.TabIndex = 1684
        Me.Button510.Text = "F"
        Me.Button510.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button510.UseVisualStyleBackColor = True
        '
        'TextBox258
        '
        Me.TextBox258.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox258.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox258.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox258.Location = New System.Drawing.Point(540, 617)
        Me.TextBox258.Multiline = True
        Me.TextBox258.Name = "TextBox258"
        Me.TextBox258.Size = New System.Drawing.Size(50, 27)
        Me.TextBox258.TabIndex = 1683
        '
        'TextBox259
        '
        Me.TextBox259.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox259.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox259.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox259.Location = New System.Drawing.Point(598, 617)
        Me.TextBox259.Multiline = True
        Me.TextBox259.Name = "TextBox259"
        Me.TextBox259.Size = New System.Drawing.Size(50, 27)
        Me.TextBox259.TabIndex = 1682
        '
        'TextBox260
        '
        Me.TextBox260.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox260.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox260.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox260.Location = New System.Drawing.Point(725, 617)
        Me.TextBox260.Multiline = True
        Me.TextBox260.Name = "TextBox260"
        Me.TextBox260.Size = New System.Drawing.Size(50, 27)
        Me.TextBox260.TabIndex = 1681
        '
        'TextBox261
        '
        Me.TextBox261.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox261.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox261.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox261.Location = New System.Drawing.Point(667, 617)
        Me.TextBox261.Multiline = True
        Me.TextBox261.Name = "TextBox261"
        Me.TextBox261.Size = New System.Drawing.Size(50, 27)
        Me.TextBox261.TabIndex = 1680
        '
        'CheckBox75
        '
        Me.CheckBox75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox75.AutoSize = True
        Me.CheckBox75.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox75.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox75.Location = New System.Drawing.Point(962, 621)
        Me.CheckBox75.Name = "CheckBox75"
        Me.CheckBox75.Size = New System.Drawing.Size(75, 23)
        Me.CheckBox75.TabIndex = 1687
        Me.CheckBox75.Text = "اضافي 1"
        Me.CheckBox75.UseVisualStyleBackColor = False
        '
        'Button511
        '
        Me.Button511.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button511.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button511.Image = CType(resources.GetObject("Button511.Image"), System.Drawing.Image)
        Me.Button511.Location = New System.Drawing.Point(88, 617)
        Me.Button511.Name = "Button511"
        Me.Button511.Size = New System.Drawing.Size(25, 29)
        Me.Button511.TabIndex = 1693
        Me.Button511.UseVisualStyleBackColor = True
        '
        'Button512
        '
        Me.Button512.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button512.Image = CType(resources.GetObject("Button512.Image"), System.Drawing.Image)
        Me.Button512.Location = New System.Drawing.Point(146, 617)
        Me.Button512.Name = "Button512"
        Me.Button512.Size = New System.Drawing.Size(25, 29)
        Me.Button512.TabIndex = 1691
        Me.Button512.UseVisualStyleBackColor = True
        '
        'Button513
        '
        Me.Button513.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button513.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button513.Image = CType(resources.GetObject("Button513.Image"), System.Drawing.Image)
        Me.Button513.Location = New System.Drawing.Point(117, 617)
        Me.Button513.Name = "Button513"
        Me.Button513.Size = New System.Drawing.Size(25, 29)
        Me.Button513.TabIndex = 1692
        Me.Button513.UseVisualStyleBackColor = True
        '
        'Button479
        '
        Me.Button479.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button479.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button479.Location = New System.Drawing.Point(186, 578)
        Me.Button479.Name = "Button479"
        Me.Button479.Size = New System.Drawing.Size(25, 29)
        Me.Button479.TabIndex = 1676
        Me.Button479.Text = "U"
        Me.Button479.UseVisualStyleBackColor = True
        '
        'Button480
        '
        Me.Button480.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button480.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button480.Location = New System.Drawing.Point(215, 578)
        Me.Button480.Name = "Button480"
        Me.Button480.Size = New System.Drawing.Size(25, 29)
        Me.Button480.TabIndex = 1675
        Me.Button480.Text = "I"
        Me.Button480.UseVisualStyleBackColor = True
        '
        'Button481
        '
        Me.Button481.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button481.Location = New System.Drawing.Point(244, 578)
        Me.Button481.Name = "Button481"
        Me.Button481.Size = New System.Drawing.Size(25, 29)
        Me.Button481.TabIndex = 1674
        Me.Button481.Text = "B"
        Me.Button481.UseVisualStyleBackColor = True
        '
        'Label177
        '
        Me.Label177.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label177.BackColor = System.Drawing.Color.White
        Me.Label177.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label177.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label177.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label177.Location = New System.Drawing.Point(316, 579)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(50, 27)
        Me.Label177.TabIndex = 1672
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label178
        '
        Me.Label178.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label178.BackColor = System.Drawing.Color.White
        Me.Label178.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label178.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label178.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label178.Location = New System.Drawing.Point(372, 579)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(157, 27)
        Me.Label178.TabIndex = 1671
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button482
        '
        Me.Button482.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button482.Location = New System.Drawing.Point(286, 578)
        Me.Button482.Name = "Button482"
        Me.Button482.Size = New System.Drawing.Size(27, 29)
        Me.Button482.TabIndex = 1670
        Me.Button482.Text = "F"
        Me.Button482.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button482.UseVisualStyleBackColor = True
        '
        'TextBox242
        '
        Me.TextBox242.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox242.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox242.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox242.Location = New System.Drawing.Point(540, 579)
        Me.TextBox242.Multiline = True
        Me.TextBox242.Name = "TextBox242"
        Me.TextBox242.Size = New System.Drawing.Size(50, 27)
        Me.TextBox242.TabIndex = 1669
        '
        'TextBox243
        '
        Me.TextBox243.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox243.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox243.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox243.Location = New System.Drawing.Point(598, 579)
        Me.TextBox243.Multiline = True
        Me.TextBox243.Name = "TextBox243"
        Me.TextBox243.Size = New System.Drawing.Size(50, 27)
        Me.TextBox243.TabIndex = 1668
        '
        'TextBox244
        '
        Me.TextBox244.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox244.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox244.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox244.Location = New System.Drawing.Point(725, 579)
        Me.TextBox244.Multiline = True
        Me.TextBox244.Name = "TextBox244"
        Me.TextBox244.Size = New System.Drawing.Size(50, 27)
        Me.TextBox244.TabIndex = 1667
        '
        'TextBox245
        '
        Me.TextBox245.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox245.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox245.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox245.Location = New System.Drawing.Point(667, 579)
        Me.TextBox245.Multiline = True
        Me.TextBox245.Name = "TextBox245"
        Me.TextBox245.Size = New System.Drawing.Size(50, 27)
        Me.TextBox245.TabIndex = 1666
        '
        'CheckBox71
        '
        Me.CheckBox71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox71.AutoSize = True
        Me.CheckBox71.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox71.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox71.Location = New System.Drawing.Point(930, 583)
        Me.CheckBox71.Name = "CheckBox71"
        Me.CheckBox71.Size = New System.Drawing.Size(107, 23)
        Me.CheckBox71.TabIndex = 1673
        Me.CheckBox71.Text = "النقاط المكتسبة"
        Me.CheckBox71.UseVisualStyleBackColor = False
        '
        'Button483
        '
        Me.Button483.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button483.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button483.Image = CType(resources.GetObject("Button483.Image"), System.Drawing.Image)
        Me.Button483.Location = New System.Drawing.Point(88, 579)
        Me.Button483.Name = "Button483"
        Me.Button483.Size = New System.Drawing.Size(25, 29)
        Me.Button483.TabIndex = 1679
        Me.Button483.UseVisualStyleBackColor = True
        '
        'Button484
        '
        Me.Button484.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button484.Image = CType(resources.GetObject("Button484.Image"), System.Drawing.Image)
        Me.Button484.Location = New System.Drawing.Point(146, 579)
        Me.Button484.Name = "Button484"
        Me.Button484.Size = New System.Drawing.Size(25, 29)
        Me.Button484.TabIndex = 1677
        Me.Button484.UseVisualStyleBackColor = True
        '
        'Button485
        '
        Me.Button485.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button485.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button485.Image = CType(resources.GetObject("Button485.Image"), System.Drawing.Image)
        Me.Button485.Location = New System.Drawing.Point(117, 579)
        Me.Button485.Name = "Button485"
        Me.Button485.Size = New System.Drawing.Size(25, 29)
        Me.Button485.TabIndex = 1678
        Me.Button485.UseVisualStyleBackColor = True
        '
        'Button472
        '
        Me.Button472.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button472.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button472.Location = New System.Drawing.Point(186, 549)
        Me.Button472.Name = "Button472"
        Me.Button472.Size = New System.Drawing.Size(25, 29)
        Me.Button472.TabIndex = 1662
        Me.Button472.Text = "U"
        Me.Button472.UseVisualStyleBackColor = True
        '
        'Button473
        '
        Me.Button473.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button473.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button473.Location = New System.Drawing.Point(215, 549)
        Me.Button473.Name = "Button473"
        Me.Button473.Size = New System.Drawing.Size(25, 29)
        Me.Button473.TabIndex = 1661
        Me.Button473.Text = "I"
        Me.Button473.UseVisualStyleBackColor = True
        '
        'Button474
        '
        Me.Button474.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button474.Location = New System.Drawing.Point(244, 549)
        Me.Button474.Name = "Button474"
        Me.Button474.Size = New System.Drawing.Size(25, 29)
        Me.Button474.TabIndex = 1660
        Me.Button474.Text = "B"
        Me.Button474.UseVisualStyleBackColor = True
        '
        'Label175
        '
        Me.Label175.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label175.BackColor = System.Drawing.Color.White
        Me.Label175.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label175.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label175.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label175.Location = New System.Drawing.Point(316, 550)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(50, 27)
        Me.Label175.TabIndex = 1658
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label176
        '
        Me.Label176.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label176.BackColor = System.Drawing.Color.White
        Me.Label176.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label176.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label176.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label176.Location = New System.Drawing.Point(372, 550)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(157, 27)
        Me.Label176.TabIndex = 1657
        Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button475
        '
        Me.Button475.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button475.Location = New System.Drawing.Point(286, 549)
        Me.Button475.Name = "Button475"
        Me.Button475.Size = New System.Drawing.Size(27, 29)
        Me.Button475.TabIndex = 1656
        Me.Button475.Text = "F"
        Me.Button475.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button475.UseVisualStyleBackColor = True
        '
        'TextBox238
        '
        Me.TextBox238.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox238.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox238.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox238.Location = New System.Drawing.Point(540, 550)
        Me.TextBox238.Multiline = True
        Me.TextBox238.Name = "TextBox238"
        Me.TextBox238.Size = New System.Drawing.Size(50, 27)
        Me.TextBox238.TabIndex = 1655
        '
        'TextBox239
        '
        Me.TextBox239.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox239.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox239.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox239.Location = New System.Drawing.Point(598, 550)
        Me.TextBox239.Multiline = True
        Me.TextBox239.Name = "TextBox239"
        Me.TextBox239.Size = New System.Drawing.Size(50, 27)
        Me.TextBox239.TabIndex = 1654
        '
        'TextBox240
        '
        Me.TextBox240.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox240.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox240.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox240.Location = New System.Drawing.Point(725, 550)
        Me.TextBox240.Multiline = True
        Me.TextBox240.Name = "TextBox240"
        Me.TextBox240.Size = New System.Drawing.Size(50, 27)
        Me.TextBox240.TabIndex = 1653
        '
        'TextBox241
        '
        Me.TextBox241.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox241.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox241.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox241.Location = New System.Drawing.Point(667, 550)
        Me.TextBox241.Multiline = True
        Me.TextBox241.Name = "TextBox241"
        Me.TextBox241.Size = New System.Drawing.Size(50, 27)
        Me.TextBox241.TabIndex = 1652
        '
        'CheckBox70
        '
        Me.CheckBox70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox70.AutoSize = True
        Me.CheckBox70.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox70.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox70.Location = New System.Drawing.Point(933, 554)
        Me.CheckBox70.Name = "CheckBox70"
        Me.CheckBox70.Size = New System.Drawing.Size(104, 23)
        Me.CheckBox70.TabIndex = 1659
        Me.CheckBox70.Text = "تاريخ العضوية"
        Me.CheckBox70.UseVisualStyleBackColor = False
        '
        'Button476
        '
        Me.Button476.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button476.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button476.Image = CType(resources.GetObject("Button476.Image"), System.Drawing.Image)
        Me.Button476.Location = New System.Drawing.Point(88, 550)
        Me.Button476.Name = "Button476"
        Me.Button476.Size = New System.Drawing.Size(25, 29)
        Me.Button476.TabIndex = 1665
        Me.Button476.UseVisualStyleBackColor = True
        '
        'Button477
        '
        Me.Button477.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button477.Image = CType(resources.GetObject("Button477.Image"), System.Drawing.Image)
        Me.Button477.Location = New System.Drawing.Point(146, 550)
        Me.Button477.Name = "Button477"
        Me.Button477.Size = New System.Drawing.Size(25, 29)
        Me.Button477.TabIndex = 1663
        Me.Button477.UseVisualStyleBackColor = True
        '
        'Button478
        '
        Me.Button478.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button478.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button478.Image = CType(resources.GetObject("Button478.Image"), System.Drawing.Image)
        Me.Button478.Location = New System.Drawing.Point(117, 550)
        Me.Button478.Name = "Button478"
        Me.Button478.Size = New System.Drawing.Size(25, 29)
        Me.Button478.TabIndex = 1664
        Me.Button478.UseVisualStyleBackColor = True
        '
        'Button465
        '
        Me.Button465.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button465.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button465.Location = New System.Drawing.Point(186, 520)
        Me.Button465.Name = "Button465"
        Me.Button465.Size = New System.Drawing.Size(25, 29)
        Me.Button465.TabIndex = 1648
        Me.Button465.Text = "U"
        Me.Button465.UseVisualStyleBackColor = True
        '
        'Button466
        '
        Me.Button466.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button466.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button466.Location = New System.Drawing.Point(215, 520)
        Me.Button466.Name = "Button466"
        Me.Button466.Size = New System.Drawing.Size(25, 29)
        Me.Button466.TabIndex = 1647
        Me.Button466.Text = "I"
        Me.Button466.UseVisualStyleBackColor = True
        '
        'Button467
        '
        Me.Button467.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button467.Location = New System.Drawing.Point(244, 520)
        Me.Button467.Name = "Button467"
        Me.Button467.Size = New System.Drawing.Size(25, 29)
        Me.Button467.TabIndex = 1646
        Me.Button467.Text = "B"
        Me.Button467.UseVisualStyleBackColor = True
        '
        'Label173
        '
        Me.Label173.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label173.BackColor = System.Drawing.Color.White
        Me.Label173.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label173.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label173.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label173.Location = New System.Drawing.Point(316, 521)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(50, 27)
        Me.Label173.TabIndex = 1644
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label174
        '
        Me.Label174.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label174.BackColor = System.Drawing.Color.White
        Me.Label174.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label174.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label174.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label174.Location = New System.Drawing.Point(372, 521)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(157, 27)
        Me.Label174.TabIndex = 1643
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button468
        '
        Me.Button468.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button468.Location = New System.Drawing.Point(286, 520)
        Me.Button468.Name = "Button468"
        Me.Button468.Size = New System.Drawing.Size(27, 29)
        Me.Button468.TabIndex = 1642
        Me.Button468.Text = "F"
        Me.Button468.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button468.UseVisualStyleBackColor = True
        '
        'TextBox234
        '
        Me.TextBox234.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox234.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox234.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox234.Location = New System.Drawing.Point(540, 521)
        Me.TextBox234.Multiline = True
        Me.TextBox234.Name = "TextBox234"
        Me.TextBox234.Size = New System.Drawing.Size(50, 27)
        Me.TextBox234.TabIndex = 1641
        '
        'TextBox235
        '
        Me.TextBox235.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox235.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox235.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox235.Location = New System.Drawing.Point(598, 521)
        Me.TextBox235.Multiline = True
        Me.TextBox235.Name = "TextBox235"
        Me.TextBox235.Size = New System.Drawing.Size(50, 27)
        Me.TextBox235.TabIndex = 1640
        '
        'TextBox236
        '
        Me.TextBox236.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox236.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox236.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox236.Location = New System.Drawing.Point(725, 521)
        Me.TextBox236.Multiline = True
        Me.TextBox236.Name = "TextBox236"
        Me.TextBox236.Size = New System.Drawing.Size(50, 27)
        Me.TextBox236.TabIndex = 1639
        '
        'TextBox237
        '
        Me.TextBox237.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox237.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox237.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox237.Location = New System.Drawing.Point(667, 521)
        Me.TextBox237.Multiline = True
        Me.TextBox237.Name = "TextBox237"
        Me.TextBox237.Size = New System.Drawing.Size(50, 27)
        Me.TextBox237.TabIndex = 1638
        '
        'CheckBox69
        '
        Me.CheckBox69.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox69.AutoSize = True
        Me.CheckBox69.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox69.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox69.Location = New System.Drawing.Point(924, 525)
        Me.CheckBox69.Name = "CheckBox69"
        Me.CheckBox69.Size = New System.Drawing.Size(113, 23)
        Me.CheckBox69.TabIndex = 1645
        Me.CheckBox69.Text = "البريد الالكتروني"
        Me.CheckBox69.UseVisualStyleBackColor = False
        '
        'Button469
        '
        Me.Button469.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button469.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button469.Image = CType(resources.GetObject("Button469.Image"), System.Drawing.Image)
        Me.Button469.Location = New System.Drawing.Point(88, 521)
        Me.Button469.Name = "Button469"
        Me.Button469.Size = New System.Drawing.Size(25, 29)
        Me.Button469.TabIndex = 1651
        Me.Button469.UseVisualStyleBackColor = True
        '
        'Button470
        '
        Me.Button470.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button470.Image = CType(resources.GetObject("Button470.Image"), System.Drawing.Image)
        Me.Button470.Location = New System.Drawing.Point(146, 521)
        Me.Button470.Name = "Button470"
        Me.Button470.Size = New System.Drawing.Size(25, 29)
        Me.Button470.TabIndex = 1649
        Me.Button470.UseVisualStyleBackColor = True
        '
        'Button471
        '
        Me.Button471.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button471.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button471.Image = CType(resources.GetObject("Button471.Image"), System.Drawing.Image)
        Me.Button471.Location = New System.Drawing.Point(117, 521)
        Me.Button471.Name = "Button471"
        Me.Button471.Size = New System.Drawing.Size(25, 29)
        Me.Button471.TabIndex = 1650
        Me.Button471.UseVisualStyleBackColor = True
        '
        'Button458
        '
        Me.Button458.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button458.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button458.Location = New System.Drawing.Point(186, 491)
        Me.Button458.Name = "Button458"
        Me.Button458.Size = New System.Drawing.Size(25, 29)
        Me.Button458.TabIndex = 1634
        Me.Button458.Text = "U"
        Me.Button458.UseVisualStyleBackColor = True
        '
        'Button459
        '
        Me.Button459.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button459.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button459.Location = New System.Drawing.Point(215, 491)
        Me.Button459.Name = "Button459"
        Me.Button459.Size = New System.Drawing.Size(25, 29)
        Me.Button459.TabIndex = 1633
        Me.Button459.Text = "I"
        Me.Button459.UseVisualStyleBackColor = True
        '
        'Button460
        '
        Me.Button460.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button460.Location = New System.Drawing.Point(244, 491)
        Me.Button460.Name = "Button460"
        Me.Button460.Size = New System.Drawing.Size(25, 29)
        Me.Button460.TabIndex = 1632
        Me.Button460.Text = "B"
        Me.Button460.UseVisualStyleBackColor = True
        '
        'Label171
        '
        Me.Label171.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label171.BackColor = System.Drawing.Color.White
        Me.Label171.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label171.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label171.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label171.Location = New System.Drawing.Point(316, 492)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(50, 27)
        Me.Label171.TabIndex = 1630
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label172
        '
        Me.Label172.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label172.BackColor = System.Drawing.Color.White
        Me.Label172.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label172.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label172.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label172.Location = New System.Drawing.Point(372, 492)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(157, 27)
        Me.Label172.TabIndex = 1629
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button461
        '
        Me.Button461.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button461.Location = New System.Drawing.Point(286, 491)
        Me.Button461.Name = "Button461"
        Me.Button461.Size = New System.Drawing.Size(27, 29)
        Me.Button461.TabIndex = 1628
        Me.Button461.Text = "F"
        Me.Button461.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button461.UseVisualStyleBackColor = True
        '
        'TextBox230
        '
        Me.TextBox230.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox230.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox230.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox230.Location = New System.Drawing.Point(540, 492)
        Me.TextBox230.Multiline = True
        Me.TextBox230.Name = "TextBox230"
        Me.TextBox230.Size = New System.Drawing.Size(50, 27)
        Me.TextBox230.TabIndex = 1627
        '
        'TextBox231
        '
        Me.TextBox231.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox231.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox231.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox231.Location = New System.Drawing.Point(598, 492)
        Me.TextBox231.Multiline = True
        Me.TextBox231.Name = "TextBox231"
        Me.TextBox231.Size = New System.Drawing.Size(50, 27)
        Me.TextBox231.TabIndex = 1626
        '
        'TextBox232
        '
        Me.TextBox232.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox232.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox232.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox232.Location = New System.Drawing.Point(725, 492)
        Me.TextBox232.Multiline = True
        Me.TextBox232.Name = "TextBox232"
        Me.TextBox232.Size = New System.Drawing.Size(50, 27)
        Me.TextBox232.TabIndex = 1625
        '
        'TextBox233
        '
        Me.TextBox233.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox233.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox233.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox233.Location = New System.Drawing.Point(667, 492)
        Me.TextBox233.Multiline = True
        Me.TextBox233.Name = "TextBox233"
        Me.TextBox233.Size = New System.Drawing.Size(50, 27)
        Me.TextBox233.TabIndex = 1624
        '
        'CheckBox68
        '
        Me.CheckBox68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox68.AutoSize = True
        Me.CheckBox68.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox68.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox68.Location = New System.Drawing.Point(953, 496)
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.Size = New System.Drawing.Size(84, 23)
        Me.CheckBox68.TabIndex = 1631
        Me.CheckBox68.Text = "اسم العميل"
        Me.CheckBox68.UseVisualStyleBackColor = False
        '
        'Button462
        '
        Me.Button462.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button462.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button462.Image = CType(resources.GetObject("Button462.Image"), System.Drawing.Image)

    End Sub

End Class
