Partial Class Form30
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Me.TabControlPanel3.Controls.Add(Me.Label61)
        Me.TabControlPanel3.Controls.Add(Me.Button147)
        Me.TabControlPanel3.Controls.Add(Me.Button146)
        Me.TabControlPanel3.Controls.Add(Me.Button145)
        Me.TabControlPanel3.Controls.Add(Me.CheckBox46)
        Me.TabControlPanel3.Controls.Add(Me.TextBox173)
        Me.TabControlPanel3.Controls.Add(Me.TextBox172)
        Me.TabControlPanel3.Controls.Add(Me.TextBox171)
        Me.TabControlPanel3.Controls.Add(Me.TextBox170)
        Me.TabControlPanel3.Controls.Add(Me.Button309)
        Me.TabControlPanel3.Controls.Add(Me.Label108)
        Me.TabControlPanel3.Controls.Add(Me.Label107)
        Me.TabControlPanel3.Controls.Add(Me.Button308)
        Me.TabControlPanel3.Controls.Add(Me.Button307)
        Me.TabControlPanel3.Controls.Add(Me.Button306)
        Me.TabControlPanel3.Controls.Add(Me.Button409)
        Me.TabControlPanel3.Controls.Add(Me.Button411)
        Me.TabControlPanel3.Controls.Add(Me.Button410)
        Me.TabControlPanel3.Controls.Add(Me.Button425)
        Me.TabControlPanel3.Controls.Add(Me.Button424)
        Me.TabControlPanel3.Controls.Add(Me.Button423)
        Me.TabControlPanel3.Controls.Add(Me.Button446)
        Me.TabControlPanel3.Controls.Add(Me.Button445)
        Me.TabControlPanel3.Controls.Add(Me.Button444)
        Me.TabControlPanel3.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(1049, 889)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 1
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'TextBox317
        '
        Me.TextBox317.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox317.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox317.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox317.Location = New System.Drawing.Point(540, 383)
        Me.TextBox317.Multiline = True
        Me.TextBox317.Name = "TextBox317"
        Me.TextBox317.Size = New System.Drawing.Size(50, 27)
        Me.TextBox317.TabIndex = 1838
        '
        'TextBox318
        '
        Me.TextBox318.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox318.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox318.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox318.Location = New System.Drawing.Point(598, 383)
        Me.TextBox318.Multiline = True
        Me.TextBox318.Name = "TextBox318"
        Me.TextBox318.Size = New System.Drawing.Size(50, 27)
        Me.TextBox318.TabIndex = 1837
        '
        'TextBox319
        '
        Me.TextBox319.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox319.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox319.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox319.Location = New System.Drawing.Point(725, 383)
        Me.TextBox319.Multiline = True
        Me.TextBox319.Name = "TextBox319"
        Me.TextBox319.Size = New System.Drawing.Size(50, 27)
        Me.TextBox319.TabIndex = 1836
        '
        'TextBox320
        '
        Me.TextBox320.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox320.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox320.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox320.Location = New System.Drawing.Point(667, 383)
        Me.TextBox320.Multiline = True
        Me.TextBox320.Name = "TextBox320"
        Me.TextBox320.Size = New System.Drawing.Size(50, 27)
        Me.TextBox320.TabIndex = 1835
        '
        'CheckBox90
        '
        Me.CheckBox90.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox90.AutoSize = True
        Me.CheckBox90.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox90.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox90.Location = New System.Drawing.Point(912, 387)
        Me.CheckBox90.Name = "CheckBox90"
        Me.CheckBox90.Size = New System.Drawing.Size(125, 23)
        Me.CheckBox90.TabIndex = 1839
        Me.CheckBox90.Text = "طباعة باركود QR"
        Me.CheckBox90.UseVisualStyleBackColor = False
        '
        'Button591
        '
        Me.Button591.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button591.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button591.Location = New System.Drawing.Point(186, 352)
        Me.Button591.Name = "Button591"
        Me.Button591.Size = New System.Drawing.Size(25, 29)
        Me.Button591.TabIndex = 1831
        Me.Button591.Text = "U"
        Me.Button591.UseVisualStyleBackColor = True
        '
        'Button592
        '
        Me.Button592.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button592.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button592.Location = New System.Drawing.Point(215, 352)
        Me.Button592.Name = "Button592"
        Me.Button592.Size = New System.Drawing.Size(25, 29)
        Me.Button592.TabIndex = 1830
        Me.Button592.Text = "I"
        Me.Button592.UseVisualStyleBackColor = True
        '
        'Button593
        '
        Me.Button593.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button593.Location = New System.Drawing.Point(244, 352)
        Me.Button593.Name = "Button593"
        Me.Button593.Size = New System.Drawing.Size(25, 29)
        Me.Button593.TabIndex = 1829
        Me.Button593.Text = "B"
        Me.Button593.UseVisualStyleBackColor = True
        '
        'Label210
        '
        Me.Label210.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label210.BackColor = System.Drawing.Color.White
        Me.Label210.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label210.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label210.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label210.Location = New System.Drawing.Point(316, 353)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(50, 27)
        Me.Label210.TabIndex = 1827
        Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label211
        '
        Me.Label211.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label211.BackColor = System.Drawing.Color.White
        Me.Label211.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label211.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label211.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label211.Location = New System.Drawing.Point(372, 353)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(157, 27)
        Me.Label211.TabIndex = 1826
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button594
        '
        Me.Button594.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button594.Location = New System.Drawing.Point(286, 352)
        Me.Button594.Name = "Button594"
        Me.Button594.Size = New System.Drawing.Size(27, 29)
        Me.Button594.TabIndex = 1825
        Me.Button594.Text = "F"
        Me.Button594.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button594.UseVisualStyleBackColor = True
        '
        'TextBox307
        '
        Me.TextBox307.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox307.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox307.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox307.Location = New System.Drawing.Point(540, 353)
        Me.TextBox307.Multiline = True
        Me.TextBox307.Name = "TextBox307"
        Me.TextBox307.Size = New System.Drawing.Size(50, 27)
        Me.TextBox307.TabIndex = 1824
        '
        'TextBox308
        '
        Me.TextBox308.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox308.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox308.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox308.Location = New System.Drawing.Point(598, 353)
        Me.TextBox308.Multiline = True
        Me.TextBox308.Name = "TextBox308"
        Me.TextBox308.Size = New System.Drawing.Size(50, 27)
        Me.TextBox308.TabIndex = 1823
        '
        'TextBox309
        '
        Me.TextBox309.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox309.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox309.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox309.Location = New System.Drawing.Point(725, 353)
        Me.TextBox309.Multiline = True
        Me.TextBox309.Name = "TextBox309"
        Me.TextBox309.Size = New System.Drawing.Size(50, 27)
        Me.TextBox309.TabIndex = 1822
        '
        'TextBox310
        '
        Me.TextBox310.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox310.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox310.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox310.Location = New System.Drawing.Point(667, 353)
        Me.TextBox310.Multiline = True
        Me.TextBox310.Name = "TextBox310"
        Me.TextBox310.Size = New System.Drawing.Size(50, 27)
        Me.TextBox310.TabIndex = 1821
        '
        'CheckBox87
        '
        Me.CheckBox87.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox87.AutoSize = True
        Me.CheckBox87.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox87.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox87.Location = New System.Drawing.Point(899, 357)
        Me.CheckBox87.Name = "CheckBox87"
        Me.CheckBox87.Size = New System.Drawing.Size(138, 23)
        Me.CheckBox87.TabIndex = 1828
        Me.CheckBox87.Text = "الرقم الضريبي للعميل"
        Me.CheckBox87.UseVisualStyleBackColor = False
        '
        'Button595
        '
        Me.Button595.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button595.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button595.Image = CType(resources.GetObject("Button595.Image"), System.Drawing.Image)
        Me.Button595.Location = New System.Drawing.Point(88, 353)
        Me.Button595.Name = "Button595"
        Me.Button595.Size = New System.Drawing.Size(25, 29)
        Me.Button595.TabIndex = 1834
        Me.Button595.UseVisualStyleBackColor = True
        '
        'Button596
        '
        Me.Button596.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button596.Image = CType(resources.GetObject("Button596.Image"), System.Drawing.Image)
        Me.Button596.Location = New System.Drawing.Point(146, 353)
        Me.Button596.Name = "Button596"
        Me.Button596.Size = New System.Drawing.Size(25, 29)
        Me.Button596.TabIndex = 1832
        Me.Button596.UseVisualStyleBackColor = True
        '
        'Button597
        '
        Me.Button597.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button597.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button597.Image = CType(resources.GetObject("Button597.Image"), System.Drawing.Image)
        Me.Button597.Location = New System.Drawing.Point(117, 353)
        Me.Button597.Name = "Button597"
        Me.Button597.Size = New System.Drawing.Size(25, 29)
        Me.Button597.TabIndex = 1833
        Me.Button597.UseVisualStyleBackColor = True
        '
        'Button549
        '
        Me.Button549.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button549.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button549.Location = New System.Drawing.Point(186, 908)
        Me.Button549.Name = "Button549"
        Me.Button549.Size = New System.Drawing.Size(25, 29)
        Me.Button549.TabIndex = 1817
        Me.Button549.Text = "U"
        Me.Button549.UseVisualStyleBackColor = True
        '
        'Button550
        '
        Me.Button550.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button550.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button550.Location = New System.Drawing.Point(215, 908)
        Me.Button550.Name = "Button550"
        Me.Button550.Size = New System.Drawing.Size(25, 29)
        Me.Button550.TabIndex = 1816
        Me.Button550.Text = "I"
        Me.Button550.UseVisualStyleBackColor = True
        '
        'Button551
        '
        Me.Button551.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button551.Location = New System.Drawing.Point(244, 908)
        Me.Button551.Name = "Button551"
        Me.Button551.Size = New System.Drawing.Size(25, 29)
        Me.Button551.TabIndex = 1815
        Me.Button551.Text = "B"
        Me.Button551.UseVisualStyleBackColor = True
        '
        'Label198
        '
        Me.Label198.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label198.BackColor = System.Drawing.Color.White
        Me.Label198.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label198.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label198.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label198.Location = New System.Drawing.Point(316, 909)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(50, 27)
        Me.Label198.TabIndex = 1813
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label199
        '
        Me.Label199.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label199.BackColor = System.Drawing.Color.White
        Me.Label199.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label199.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label199.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label199.Location = New System.Drawing.Point(372, 909)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(157, 27)
        Me.Label199.TabIndex = 1812
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button552
        '
        Me.Button552.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button552.Location = New System.Drawing.Point(286, 908)
        Me.Button552.Name = "Button552"
        Me.Button552.Size = New System.Drawing.Size(27, 29)
        Me.Button552.TabIndex = 1811
        Me.Button552.Text = "F"
        Me.Button552.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button552.UseVisualStyleBackColor = True
        '
        'TextBox282
        '
        Me.TextBox282.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox282.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox282.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox282.Location = New System.Drawing.Point(540, 909)
        Me.TextBox282.Multiline = True
        Me.TextBox282.Name = "TextBox282"
        Me.TextBox282.Size = New System.Drawing.Size(50, 27)
        Me.TextBox282.TabIndex = 1810
        '
        'TextBox283
        '
        Me.TextBox283.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox283.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox283.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox283.Location = New System.Drawing.Point(598, 909)
        Me.TextBox283.Multiline = True
        Me.TextBox283.Name = "TextBox283"
        Me.TextBox283.Size = New System.Drawing.Size(50, 27)
        Me.TextBox283.TabIndex = 1809
        '
        'TextBox284
        '
        Me.TextBox284.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox284.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox284.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox284.Location = New System.Drawing.Point(725, 909)
        Me.TextBox284.Multiline = True
        Me.TextBox284.Name = "TextBox284"
        Me.TextBox284.Size = New System.Drawing.Size(50, 27)
        Me.TextBox284.TabIndex = 1808
        '
        'TextBox285
        '
        Me.TextBox285.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox285.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox285.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox285.Location = New System.Drawing.Point(667, 909)
        Me.TextBox285.Multiline = True
        Me.TextBox285.Name = "TextBox285"
        Me.TextBox285.Size = New System.Drawing.Size(50, 27)
        Me.TextBox285.TabIndex = 1807
        '
        'CheckBox81
        '
        Me.CheckBox81.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox81.AutoSize = True
        Me.CheckBox81.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox81.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox81.Location = New System.Drawing.Point(923, 913)
        Me.CheckBox81.Name = "CheckBox81"
        Me.CheckBox81.Size = New System.Drawing.Size(114, 23)
        Me.CheckBox81.TabIndex = 1814
        Me.CheckBox81.Text = "ملاحظات التسليم"
        Me.CheckBox81.UseVisualStyleBackColor = False
        '
        'Button553
        '
        Me.Button553.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button553.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button553.Image = CType(resources.GetObject("Button553.Image"), System.Drawing.Image)
        Me.Button553.Location = New System.Drawing.Point(88, 909)
        Me.Button553.Name = "Button553"
        Me.Button553.Size = New System.Drawing.Size(25, 29)
        Me.Button553.TabIndex = 1820
        Me.Button553.UseVisualStyleBackColor = True
        '
        'Button554
        '
        Me.Button554.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button554.Image = CType(resources.GetObject("Button554.Image"), System.Drawing.Image)
        Me.Button554.Location = New System.Drawing.Point(146, 909)
        Me.Button554.Name = "Button554"
        Me.Button554.Size = New System.Drawing.Size(25, 29)
        Me.Button554.TabIndex = 1818
        Me.Button554.UseVisualStyleBackColor = True
        '
        'Button555
        '
        Me.Button555.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button555.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button555.Image = CType(resources.GetObject("Button555.Image"), System.Drawing.Image)
        Me.Button555.Location = New System.Drawing.Point(117, 909)
        Me.Button555.Name = "Button555"
        Me.Button555.Size = New System.Drawing.Size(25, 29)
        Me.Button555.TabIndex = 1819
        Me.Button555.UseVisualStyleBackColor = True
        '
        'Button514
        '
        Me.Button514.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button514.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button514.Location = New System.Drawing.Point(186, 879)
        Me.Button514.Name = "Button514"
        Me.Button514.Size = New System.Drawing.Size(25, 29)
        Me.Button514.TabIndex = 1803
        Me.Button514.Text = "U"
        Me.Button514.UseVisualStyleBackColor = True
        '
        'Button515
        '
        Me.Button515.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button515.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button515.Location = New System.Drawing.Point(215, 879)
        Me.Button515.Name = "Button515"
        Me.Button515.Size = New System.Drawing.Size(25, 29)
        Me.Button515.TabIndex = 1802
        Me.Button515.Text = "I"
        Me.Button515.UseVisualStyleBackColor = True
        '
        'Button516
        '
        Me.Button516.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button516.Location = New System.Drawing.Point(244, 879)
        Me.Button516.Name = "Button516"
        Me.Button516.Size = New System.Drawing.Size(25, 29)
        Me.Button516.TabIndex = 1801
        Me.Button516.Text = "B"
        Me.Button516.UseVisualStyleBackColor = True
        '
        'Label188
        '
        Me.Label188.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label188.BackColor = System.Drawing.Color.White
        Me.Label188.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label188.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label188.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label188.Location = New System.Drawing.Point(316, 880)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(50, 27)
        Me.Label188.TabIndex = 1799
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label189
        '
        Me.Label189.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label189.BackColor = System.Drawing.Color.White
        Me.Label189.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label189.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label189.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label189.Location = New System.Drawing.Point(372, 880)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(157, 27)
        Me.Label189.TabIndex = 1798
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button517
        '
        Me.Button517.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button517.Location = New System.Drawing.Point(286, 879)
        Me.Button517.Name = "Button517"
        Me.Button517.Size = New System.Drawing.Size(27, 29)
        Me.Button517.TabIndex = 1797
        Me.Button517.Text = "F"
        Me.Button517.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button517.UseVisualStyleBackColor = True
        '
        'TextBox262
        '
        Me.TextBox262.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox262.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox262.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox262.Location = New System.Drawing.Point(540, 880)
        Me.TextBox262.Multiline = True
        Me.TextBox262.Name = "TextBox262"
        Me.TextBox262.Size = New System.Drawing.Size(50, 27)
        Me.TextBox262.TabIndex = 1796
        '
        'TextBox263
        '
        Me.TextBox263.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox263.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox263.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox263.Location = New System.Drawing.Point(598, 880)
        Me.TextBox263.Multiline = True
        Me.TextBox263.Name = "TextBox263"
        Me.TextBox263.Size = New System.Drawing.Size(50, 27)
        Me.TextBox263.TabIndex = 1795
        '
        'TextBox264
        '
        Me.TextBox264.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox264.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox264.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox264.Location = New System.Drawing.Point(725, 880)
        Me.TextBox264.Multiline = True
        Me.TextBox264.Name = "TextBox264"
        Me.TextBox264.Size = New System.Drawing.Size(50, 27)
        Me.TextBox264.TabIndex = 1794
        '
        'TextBox265
        '
        Me.TextBox265.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox265.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox265.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox265.Location = New System.Drawing.Point(667, 880)
        Me.TextBox265.Multiline = True
        Me.TextBox265.Name = "TextBox265"
        Me.TextBox265.Size = New System.Drawing.Size(50, 27)
        Me.TextBox265.TabIndex = 1793
        '
        'CheckBox76
        '
        Me.CheckBox76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox76.AutoSize = True
        Me.CheckBox76.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox76.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox76.Location = New System.Drawing.Point(936, 884)
        Me.CheckBox76.Name = "CheckBox76"
        Me.CheckBox76.Size = New System.Drawing.Size(101, 23)
        Me.CheckBox76.TabIndex = 1800
        Me.CheckBox76.Text = "عنوان التسليم"
        Me.CheckBox76.UseVisualStyleBackColor = False
        '
        'Button518
        '
        Me.Button518.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button518.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button518.Image = CType(resources.GetObject("Button518.Image"), System.Drawing.Image)
        Me.Button518.Location = New System.Drawing.Point(88, 880)
        Me.Button518.Name = "Button518"
        Me.Button518.Size = New System.Drawing.Size(25, 29)
        Me.Button518.TabIndex = 1806
        Me.Button518.UseVisualStyleBackColor = True
        '
        'Button519
        '
        Me.Button519.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button519.Image = CType(resources.GetObject("Button519.Image"), System.Drawing.Image)
        Me.Button519.Location = New System.Drawing.Point(146, 880)
        Me.Button519.Name = "Button519"
        Me.Button519.Size = New System.Drawing.Size(25, 29)
        Me.Button519.TabIndex = 1804
        Me.Button519.UseVisualStyleBackColor = True
        '
        'Button520
        '
        Me.Button520.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button520.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button520.Image = CType(resources.GetObject("Button520.Image"), System.Drawing.Image)
        Me.Button520.Location = New System.Drawing.Point(117, 880)
        Me.Button520.Name = "Button520"
        Me.Button520.Size = New System.Drawing.Size(25, 29)
        Me.Button520.TabIndex = 1805
        Me.Button520.UseVisualStyleBackColor = True
        '
        'Button521
        '
        Me.Button521.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button521.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button521.Location = New System.Drawing.Point(186, 850)
        Me.Button521.Name = "Button521"
        Me.Button521.Size = New System.Drawing.Size(25, 29)
        Me.Button521.TabIndex = 1789
        Me.Button521.Text = "U"
        Me.Button521.UseVisualStyleBackColor = True
        '
        'Button522
        '
        Me.Button522.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button522.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button522.Location = New System.Drawing.Point(215, 850)
        Me.Button522.Name = "Button522"
        Me.Button522.Size = New System.Drawing.Size(25, 29)
        Me.Button522.TabIndex = 1788
        Me.Button522.Text = "I"
        Me.Button522.UseVisualStyleBackColor = True
        '
        'Button523
        '
        Me.Button523.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button523.Location = New System.Drawing.Point(244, 850)
        Me.Button523.Name = "Button523"
        Me.Button523.Size = New System.Drawing.Size(25, 29)
        Me.Button523.TabIndex = 1787
        Me.Button523.Text = "B"
        Me.Button523.UseVisualStyleBackColor = True
        '
        'Label190
        '
        Me.Label190.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label190.BackColor = System.Drawing.Color.White
        Me.Label190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label190.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label190.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label190.Location = New System.Drawing.Point(316, 851)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(50, 27)
        Me.Label190.TabIndex = 1785
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label191
        '
        Me.Label191.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label191.BackColor = System.Drawing.Color.White
        Me.Label191.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label191.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label191.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label191.Location = New System.Drawing.Point(372, 851)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(157, 27)
        Me.Label191.TabIndex = 1784
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button524
        '
        Me.Button524.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button524.Location = New System.Drawing.Point(286, 850)
        Me.Button524.Name = "Button524"
        Me.Button524.Size = New System.Drawing.Size(27, 29)
        Me.Button524.TabIndex = 1783
        Me.Button524.Text = "F"
        Me.Button524.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button524.UseVisualStyleBackColor = True
        '
        'TextBox266
        '
        Me.TextBox266.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox266.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox266.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox266.Location = New System.Drawing.Point(540, 851)
        Me.TextBox266.Multiline = True
        Me.TextBox266.Name = "TextBox266"
        Me.TextBox266.Size = New System.Drawing.Size(50, 27)
        Me.TextBox266.TabIndex = 1782
        '
        'TextBox267
        '
        Me.TextBox267.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox267.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox267.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox267.Location = New System.Drawing.Point(598, 851)
        Me.TextBox267.Multiline = True
        Me.TextBox267.Name = "TextBox267"
        Me.TextBox267.Size = New System.Drawing.Size(50, 27)
        Me.TextBox267.TabIndex = 1781
        '
        'TextBox268
        '
        Me.TextBox268.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox268.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox268.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox268.Location = New System.Drawing.Point(725, 851)
        Me.TextBox268.Multiline = True
        Me.TextBox268.Name = "TextBox268"
        Me.TextBox268.Size = New System.Drawing.Size(50, 27)
        Me.TextBox268.TabIndex = 1780
        '
        'TextBox269
        '
        Me.TextBox269.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox269.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox269.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox269.Location = New System.Drawing.Point(667, 851)
        Me.TextBox269.Multiline = True
        Me.TextBox269.Name = "TextBox269"
        Me.TextBox269.Size = New System.Drawing.Size(50, 27)
        Me.TextBox269.TabIndex = 1779
        '
        'CheckBox77
        '
        Me.CheckBox77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox77.AutoSize = True
        Me.CheckBox77.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox77.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox77.Location = New System.Drawing.Point(940, 855)
        Me.CheckBox77.Name = "CheckBox77"
        Me.CheckBox77.Size = New System.Drawing.Size(97, 23)
        Me.CheckBox77.TabIndex = 1786
        Me.CheckBox77.Text = "جوال المستلم"
        Me.CheckBox77.UseVisualStyleBackColor = False
        '
        'Button525
        '
        Me.Button525.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button525.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button525.Image = CType(resources.GetObject("Button525.Image"), System.Drawing.Image)
        Me.Button525.Location = New System.Drawing.Point(88, 851)
        Me.Button525.Name = "Button525"
        Me.Button525.Size = New System.Drawing.Size(25, 29)
        Me.Button525.TabIndex = 1792
        Me.Button525.UseVisualStyleBackColor = True
        '
        'Button526
        '
        Me.Button526.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button526.Image = CType(resources.GetObject("Button526.Image"), System.Drawing.Image)
        Me.Button526.Location = New System.Drawing.Point(146, 851)
        Me.Button526.Name = "Button526"
        Me.Button526.Size = New System.Drawing.Size(25, 29)
        Me.Button526.TabIndex = 1790
        Me.Button526.UseVisualStyleBackColor = True
        '
        'Button527
        '
        Me.Button527.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button527.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button527.Image = CType(resources.GetObject("Button527.Image"), System.Drawing.Image)
        Me.Button527.Location = New System.Drawing.Point(117, 851)
        Me.Button527.Name = "Button527"
        Me.Button527.Size = New System.Drawing.Size(25, 29)
        Me.Button527.TabIndex = 1791
        Me.Button527.UseVisualStyleBackColor = True
        '
        'Button528
        '
        Me.Button528.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button528.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button528.Location = New System.Drawing.Point(186, 821)
        Me.Button528.Name = "Button528"
        Me.Button528.Size = New System.Drawing.Size(25, 29)
        Me.Button528.TabIndex = 1775
        Me.Button528.Text = "U"
        Me.Button528.UseVisualStyleBackColor = True
        '
        'Button529
        '
        Me.Button529.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button529.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button529.Location = New System.Drawing.Point(215, 821)
        Me.Button529.Name = "Button529"
        Me.Button529.Size = New System.Drawing.Size(25, 29)
        Me.Button529.TabIndex = 1774
        Me.Button529.Text = "I"
        Me.Button529.UseVisualStyleBackColor = True
        '
        'Button530
        '
        Me.Button530.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button530.Location = New System.Drawing.Point(244, 821)
        Me.Button530.Name = "Button530"
        Me.Button530.Size = New System.Drawing.Size(25, 29)
        Me.Button530.TabIndex = 1773
        Me.Button530.Text = "B"
        Me.Button530.UseVisualStyleBackColor = True
        '
        'Label192
        '
        Me.Label192.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label192.BackColor = System.Drawing.Color.White
        Me.Label192.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label192.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label192.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label192.Location = New System.Drawing.Point(316, 822)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(50, 27)
        Me.Label192.TabIndex = 1771
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label193
        '
        Me.Label193.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label193.BackColor = System.Drawing.Color.White
        Me.Label193.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label193.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label193.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label193.Location = New System.Drawing.Point(372, 822)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(157, 27)
        Me.Label193.TabIndex = 1770
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button531
        '
        Me.Button531.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button531.Location = New System.Drawing.Point(286, 821)
        Me.Button531.Name = "Button531"
        Me.Button531.Size = New System.Drawing.Size(27, 29)
        Me.Button531.TabIndex = 1769
        Me.Button531.Text = "F"
        Me.Button531.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button531.UseVisualStyleBackColor = True
        '
        'TextBox270
        '
        Me.TextBox270.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox270.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox270.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox270.Location = New System.Drawing.Point(540, 822)
        Me.TextBox270.Multiline = True
        Me.TextBox270.Name = "TextBox270"
        Me.TextBox270.Size = New System.Drawing.Size(50, 27)
        Me.TextBox270.TabIndex = 1768
        '
        'TextBox271
        '
        Me.TextBox271.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox271.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox271.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox271.Location = New System.Drawing.Point(598, 822)
        Me.TextBox271.Multiline = True
        Me.TextBox271.Name = "TextBox271"
        Me.TextBox271.Size = New System.Drawing.Size(50, 27)
        Me.TextBox271.TabIndex = 1767
        '
        'TextBox272
        '
        Me.TextBox272.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox272.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox272.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox272.Location = New System.Drawing.Point(725, 822)
        Me.TextBox272.Multiline = True
        Me.TextBox272.Name = "TextBox272"
        Me.TextBox272.Size = New System.Drawing.Size(50, 27)
        Me.TextBox272.TabIndex = 1766
        '
        'TextBox273
        '
        Me.TextBox273.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox273.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox273.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox273.Location = New System.Drawing.Point(667, 822)
        Me.TextBox273.Multiline = True
        Me.TextBox273.Name = "TextBox273"
        Me.TextBox273.Size = New System.Drawing.Size(50, 27)
        Me.TextBox273.TabIndex = 1765
        '
        'CheckBox78
        '
        Me.CheckBox78.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox78.AutoSize = True
        Me.CheckBox78.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox78.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox78.Location = New System.Drawing.Point(946, 826)
        Me.CheckBox78.Name = "CheckBox78"
        Me.CheckBox78.Size = New System.Drawing.Size(91, 23)
        Me.CheckBox78.TabIndex = 1772
        Me.CheckBox78.Text = "اسم المستلم"
        Me.CheckBox78.UseVisualStyleBackColor = False
        '
        'Button532
        '
        Me.Button532.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button532.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button532.Image = CType(resources.GetObject("Button532.Image"), System.Drawing.Image)
        Me.Button532.Location = New System.Drawing.Point(88, 822)
        Me.Button532.Name = "Button532"
        Me.Button532.Size = New System.Drawing.Size(25, 29)
        Me.Button532.TabIndex = 1778
        Me.Button532.UseVisualStyleBackColor = True
        '
        'Button533
        '
        Me.Button533.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button533.Image = CType(resources.GetObject("Button533.Image"), System.Drawing.Image)
        Me.Button533.Location = New System.Drawing.Point(146, 822)
        Me.Button533.Name = "Button533"
        Me.Button533.Size = New System.Drawing.Size(25, 29)
        Me.Button533.TabIndex = 1776
        Me.Button533.UseVisualStyleBackColor = True
        '
        'Button534
        '
        Me.Button534.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button534.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button534.Image = CType(resources.GetObject("Button534.Image"), System.Drawing.Image)
        Me.Button534.Location = New System.Drawing.Point(117, 822)
        Me.Button534.Name = "Button534"
        Me.Button534.Size = New System.Drawing.Size(25, 29)
        Me.Button534.TabIndex = 1777
        Me.Button534.UseVisualStyleBackColor = True
        '
        'Button535
        '
        Me.Button535.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button535.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button535.Location = New System.Drawing.Point(186, 792)
        Me.Button535.Name = "Button535"
        Me.Button535.Size = New System.Drawing.Size(25, 29)
        Me.Button535.TabIndex = 1761
        Me.Button535.Text = "U"
        Me.Button535.UseVisualStyleBackColor = True
        '
        'Button536
        '
        Me.Button536.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button536.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button536.Location = New System.Drawing.Point(215, 792)
        Me.Button536.Name = "Button536"
        Me.Button536.Size = New System.Drawing.Size(25, 29)
        Me.Button536.TabIndex = 1760
        Me.Button536.Text = "I"
        Me.Button536.UseVisualStyleBackColor = True
        '
        'Button537
        '
        Me.Button537.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button537.Location = New System.Drawing.Point(244, 792)
        Me.Button537.Name = "Button537"
        Me.Button537.Size = New System.Drawing.Size(25, 29)
        Me.Button537.TabIndex = 1759
        Me.Button537.Text = "B"
        Me.Button537.UseVisualStyleBackColor = True
        '
        'Label194
        '
        Me.Label194.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label194.BackColor = System.Drawing.Color.White
        Me.Label194.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label194.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label194.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label194.Location = New System.Drawing.Point(316, 793)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(50, 27)
        Me.Label194.TabIndex = 1757
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label195
        '
        Me.Label195.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label195.BackColor = System.Drawing.Color.White
        Me.Label195.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label195.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label195.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label195.Location = New System.Drawing.Point(372, 793)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(157, 27)
        Me.Label195.TabIndex = 1756
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button538
        '
        Me.Button538.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button538.Location = New System.Drawing.Point(286, 792)
        Me.Button538.Name = "Button538"
        Me.Button538.Size = New System.Drawing.Size(27, 29)
        Me.Button538.TabIndex = 1755
        Me.Button538.Text = "F"
        Me.Button538.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button538.UseVisualStyleBackColor = True
        '
        'TextBox274
        '
        Me.TextBox274.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox274.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox274.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox274.Location = New System.Drawing.Point(540, 793)
        Me.TextBox274.Multiline = True
        Me.TextBox274.Name = "TextBox274"
        Me.TextBox274.Size = New System.Drawing.Size(50, 27)
        Me.TextBox274.TabIndex = 1754
        '
        'TextBox275
        '
        Me.TextBox275.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox275.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox275.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox275.Location = New System.Drawing.Point(598, 793)
        Me.TextBox275.Multiline = True
        Me.TextBox275.Name = "TextBox275"
        Me.TextBox275.Size = New System.Drawing.Size(50, 27)
        Me.TextBox275.TabIndex = 1753
        '
        'TextBox276
        '
        Me.TextBox276.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox276.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox276.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox276.Location = New System.Drawing.Point(725, 793)
        Me.TextBox276.Multiline = True
        Me.TextBox276.Name = "TextBox276"
        Me.TextBox276.Size = New System.Drawing.Size(50, 27)
        Me.TextBox276.TabIndex = 1752
        '
        'TextBox277
        '
        Me.TextBox277.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox277.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox277.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox277.Location = New System.Drawing.Point(667, 793)
        Me.TextBox277.Multiline = True
        Me.TextBox277.Name = "TextBox277"
        Me.TextBox277.Size = New System.Drawing.Size(50, 27)
        Me.TextBox277.TabIndex = 1751
        '
        'CheckBox79
        '
        Me.CheckBox79.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox79.AutoSize = True
        Me.CheckBox79.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox79.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox79.Location = New System.Drawing.Point(947, 797)
        Me.CheckBox79.Name = "CheckBox79"
        Me.CheckBox79.Size = New System.Drawing.Size(90, 23)
        Me.CheckBox79.TabIndex = 1758
        Me.CheckBox79.Text = "وقت التسليم"
        Me.CheckBox79.UseVisualStyleBackColor = False
        '
        'Button539
        '
        Me.Button539.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button539.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button539.Image = CType(resources.GetObject("Button539.Image"), System.Drawing.Image)
        Me.Button539.Location = New System.Drawing.Point(88, 793)
        Me.Button539.Name = "Button539"
        Me.Button539.Size = New System.Drawing.Size(25, 29)
        Me.Button539.TabIndex = 1764
        Me.Button539.UseVisualStyleBackColor = True
        '
        'Button540
        '
        Me.Button540.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button540.Image = CType(resources.GetObject("Button540.Image"), System.Drawing.Image)
        Me.Button540.Location = New System.Drawing.Point(146, 793)
        Me.Button540.Name = "Button540"
        Me.Button540.Size = New System.Drawing.Size(25, 29)
        Me.Button540.TabIndex = 1762
        Me.Button540.UseVisualStyleBackColor = True
        '
        'Button541
        '
        Me.Button541.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button541.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button541.Image = CType(resources.GetObject("Button541.Image"), System.Drawing.Image)
        Me.Button541.Location = New System.Drawing.Point(117, 793)
        Me.Button541.Name = "Button541"
        Me.Button541.Size = New System.Drawing.Size(25, 29)
        Me.Button541.TabIndex = 1763
        Me.Button541.UseVisualStyleBackColor = True
        '
        'Button542
        '
        Me.Button542.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button542.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button542.Location = New System.Drawing.Point(186, 763)
        Me.Button542.Name = "Button542"
        Me.Button542.Size = New System.Drawing.Size(25, 29)
        Me.Button542.TabIndex = 1747
        Me.Button542.Text = "U"
        Me.Button542.UseVisualStyleBackColor = True
        '
        'Button543
        '
        Me.Button543.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button543.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button543.Location = New System.Drawing.Point(215, 763)
        Me.Button543.Name = "Button543"
        Me.Button543.Size = New System.Drawing.Size(25, 29)
        Me.Button543.TabIndex = 1746
        Me.Button543.Text = "I"
        Me.Button543.UseVisualStyleBackColor = True
        '
        'Button544
        '
        Me.Button544.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button544.Location = New System.Drawing.Point(244, 763)
        Me.Button544.Name = "Button544"
        Me.Button544.Size = New System.Drawing.Size(25, 29)
        Me.Button544.TabIndex = 1745
        Me.Button544.Text = "B"
        Me.Button544.UseVisualStyleBackColor = True
        '
        'Label196
        '
        Me.Label196.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label196.BackColor = System.Drawing.Color.White
        Me.Label196.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label196.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label196.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label196.Location = New System.Drawing.Point(316, 764)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(50, 27)
        Me.Label196.TabIndex = 1743
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label197
        '
        Me.Label197.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label197.BackColor = System.Drawing.Color.White
        Me.Label197.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label197.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label197.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label197.Location = New System.Drawing.Point(372, 764)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(157, 27)
        Me.Label197.TabIndex = 1742
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button545
        '
        Me.Button545.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button545.Location = New System.Drawing.Point(286, 763)
        Me.Button545.Name = "Button545"
        Me.Button545.Size = New System.Drawing.Size(27, 29)
        Me.Button545.TabIndex = 1741
        Me.Button545.Text = "F"
        Me.Button545.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button545.UseVisualStyleBackColor = True
        '
        'TextBox278
        '
        Me.TextBox278.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox278.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox278.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox278.Location = New System.Drawing.Point(540, 764)
        Me.TextBox278.Multiline = True
        Me.TextBox278.Name = "TextBox278"
        Me.TextBox278.Size = New System.Drawing.Size(50, 27)
        Me.TextBox278.TabIndex = 1740
        '
        'TextBox279
        '
        Me.TextBox279.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox279.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox279.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox279.Location = New System.Drawing.Point(598, 764)
        Me.TextBox279.Multiline = True
        Me.TextBox279.Name = "TextBox279"
        Me.TextBox279.Size = New System.Drawing.Size(50, 27)
        Me.TextBox279.TabIndex = 1739
        '
        'TextBox280
        '
        Me.TextBox280.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox280.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox280.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox280.Location = New System.Drawing.Point(725, 764)
        Me.TextBox280.Multiline = True
        Me.TextBox280.Name = "TextBox280"
        Me.TextBox280.Size = New System.Drawing.Size(50, 27)
        Me.TextBox280.TabIndex = 1738
        '
        'TextBox281
        '
        Me.TextBox281.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox281.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox281.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox281.Location = New System.Drawing.Point(667, 764)
        Me.TextBox281.Multiline = True
        Me.TextBox281.Name = "TextBox281"
        Me.TextBox281.Size = New System.Drawing.Size(50, 27)
        Me.TextBox281.TabIndex = 1737
        '
        'CheckBox80
        '
        Me.CheckBox80.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox80.AutoSize = True
        Me.CheckBox80.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox80.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox80.Location = New System.Drawing.Point(941, 768)
        Me.CheckBox80.Name = "CheckBox80"
        Me.CheckBox80.Size = New System.Drawing.Size(96, 23)
        Me.CheckBox80.TabIndex = 1744
        Me.CheckBox80.Text = "تاريخ التسليم"
        Me.CheckBox80.UseVisualStyleBackColor = False
        '
        'Button546
        '
        Me.Button546.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button546.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button546.Image = CType(resources.GetObject("Button546.Image"), System.Drawing.Image)
        Me.Button546.Location = New System.Drawing.Point(88, 764)
        Me.Button546.Name = "Button546"
        Me.Button546.Size = New System.Drawing.Size(25, 29)
        Me.Button546.TabIndex = 1750
        Me.Button546.UseVisualStyleBackColor = True
        '
        'Button547
        '
        Me.Button547.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button547.Image = CType(resources.GetObject("Button547.Image"), System.Drawing.Image)
        Me.Button547.Location = New System.Drawing.Point(146, 764)
        Me.Button547.Name = "Button547"
        Me.Button547.Size = New System.Drawing.Size(25, 29)
        Me.Button547.TabIndex = 1748
        Me.Button547.UseVisualStyleBackColor = True
        '
        'Button548
        '
        Me.Button548.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button548.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button548.Image = CType(resources.GetObject("Button548.Image"), System.Drawing.Image)
        Me.Button548.Location = New System.Drawing.Point(117, 764)
        Me.Button548.Name = "Button548"
        Me.Button548.Size = New System.Drawing.Size(25, 29)
        Me.Button548.TabIndex = 1749
        Me.Button548.UseVisualStyleBackColor = True
        '
        'Label187
        '
        Me.Label187.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label187.AutoSize = True
    End Sub

End Class
