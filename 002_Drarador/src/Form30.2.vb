Partial Class Form30
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart14()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button345.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button345.Location = New System.Drawing.Point(243, 584)
        Me.Button345.Name = "Button345"
        Me.Button345.Size = New System.Drawing.Size(27, 29)
        Me.Button345.TabIndex = 1020
        Me.Button345.Text = "F"
        Me.Button345.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button345.UseVisualStyleBackColor = True
        '
        'TextBox184
        '
        Me.TextBox184.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox184.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox184.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox184.Location = New System.Drawing.Point(515, 585)
        Me.TextBox184.Multiline = True
        Me.TextBox184.Name = "TextBox184"
        Me.TextBox184.Size = New System.Drawing.Size(50, 27)
        Me.TextBox184.TabIndex = 1019
        '
        'TextBox185
        '
        Me.TextBox185.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox185.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox185.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox185.Location = New System.Drawing.Point(573, 585)
        Me.TextBox185.Multiline = True
        Me.TextBox185.Name = "TextBox185"
        Me.TextBox185.Size = New System.Drawing.Size(50, 27)
        Me.TextBox185.TabIndex = 1018
        '
        'TextBox186
        '
        Me.TextBox186.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox186.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox186.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox186.Location = New System.Drawing.Point(700, 585)
        Me.TextBox186.Multiline = True
        Me.TextBox186.Name = "TextBox186"
        Me.TextBox186.Size = New System.Drawing.Size(50, 27)
        Me.TextBox186.TabIndex = 1017
        '
        'TextBox187
        '
        Me.TextBox187.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox187.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox187.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox187.Location = New System.Drawing.Point(642, 585)
        Me.TextBox187.Multiline = True
        Me.TextBox187.Name = "TextBox187"
        Me.TextBox187.Size = New System.Drawing.Size(50, 27)
        Me.TextBox187.TabIndex = 1016
        '
        'CheckBox52
        '
        Me.CheckBox52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox52.Location = New System.Drawing.Point(975, 587)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(91, 23)
        Me.CheckBox52.TabIndex = 1023
        Me.CheckBox52.Text = "تاريخ الشيك"
        Me.CheckBox52.UseVisualStyleBackColor = False
        '
        'Button346
        '
        Me.Button346.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button346.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button346.Location = New System.Drawing.Point(142, 551)
        Me.Button346.Name = "Button346"
        Me.Button346.Size = New System.Drawing.Size(25, 29)
        Me.Button346.TabIndex = 1015
        Me.Button346.Text = "U"
        Me.Button346.UseVisualStyleBackColor = True
        '
        'Button347
        '
        Me.Button347.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button347.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button347.Location = New System.Drawing.Point(171, 551)
        Me.Button347.Name = "Button347"
        Me.Button347.Size = New System.Drawing.Size(25, 29)
        Me.Button347.TabIndex = 1014
        Me.Button347.Text = "I"
        Me.Button347.UseVisualStyleBackColor = True
        '
        'Button348
        '
        Me.Button348.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button348.Location = New System.Drawing.Point(200, 551)
        Me.Button348.Name = "Button348"
        Me.Button348.Size = New System.Drawing.Size(25, 29)
        Me.Button348.TabIndex = 1013
        Me.Button348.Text = "B"
        Me.Button348.UseVisualStyleBackColor = True
        '
        'Label122
        '
        Me.Label122.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label122.BackColor = System.Drawing.Color.White
        Me.Label122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label122.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label122.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label122.Location = New System.Drawing.Point(273, 552)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(50, 27)
        Me.Label122.TabIndex = 1011
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label123
        '
        Me.Label123.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label123.BackColor = System.Drawing.Color.White
        Me.Label123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label123.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label123.Location = New System.Drawing.Point(333, 552)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(168, 27)
        Me.Label123.TabIndex = 1010
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button349
        '
        Me.Button349.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button349.Location = New System.Drawing.Point(243, 551)
        Me.Button349.Name = "Button349"
        Me.Button349.Size = New System.Drawing.Size(27, 29)
        Me.Button349.TabIndex = 1009
        Me.Button349.Text = "F"
        Me.Button349.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button349.UseVisualStyleBackColor = True
        '
        'TextBox188
        '
        Me.TextBox188.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox188.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox188.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox188.Location = New System.Drawing.Point(515, 552)
        Me.TextBox188.Multiline = True
        Me.TextBox188.Name = "TextBox188"
        Me.TextBox188.Size = New System.Drawing.Size(50, 27)
        Me.TextBox188.TabIndex = 1008
        '
        'TextBox189
        '
        Me.TextBox189.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox189.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox189.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox189.Location = New System.Drawing.Point(573, 552)
        Me.TextBox189.Multiline = True
        Me.TextBox189.Name = "TextBox189"
        Me.TextBox189.Size = New System.Drawing.Size(50, 27)
        Me.TextBox189.TabIndex = 1007
        '
        'TextBox190
        '
        Me.TextBox190.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox190.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox190.Location = New System.Drawing.Point(700, 552)
        Me.TextBox190.Multiline = True
        Me.TextBox190.Name = "TextBox190"
        Me.TextBox190.Size = New System.Drawing.Size(50, 27)
        Me.TextBox190.TabIndex = 1006
        '
        'TextBox191
        '
        Me.TextBox191.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox191.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox191.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox191.Location = New System.Drawing.Point(642, 552)
        Me.TextBox191.Multiline = True
        Me.TextBox191.Name = "TextBox191"
        Me.TextBox191.Size = New System.Drawing.Size(50, 27)
        Me.TextBox191.TabIndex = 1005
        '
        'CheckBox53
        '
        Me.CheckBox53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox53.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox53.Location = New System.Drawing.Point(993, 554)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(73, 23)
        Me.CheckBox53.TabIndex = 1012
        Me.CheckBox53.Text = "شيك رقم"
        Me.CheckBox53.UseVisualStyleBackColor = False
        '
        'Button317
        '
        Me.Button317.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button317.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button317.Image = CType(resources.GetObject("Button317.Image"), System.Drawing.Image)
        Me.Button317.Location = New System.Drawing.Point(47, 355)
        Me.Button317.Name = "Button317"
        Me.Button317.Size = New System.Drawing.Size(25, 29)
        Me.Button317.TabIndex = 1004
        Me.Button317.UseVisualStyleBackColor = True
        '
        'Button318
        '
        Me.Button318.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button318.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button318.Image = CType(resources.GetObject("Button318.Image"), System.Drawing.Image)
        Me.Button318.Location = New System.Drawing.Point(76, 355)
        Me.Button318.Name = "Button318"
        Me.Button318.Size = New System.Drawing.Size(25, 29)
        Me.Button318.TabIndex = 1003
        Me.Button318.UseVisualStyleBackColor = True
        '
        'Button319
        '
        Me.Button319.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button319.Image = CType(resources.GetObject("Button319.Image"), System.Drawing.Image)
        Me.Button319.Location = New System.Drawing.Point(105, 355)
        Me.Button319.Name = "Button319"
        Me.Button319.Size = New System.Drawing.Size(25, 29)
        Me.Button319.TabIndex = 1002
        Me.Button319.UseVisualStyleBackColor = True
        '
        'Button320
        '
        Me.Button320.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button320.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button320.Location = New System.Drawing.Point(142, 355)
        Me.Button320.Name = "Button320"
        Me.Button320.Size = New System.Drawing.Size(25, 29)
        Me.Button320.TabIndex = 1001
        Me.Button320.Text = "U"
        Me.Button320.UseVisualStyleBackColor = True
        '
        'Button321
        '
        Me.Button321.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button321.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button321.Location = New System.Drawing.Point(171, 355)
        Me.Button321.Name = "Button321"
        Me.Button321.Size = New System.Drawing.Size(25, 29)
        Me.Button321.TabIndex = 1000
        Me.Button321.Text = "I"
        Me.Button321.UseVisualStyleBackColor = True
        '
        'Button322
        '
        Me.Button322.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button322.Location = New System.Drawing.Point(200, 355)
        Me.Button322.Name = "Button322"
        Me.Button322.Size = New System.Drawing.Size(25, 29)
        Me.Button322.TabIndex = 999
        Me.Button322.Text = "B"
        Me.Button322.UseVisualStyleBackColor = True
        '
        'Label112
        '
        Me.Label112.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label112.BackColor = System.Drawing.Color.White
        Me.Label112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label112.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label112.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label112.Location = New System.Drawing.Point(273, 356)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(50, 27)
        Me.Label112.TabIndex = 997
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label113
        '
        Me.Label113.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label113.BackColor = System.Drawing.Color.White
        Me.Label113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label113.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label113.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label113.Location = New System.Drawing.Point(333, 356)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(168, 27)
        Me.Label113.TabIndex = 996
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button323
        '
        Me.Button323.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button323.Location = New System.Drawing.Point(243, 355)
        Me.Button323.Name = "Button323"
        Me.Button323.Size = New System.Drawing.Size(27, 29)
        Me.Button323.TabIndex = 995
        Me.Button323.Text = "F"
        Me.Button323.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button323.UseVisualStyleBackColor = True
        '
        'TextBox115
        '
        Me.TextBox115.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox115.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox115.Location = New System.Drawing.Point(515, 356)
        Me.TextBox115.Multiline = True
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Size = New System.Drawing.Size(50, 27)
        Me.TextBox115.TabIndex = 994
        '
        'TextBox119
        '
        Me.TextBox119.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox119.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox119.Location = New System.Drawing.Point(573, 356)
        Me.TextBox119.Multiline = True
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Size = New System.Drawing.Size(50, 27)
        Me.TextBox119.TabIndex = 993
        '
        'TextBox123
        '
        Me.TextBox123.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox123.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox123.Location = New System.Drawing.Point(700, 356)
        Me.TextBox123.Multiline = True
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.Size = New System.Drawing.Size(50, 27)
        Me.TextBox123.TabIndex = 992
        '
        'TextBox127
        '
        Me.TextBox127.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox127.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox127.Location = New System.Drawing.Point(642, 356)
        Me.TextBox127.Multiline = True
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.Size = New System.Drawing.Size(50, 27)
        Me.TextBox127.TabIndex = 991
        '
        'CheckBox48
        '
        Me.CheckBox48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox48.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox48.Location = New System.Drawing.Point(978, 358)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(88, 23)
        Me.CheckBox48.TabIndex = 998
        Me.CheckBox48.Text = "المبلغ كتابة"
        Me.CheckBox48.UseVisualStyleBackColor = False
        '
        'Button95
        '
        Me.Button95.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button95.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button95.Image = CType(resources.GetObject("Button95.Image"), System.Drawing.Image)
        Me.Button95.Location = New System.Drawing.Point(47, 717)
        Me.Button95.Name = "Button95"
        Me.Button95.Size = New System.Drawing.Size(25, 29)
        Me.Button95.TabIndex = 990
        Me.Button95.UseVisualStyleBackColor = True
        '
        'Button96
        '
        Me.Button96.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button96.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button96.Image = CType(resources.GetObject("Button96.Image"), System.Drawing.Image)
        Me.Button96.Location = New System.Drawing.Point(76, 717)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(25, 29)
        Me.Button96.TabIndex = 989
        Me.Button96.UseVisualStyleBackColor = True
        '
        'Button97
        '
        Me.Button97.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button97.Image = CType(resources.GetObject("Button97.Image"), System.Drawing.Image)
        Me.Button97.Location = New System.Drawing.Point(105, 717)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(25, 29)
        Me.Button97.TabIndex = 988
        Me.Button97.UseVisualStyleBackColor = True
        '
        'Button98
        '
        Me.Button98.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button98.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button98.Image = CType(resources.GetObject("Button98.Image"), System.Drawing.Image)
        Me.Button98.Location = New System.Drawing.Point(47, 684)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(25, 29)
        Me.Button98.TabIndex = 987
        Me.Button98.UseVisualStyleBackColor = True
        '
        'Button99
        '
        Me.Button99.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button99.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button99.Image = CType(resources.GetObject("Button99.Image"), System.Drawing.Image)
        Me.Button99.Location = New System.Drawing.Point(76, 684)
        Me.Button99.Name = "Button99"
        Me.Button99.Size = New System.Drawing.Size(25, 29)
        Me.Button99.TabIndex = 986
        Me.Button99.UseVisualStyleBackColor = True
        '
        'Button100
        '
        Me.Button100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button100.Image = CType(resources.GetObject("Button100.Image"), System.Drawing.Image)
        Me.Button100.Location = New System.Drawing.Point(105, 685)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(25, 29)
        Me.Button100.TabIndex = 985
        Me.Button100.UseVisualStyleBackColor = True
        '
        'Button77
        '
        Me.Button77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button77.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button77.Image = CType(resources.GetObject("Button77.Image"), System.Drawing.Image)
        Me.Button77.Location = New System.Drawing.Point(47, 651)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(25, 29)
        Me.Button77.TabIndex = 984
        Me.Button77.UseVisualStyleBackColor = True
        '
        'Button78
        '
        Me.Button78.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button78.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button78.Image = CType(resources.GetObject("Button78.Image"), System.Drawing.Image)
        Me.Button78.Location = New System.Drawing.Point(76, 651)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(25, 29)
        Me.Button78.TabIndex = 983
        Me.Button78.UseVisualStyleBackColor = True
        '
        'Button79
        '
        Me.Button79.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button79.Image = CType(resources.GetObject("Button79.Image"), System.Drawing.Image)
        Me.Button79.Location = New System.Drawing.Point(105, 651)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(25, 29)
        Me.Button79.TabIndex = 982
        Me.Button79.UseVisualStyleBackColor = True
        '
        'Button80
        '
        Me.Button80.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button80.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button80.Image = CType(resources.GetObject("Button80.Image"), System.Drawing.Image)
        Me.Button80.Location = New System.Drawing.Point(47, 520)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(25, 29)
        Me.Button80.TabIndex = 981
        Me.Button80.UseVisualStyleBackColor = True
        '
        'Button81
        '
        Me.Button81.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button81.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button81.Image = CType(resources.GetObject("Button81.Image"), System.Drawing.Image)
        Me.Button81.Location = New System.Drawing.Point(76, 520)
        Me.Button81.Name = "Button81"
        Me.Button81.Size = New System.Drawing.Size(25, 29)
        Me.Button81.TabIndex = 980
        Me.Button81.UseVisualStyleBackColor = True
        '
        'Button82
        '
        Me.Button82.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button82.Image = CType(resources.GetObject("Button82.Image"), System.Drawing.Image)
        Me.Button82.Location = New System.Drawing.Point(105, 520)
        Me.Button82.Name = "Button82"
        Me.Button82.Size = New System.Drawing.Size(25, 29)
        Me.Button82.TabIndex = 979
        Me.Button82.UseVisualStyleBackColor = True
        '
        'Button83
        '
        Me.Button83.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button83.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button83.Image = CType(resources.GetObject("Button83.Image"), System.Drawing.Image)
        Me.Button83.Location = New System.Drawing.Point(47, 487)
        Me.Button83.Name = "Button83"
        Me.Button83.Size = New System.Drawing.Size(25, 29)
        Me.Button83.TabIndex = 978
        Me.Button83.UseVisualStyleBackColor = True
        '
        'Button84
        '
        Me.Button84.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button84.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button84.Image = CType(resources.GetObject("Button84.Image"), System.Drawing.Image)
        Me.Button84.Location = New System.Drawing.Point(76, 487)
        Me.Button84.Name = "Button84"
        Me.Button84.Size = New System.Drawing.Size(25, 29)
        Me.Button84.TabIndex = 977
        Me.Button84.UseVisualStyleBackColor = True
        '
        'Button85
        '
        Me.Button85.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button85.Image = CType(resources.GetObject("Button85.Image"), System.Drawing.Image)
        Me.Button85.Location = New System.Drawing.Point(105, 487)
        Me.Button85.Name = "Button85"
        Me.Button85.Size = New System.Drawing.Size(25, 29)
        Me.Button85.TabIndex = 976
        Me.Button85.UseVisualStyleBackColor = True
        '
        'Button86
        '
        Me.Button86.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button86.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button86.Image = CType(resources.GetObject("Button86.Image"), System.Drawing.Image)
        Me.Button86.Location = New System.Drawing.Point(47, 454)
        Me.Button86.Name = "Button86"
        Me.Button86.Size = New System.Drawing.Size(25, 29)
        Me.Button86.TabIndex = 975
        Me.Button86.UseVisualStyleBackColor = True
        '
        'Button87
        '
        Me.Button87.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button87.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button87.Image = CType(resources.GetObject("Button87.Image"), System.Drawing.Image)
        Me.Button87.Location = New System.Drawing.Point(76, 454)
        Me.Button87.Name = "Button87"
        Me.Button87.Size = New System.Drawing.Size(25, 29)
        Me.Button87.TabIndex = 974
        Me.Button87.UseVisualStyleBackColor = True
        '
        'Button88
        '
        Me.Button88.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button88.Image = CType(resources.GetObject("Button88.Image"), System.Drawing.Image)
        Me.Button88.Location = New System.Drawing.Point(105, 454)
        Me.Button88.Name = "Button88"
        Me.Button88.Size = New System.Drawing.Size(25, 29)
        Me.Button88.TabIndex = 973
        Me.Button88.UseVisualStyleBackColor = True
        '
        'Button89
        '
        Me.Button89.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button89.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button89.Image = CType(resources.GetObject("Button89.Image"), System.Drawing.Image)
        Me.Button89.Location = New System.Drawing.Point(47, 421)
        Me.Button89.Name = "Button89"
        Me.Button89.Size = New System.Drawing.Size(25, 29)
        Me.Button89.TabIndex = 972
        Me.Button89.UseVisualStyleBackColor = True
        '
        'Button90
        '
        Me.Button90.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button90.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button90.Image = CType(resources.GetObject("Button90.Image"), System.Drawing.Image)
        Me.Button90.Location = New System.Drawing.Point(76, 421)
        Me.Button90.Name = "Button90"
        Me.Button90.Size = New System.Drawing.Size(25, 29)
        Me.Button90.TabIndex = 971
        Me.Button90.UseVisualStyleBackColor = True
        '
        'Button91
        '
        Me.Button91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button91.Image = CType(resources.GetObject("Button91.Image"), System.Drawing.Image)
        Me.Button91.Location = New System.Drawing.Point(105, 421)
        Me.Button91.Name = "Button91"
        Me.Button91.Size = New System.Drawing.Size(25, 29)
        Me.Button91.TabIndex = 970
        Me.Button91.UseVisualStyleBackColor = True
        '
        'Button92
        '
        Me.Button92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button92.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button92.Image = CType(resources.GetObject("Button92.Image"), System.Drawing.Image)
        Me.Button92.Location = New System.Drawing.Point(47, 388)
        Me.Button92.Name = "Button92"
        Me.Button92.Size = New System.Drawing.Size(25, 29)
        Me.Button92.TabIndex = 969
        Me.Button92.UseVisualStyleBackColor = True
        '
        'Button93
        '
        Me.Button93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button93.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button93.Image = CType(resources.GetObject("Button93.Image"), System.Drawing.Image)
        Me.Button93.Location = New System.Drawing.Point(76, 388)
        Me.Button93.Name = "Button93"
        Me.Button93.Size = New System.Drawing.Size(25, 29)
        Me.Button93.TabIndex = 968
        Me.Button93.UseVisualStyleBackColor = True
        '
        'Button94
        '
        Me.Button94.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button94.Image = CType(resources.GetObject("Button94.Image"), System.Drawing.Image)
        Me.Button94.Location = New System.Drawing.Point(105, 388)
        Me.Button94.Name = "Button94"
        Me.Button94.Size = New System.Drawing.Size(25, 29)
        Me.Button94.TabIndex = 967
        Me.Button94.UseVisualStyleBackColor = True
        '
        'Button65
        '
        Me.Button65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button65.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button65.Image = CType(resources.GetObject("Button65.Image"), System.Drawing.Image)
        Me.Button65.Location = New System.Drawing.Point(47, 322)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(25, 29)
        Me.Button65.TabIndex = 966
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Button66
        '
        Me.Button66.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button66.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button66.Image = CType(resources.GetObject("Button66.Image"), System.Drawing.Image)
        Me.Button66.Location = New System.Drawing.Point(76, 322)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(25, 29)
        Me.Button66.TabIndex = 965
        Me.Button66.UseVisualStyleBackColor = True
        '
        'Button67
        '
        Me.Button67.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button67.Image = CType(resources.GetObject("Button67.Image"), System.Drawing.Image)
        Me.Button67.Location = New System.Drawing.Point(105, 322)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(25, 29)
        Me.Button67.TabIndex = 964
        Me.Button67.UseVisualStyleBackColor = True
        '
        'Button71
        '
        Me.Button71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button71.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button71.Image = CType(resources.GetObject("Button71.Image"), System.Drawing.Image)
        Me.Button71.Location = New System.Drawing.Point(47, 289)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(25, 29)
        Me.Button71.TabIndex = 963
        Me.Button71.UseVisualStyleBackColor = True
        '
        'Button72
        '
        Me.Button72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button72.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button72.Image = CType(resources.GetObject("Button72.Image"), System.Drawing.Image)
        Me.Button72.Location = New System.Drawing.Point(76, 289)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(25, 29)
        Me.Button72.TabIndex = 962
        Me.Button72.UseVisualStyleBackColor = True
        '
        'Button73
        '
        Me.Button73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button73.Image = CType(resources.GetObject("Button73.Image"), System.Drawing.Image)
        Me.Button73.Location = New System.Drawing.Point(105, 289)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(25, 29)
        Me.Button73.TabIndex = 961
        Me.Button73.UseVisualStyleBackColor = True
        '
        'Button74
        '
        Me.Button74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button74.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button74.Image = CType(resources.GetObject("Button74.Image"), System.Drawing.Image)
        Me.Button74.Location = New System.Drawing.Point(47, 256)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(25, 29)
        Me.Button74.TabIndex = 960
        Me.Button74.UseVisualStyleBackColor = True
        '
        'Button75
        '
        Me.Button75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button75.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button75.Image = CType(resources.GetObject("Button75.Image"), System.Drawing.Image)
        Me.Button75.Location = New System.Drawing.Point(76, 256)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(25, 29)
        Me.Button75.TabIndex = 959
        Me.Button75.UseVisualStyleBackColor = True
        '
        'Button76
        '
        Me.Button76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button76.Image = CType(resources.GetObject("Button76.Image"), System.Drawing.Image)
        Me.Button76.Location = New System.Drawing.Point(105, 256)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(25, 29)
        Me.Button76.TabIndex = 958
        Me.Button76.UseVisualStyleBackColor = True
        '
        'Button62
        '
        Me.Button62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button62.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button62.Image = CType(resources.GetObject("Button62.Image"), System.Drawing.Image)
        Me.Button62.Location = New System.Drawing.Point(47, 223)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(25, 29)
        Me.Button62.TabIndex = 957
        Me.Button62.UseVisualStyleBackColor = True
        '
        'Button63
        '
        Me.Button63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button63.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button63.Image = CType(resources.GetObject("Button63.Image"), System.Drawing.Image)
        Me.Button63.Location = New System.Drawing.Point(76, 223)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(25, 29)
        Me.Button63.TabIndex = 956
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button64.Image = CType(resources.GetObject("Button64.Image"), System.Drawing.Image)
        Me.Button64.Location = New System.Drawing.Point(105, 223)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(25, 29)
        Me.Button64.TabIndex = 955
        Me.Button64.UseVisualStyleBackColor = True
        '
        'Button59
        '
        Me.Button59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button59.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button59.Image = CType(resources.GetObject("Button59.Image"), System.Drawing.Image)
        Me.Button59.Location = New System.Drawing.Point(47, 190)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(25, 29)
        Me.Button59.TabIndex = 954
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button60
        '
        Me.Button60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button60.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button60.Image = CType(resources.GetObject("Button60.Image"), System.Drawing.Image)
        Me.Button60.Location = New System.Drawing.Point(76, 190)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(25, 29)
        Me.Button60.TabIndex = 953
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Button61
        '
        Me.Button61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button61.Image = CType(resources.GetObject("Button61.Image"), System.Drawing.Image)
        Me.Button61.Location = New System.Drawing.Point(105, 190)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(25, 29)
        Me.Button61.TabIndex = 952
        Me.Button61.UseVisualStyleBackColor = True
        '
        'Button68
        '
        Me.Button68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button68.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button68.Image = CType(resources.GetObject("Button68.Image"), System.Drawing.Image)
        Me.Button68.Location = New System.Drawing.Point(47, 157)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(25, 29)
        Me.Button68.TabIndex = 951
        Me.Button68.UseVisualStyleBackColor = True
        '
        'Button69
        '
        Me.Button69.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button69.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button69.Image = CType(resources.GetObject("Button69.Image"), System.Drawing.Image)
        Me.Button69.Location = New System.Drawing.Point(76, 157)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(25, 29)
        Me.Button69.TabIndex = 950
        Me.Button69.UseVisualStyleBackColor = True
        '
        'Button70
        '
        Me.Button70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button70.Image = CType(resources.GetObject("Button70.Image"), System.Drawing.Image)
        Me.Button70.Location = New System.Drawing.Point(105, 157)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(25, 29)
        Me.Button70.TabIndex = 949
        Me.Button70.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(63, 131)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 18)
        Me.Label46.TabIndex = 948
        Me.Label46.Text = "المحاذات"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox15
        '
        Me.CheckBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(646, 98)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(100, 23)
        Me.CheckBox15.TabIndex = 947
        Me.CheckBox15.Text = "قالب افتراضي"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'Button55
        '
        Me.Button55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button55.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button55.Location = New System.Drawing.Point(142, 716)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(25, 29)
        Me.Button55.TabIndex = 946
        Me.Button55.Text = "U"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button56.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button56.Location = New System.Drawing.Point(171, 716)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(25, 29)
        Me.Button56.TabIndex = 945
        Me.Button56.Text = "I"
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button57.Location = New System.Drawing.Point(200, 716)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(25, 29)
        Me.Button57.TabIndex = 944
        Me.Button57.Text = "B"
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.BackColor = System.Drawing.Color.White
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(273, 717)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(50, 27)
        Me.Label44.TabIndex = 942
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.BackColor = System.Drawing.Color.White
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(333, 717)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(168, 27)
        Me.Label45.TabIndex = 941
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button58
        '
        Me.Button58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button58.Location = New System.Drawing.Point(243, 716)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(27, 29)
        Me.Button58.TabIndex = 940
        Me.Button58.Text = "F"
        Me.Button58.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button58.UseVisualStyleBackColor = True
        '
        'TextBox74
        '
        Me.TextBox74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox74.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox74.Location = New System.Drawing.Point(515, 717)
        Me.TextBox74.Multiline = True
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(50, 27)
        Me.TextBox74.TabIndex = 939
        '
        'TextBox75
        '
        Me.TextBox75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox75.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox75.Location = New System.Drawing.Point(573, 717)
        Me.TextBox75.Multiline = True
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(50, 27)
        Me.TextBox75.TabIndex = 938
        '
        'TextBox76
        '
        Me.TextBox76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox76.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox76.Location = New System.Drawing.Point(762, 717)
        Me.TextBox76.Multiline = True
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(202, 27)
        Me.TextBox76.TabIndex = 935
        '
        'TextBox77
        '
        Me.TextBox77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox77.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox77.Location = New System.Drawing.Point(700, 717)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(50, 27)
        Me.TextBox77.TabIndex = 937
        '
        'TextBox78
        '
        Me.TextBox78.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox78.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox78.Location = New System.Drawing.Point(642, 717)
        Me.TextBox78.Multiline = True
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(50, 27)
        Me.TextBox78.TabIndex = 936
        '
        'CheckBox14
        '
        Me.CheckBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.Location = New System.Drawing.Point(986, 719)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox14.TabIndex = 943
        Me.CheckBox14.Text = "ملاحظة 3"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'Button51
        '
        Me.Button51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button51.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button51.Location = New System.Drawing.Point(142, 683)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(25, 29)
        Me.Button51.TabIndex = 934
        Me.Button51.Text = "U"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button52.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.Location = New System.Drawing.Point(171, 683)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(25, 29)
        Me.Button52.TabIndex = 933
        Me.Button52.Text = "I"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button53.Location = New System.Drawing.Point(200, 683)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(25, 29)
        Me.Button53.TabIndex = 932
        Me.Button53.Text = "B"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.BackColor = System.Drawing.Color.White
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(273, 684)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(50, 27)
        Me.Label42.TabIndex = 930
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(333, 684)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(168, 27)
        Me.Label43.TabIndex = 929
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button54
        '
        Me.Button54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button54.Location = New System.Drawing.Point(243, 683)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(27, 29)
        Me.Button54.TabIndex = 928
        Me.Button54.Text = "F"
        Me.Button54.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button54.UseVisualStyleBackColor = True
        '
        'TextBox69
        '
        Me.TextBox69.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox69.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox69.Location = New System.Drawing.Point(515, 684)
        Me.TextBox69.Multiline = True
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(50, 27)
        Me.TextBox69.TabIndex = 927
        '
        'TextBox70
        '
        Me.TextBox70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox70.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox70.Location = New System.Drawing.Point(573, 684)
        Me.TextBox70.Multiline = True
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(50, 27)
        Me.TextBox70.TabIndex = 926
        '
        'TextBox71
        '
        Me.TextBox71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox71.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox71.Location = New System.Drawing.Point(762, 684)
        Me.TextBox71.Multiline = True
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(202, 27)
        Me.TextBox71.TabIndex = 923
        '
        'TextBox72
        '
        Me.TextBox72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox72.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox72.Location = New System.Drawing.Point(700, 684)
        Me.TextBox72.Multiline = True
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(50, 27)
        Me.TextBox72.TabIndex = 925
        '
        'TextBox73
        '
        Me.TextBox73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox73.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox73.Location = New System.Drawing.Point(642, 684)
        Me.TextBox73.Multiline = True
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(50, 27)
        Me.TextBox73.TabIndex = 924
        '
        'CheckBox13
        '
        Me.CheckBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox13.Location = New System.Drawing.Point(986, 686)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox13.TabIndex = 931
        Me.CheckBox13.Text = "ملاحظة 2"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'Button47
        '
        Me.Button47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button47.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button47.Location = New System.Drawing.Point(142, 650)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(25, 29)
        Me.Button47.TabIndex = 922
        Me.Button47.Text = "U"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button48.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.Location = New System.Drawing.Point(171, 650)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(25, 29)
        Me.Button48.TabIndex = 921
        Me.Button48.Text = "I"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button49.Location = New System.Drawing.Point(200, 650)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(25, 29)
        Me.Button49.TabIndex = 920
        Me.Button49.Text = "B"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.BackColor = System.Drawing.Color.White
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(273, 651)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(50, 27)
        Me.Label40.TabIndex = 918
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.BackColor = System.Drawing.Color.White
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(333, 651)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(168, 27)
        Me.Label41.TabIndex = 917
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button50
        '
        Me.Button50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button50.Location = New System.Drawing.Point(243, 650)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(27, 29)
        Me.Button50.TabIndex = 916
        Me.Button50.Text = "F"
        Me.Button50.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button50.UseVisualStyleBackColor = True
        '
        'TextBox64
        '
        Me.TextBox64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox64.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox64.Location = New System.Drawing.Point(515, 651)
        Me.TextBox64.Multiline = True
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(50, 27)
        Me.TextBox64.TabIndex = 915
        '
        'TextBox65
        '
        Me.TextBox65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox65.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox65.Location = New System.Drawing.Point(573, 651)
        Me.TextBox65.Multiline = True
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(50, 27)
        Me.TextBox65.TabIndex = 914
        '
        'TextBox66
        '
        Me.TextBox66.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox66.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox66.Location = New System.Drawing.Point(762, 651)
        Me.TextBox66.Multiline = True
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(202, 27)
        Me.TextBox66.TabIndex = 911
        '
        'TextBox67
        '
        Me.TextBox67.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox67.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox67.Location = New System.Drawing.Point(700, 651)
        Me.TextBox67.Multiline = True
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(50, 27)
        Me.TextBox67.TabIndex = 913
        '
        'TextBox68
        '
        Me.TextBox68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox68.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox68.Location = New System.Drawing.Point(642, 651)
        Me.TextBox68.Multiline = True
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(50, 27)
        Me.TextBox68.TabIndex = 912
        '
        'CheckBox12
        '
        Me.CheckBox12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(986, 653)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(80, 23)
        Me.CheckBox12.TabIndex = 919
        Me.CheckBox12.Text = "ملاحظة 1"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'Button43
        '
        Me.Button43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button43.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.Location = New System.Drawing.Point(142, 519)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(25, 29)
        Me.Button43.TabIndex = 910
        Me.Button43.Text = "U"
    End Sub

End Class
