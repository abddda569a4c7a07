Partial Class Form30
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Me.Button126.Location = New System.Drawing.Point(244, 178)
        Me.Button126.Name = "Button126"
        Me.Button126.Size = New System.Drawing.Size(25, 29)
        Me.Button126.TabIndex = 1017
        Me.Button126.Text = "B"
        Me.Button126.UseVisualStyleBackColor = True
        Me.TextBox208.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox208.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox208.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox208.Location = New System.Drawing.Point(725, 324)
        Me.TextBox208.Multiline = True
        Me.TextBox208.Name = "TextBox208"
        Me.TextBox208.Size = New System.Drawing.Size(50, 27)
        Me.TextBox208.TabIndex = 1516
        Me.Button125.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button125.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button125.Location = New System.Drawing.Point(215, 178)
        Me.Button125.Name = "Button125"
        Me.Button125.Size = New System.Drawing.Size(25, 29)
        Me.Button125.TabIndex = 1018
        Me.Button125.Text = "I"
        Me.Button125.UseVisualStyleBackColor = True
        Me.TextBox209.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox209.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox209.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox209.Location = New System.Drawing.Point(667, 324)
        Me.TextBox209.Multiline = True
        Me.TextBox209.Name = "TextBox209"
        Me.TextBox209.Size = New System.Drawing.Size(50, 27)
        Me.TextBox209.TabIndex = 1515
        Me.Button124.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button124.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button124.Location = New System.Drawing.Point(186, 178)
        Me.Button124.Name = "Button124"
        Me.Button124.Size = New System.Drawing.Size(25, 29)
        Me.Button124.TabIndex = 1019
        Me.Button124.Text = "U"
        Me.Button124.UseVisualStyleBackColor = True
        Me.CheckBox61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox61.AutoSize = True
        Me.CheckBox61.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox61.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox61.Location = New System.Drawing.Point(971, 328)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(66, 23)
        Me.CheckBox61.TabIndex = 1522
        Me.CheckBox61.Text = "العنوان"
        Me.CheckBox61.UseVisualStyleBackColor = False
        Me.Button303.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button303.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button303.Image = CType(resources.GetObject("Button303.Image"), System.Drawing.Image)
        Me.Button303.Location = New System.Drawing.Point(88, 295)
        Me.Button303.Name = "Button303"
        Me.Button303.Size = New System.Drawing.Size(25, 29)
        Me.Button303.TabIndex = 1389
        Me.Button303.UseVisualStyleBackColor = True
        Me.Button130.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button130.Image = CType(resources.GetObject("Button130.Image"), System.Drawing.Image)
        Me.Button130.Location = New System.Drawing.Point(146, 208)
        Me.Button130.Name = "Button130"
        Me.Button130.Size = New System.Drawing.Size(25, 29)
        Me.Button130.TabIndex = 1034
        Me.Button130.UseVisualStyleBackColor = True
        Me.Button129.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button129.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button129.Image = CType(resources.GetObject("Button129.Image"), System.Drawing.Image)
        Me.Button129.Location = New System.Drawing.Point(117, 208)
        Me.Button129.Name = "Button129"
        Me.Button129.Size = New System.Drawing.Size(25, 29)
        Me.Button129.TabIndex = 1035
        Me.Button129.UseVisualStyleBackColor = True
        Me.Button128.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button128.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button128.Image = CType(resources.GetObject("Button128.Image"), System.Drawing.Image)
        Me.Button128.Location = New System.Drawing.Point(88, 208)
        Me.Button128.Name = "Button128"
        Me.Button128.Size = New System.Drawing.Size(25, 29)
        Me.Button128.TabIndex = 1036
        Me.Button128.UseVisualStyleBackColor = True
        Me.Button137.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button137.Image = CType(resources.GetObject("Button137.Image"), System.Drawing.Image)
        Me.Button137.Location = New System.Drawing.Point(146, 237)
        Me.Button137.Name = "Button137"
        Me.Button137.Size = New System.Drawing.Size(25, 29)
        Me.Button137.TabIndex = 1048
        Me.Button137.UseVisualStyleBackColor = True
        Me.Button136.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button136.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button136.Image = CType(resources.GetObject("Button136.Image"), System.Drawing.Image)
        Me.Button136.Location = New System.Drawing.Point(117, 237)
        Me.Button136.Name = "Button136"
        Me.Button136.Size = New System.Drawing.Size(25, 29)
        Me.Button136.TabIndex = 1049
        Me.Button136.UseVisualStyleBackColor = True
        Me.Button135.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button135.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button135.Image = CType(resources.GetObject("Button135.Image"), System.Drawing.Image)
        Me.Button135.Location = New System.Drawing.Point(88, 237)
        Me.Button135.Name = "Button135"
        Me.Button135.Size = New System.Drawing.Size(25, 29)
        Me.Button135.TabIndex = 1050
        Me.Button135.UseVisualStyleBackColor = True
        Me.Button144.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button144.Image = CType(resources.GetObject("Button144.Image"), System.Drawing.Image)
        Me.Button144.Location = New System.Drawing.Point(146, 266)
        Me.Button144.Name = "Button144"
        Me.Button144.Size = New System.Drawing.Size(25, 29)
        Me.Button144.TabIndex = 1062
        Me.Button144.UseVisualStyleBackColor = True
        Me.Button143.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button143.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button143.Image = CType(resources.GetObject("Button143.Image"), System.Drawing.Image)
        Me.Button143.Location = New System.Drawing.Point(117, 266)
        Me.Button143.Name = "Button143"
        Me.Button143.Size = New System.Drawing.Size(25, 29)
        Me.Button143.TabIndex = 1063
        Me.Button143.UseVisualStyleBackColor = True
        Me.Button142.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button142.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button142.Image = CType(resources.GetObject("Button142.Image"), System.Drawing.Image)
        Me.Button142.Location = New System.Drawing.Point(88, 266)
        Me.Button142.Name = "Button142"
        Me.Button142.Size = New System.Drawing.Size(25, 29)
        Me.Button142.TabIndex = 1064
        Me.Button142.UseVisualStyleBackColor = True
        Me.Button305.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button305.Image = CType(resources.GetObject("Button305.Image"), System.Drawing.Image)
        Me.Button305.Location = New System.Drawing.Point(146, 295)
        Me.Button305.Name = "Button305"
        Me.Button305.Size = New System.Drawing.Size(25, 29)
        Me.Button305.TabIndex = 1387
        Me.Button305.UseVisualStyleBackColor = True
        Me.Button304.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button304.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button304.Image = CType(resources.GetObject("Button304.Image"), System.Drawing.Image)
        Me.Button304.Location = New System.Drawing.Point(117, 295)
        Me.Button304.Name = "Button304"
        Me.Button304.Size = New System.Drawing.Size(25, 29)
        Me.Button304.TabIndex = 1388
        Me.Button304.UseVisualStyleBackColor = True
        Me.CheckBox21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox21.Location = New System.Drawing.Point(948, 212)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(89, 23)
        Me.CheckBox21.TabIndex = 1030
        Me.CheckBox21.Text = "طريقة الدفع"
        Me.CheckBox21.UseVisualStyleBackColor = False
        Me.TextBox81.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox81.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox81.Location = New System.Drawing.Point(667, 208)
        Me.TextBox81.Multiline = True
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(50, 27)
        Me.TextBox81.TabIndex = 1023
        Me.TextBox80.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox80.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox80.Location = New System.Drawing.Point(725, 208)
        Me.TextBox80.Multiline = True
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(50, 27)
        Me.TextBox80.TabIndex = 1024
        Me.TextBox79.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox79.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox79.Location = New System.Drawing.Point(598, 208)
        Me.TextBox79.Multiline = True
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(50, 27)
        Me.TextBox79.TabIndex = 1025
        Me.TextBox61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox61.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox61.Location = New System.Drawing.Point(540, 208)
        Me.TextBox61.Multiline = True
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(50, 27)
        Me.TextBox61.TabIndex = 1026
        Me.Button134.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button134.Location = New System.Drawing.Point(286, 207)
        Me.Button134.Name = "Button134"
        Me.Button134.Size = New System.Drawing.Size(27, 29)
        Me.Button134.TabIndex = 1027
        Me.Button134.Text = "F"
        Me.Button134.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button134.UseVisualStyleBackColor = True
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.BackColor = System.Drawing.Color.White
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(372, 208)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(157, 27)
        Me.Label58.TabIndex = 1028
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.BackColor = System.Drawing.Color.White
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(316, 208)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(50, 27)
        Me.Label57.TabIndex = 1029
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button133.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button133.Location = New System.Drawing.Point(244, 207)
        Me.Button133.Name = "Button133"
        Me.Button133.Size = New System.Drawing.Size(25, 29)
        Me.Button133.TabIndex = 1031
        Me.Button133.Text = "B"
        Me.Button133.UseVisualStyleBackColor = True
        Me.Button132.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button132.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button132.Location = New System.Drawing.Point(215, 207)
        Me.Button132.Name = "Button132"
        Me.Button132.Size = New System.Drawing.Size(25, 29)
        Me.Button132.TabIndex = 1032
        Me.Button132.Text = "I"
        Me.Button132.UseVisualStyleBackColor = True
        Me.Button131.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button131.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button131.Location = New System.Drawing.Point(186, 207)
        Me.Button131.Name = "Button131"
        Me.Button131.Size = New System.Drawing.Size(25, 29)
        Me.Button131.TabIndex = 1033
        Me.Button131.Text = "U"
        Me.Button131.UseVisualStyleBackColor = True
        Me.CheckBox22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox22.Location = New System.Drawing.Point(973, 239)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(64, 23)
        Me.CheckBox22.TabIndex = 1044
        Me.CheckBox22.Text = "التاريخ"
        Me.CheckBox22.UseVisualStyleBackColor = False
        Me.TextBox85.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox85.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox85.Location = New System.Drawing.Point(667, 237)
        Me.TextBox85.Multiline = True
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(50, 27)
        Me.TextBox85.TabIndex = 1037
        Me.TextBox84.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox84.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox84.Location = New System.Drawing.Point(725, 237)
        Me.TextBox84.Multiline = True
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(50, 27)
        Me.TextBox84.TabIndex = 1038
        Me.TextBox83.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox83.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox83.Location = New System.Drawing.Point(598, 237)
        Me.TextBox83.Multiline = True
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(50, 27)
        Me.TextBox83.TabIndex = 1039
        Me.TextBox82.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox82.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox82.Location = New System.Drawing.Point(540, 237)
        Me.TextBox82.Multiline = True
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(50, 27)
        Me.TextBox82.TabIndex = 1040
        Me.Button141.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button141.Location = New System.Drawing.Point(286, 236)
        Me.Button141.Name = "Button141"
        Me.Button141.Size = New System.Drawing.Size(27, 29)
        Me.Button141.TabIndex = 1041
        Me.Button141.Text = "F"
        Me.Button141.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button141.UseVisualStyleBackColor = True
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.White
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(372, 237)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(157, 27)
        Me.Label60.TabIndex = 1042
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.BackColor = System.Drawing.Color.White
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(316, 237)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(50, 27)
        Me.Label59.TabIndex = 1043
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button140.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button140.Location = New System.Drawing.Point(244, 236)
        Me.Button140.Name = "Button140"
        Me.Button140.Size = New System.Drawing.Size(25, 29)
        Me.Button140.TabIndex = 1045
        Me.Button140.Text = "B"
        Me.Button140.UseVisualStyleBackColor = True
        Me.Button139.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button139.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button139.Location = New System.Drawing.Point(215, 236)
        Me.Button139.Name = "Button139"
        Me.Button139.Size = New System.Drawing.Size(25, 29)
        Me.Button139.TabIndex = 1046
        Me.Button139.Text = "I"
        Me.Button139.UseVisualStyleBackColor = True
        Me.Button138.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button138.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button138.Location = New System.Drawing.Point(186, 236)
        Me.Button138.Name = "Button138"
        Me.Button138.Size = New System.Drawing.Size(25, 29)
        Me.Button138.TabIndex = 1047
        Me.Button138.Text = "U"
        Me.Button138.UseVisualStyleBackColor = True
        Me.CheckBox23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox23.Location = New System.Drawing.Point(979, 268)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(58, 23)
        Me.CheckBox23.TabIndex = 1058
        Me.CheckBox23.Text = "الوقت"
        Me.CheckBox23.UseVisualStyleBackColor = False
        Me.TextBox89.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox89.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox89.Location = New System.Drawing.Point(667, 266)
        Me.TextBox89.Multiline = True
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(50, 27)
        Me.TextBox89.TabIndex = 1051
        Me.TextBox88.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox88.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox88.Location = New System.Drawing.Point(725, 266)
        Me.TextBox88.Multiline = True
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(50, 27)
        Me.TextBox88.TabIndex = 1052
        Me.TextBox87.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox87.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox87.Location = New System.Drawing.Point(598, 266)
        Me.TextBox87.Multiline = True
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(50, 27)
        Me.TextBox87.TabIndex = 1053
        Me.TextBox86.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox86.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox86.Location = New System.Drawing.Point(540, 266)
        Me.TextBox86.Multiline = True
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(50, 27)
        Me.TextBox86.TabIndex = 1054
        Me.Button148.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button148.Location = New System.Drawing.Point(286, 265)
        Me.Button148.Name = "Button148"
        Me.Button148.Size = New System.Drawing.Size(27, 29)
        Me.Button148.TabIndex = 1055
        Me.Button148.Text = "F"
        Me.Button148.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button148.UseVisualStyleBackColor = True
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.White
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(372, 266)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(157, 27)
        Me.Label62.TabIndex = 1056
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.BackColor = System.Drawing.Color.White
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(316, 266)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(50, 27)
        Me.Label61.TabIndex = 1057
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button147.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button147.Location = New System.Drawing.Point(244, 265)
        Me.Button147.Name = "Button147"
        Me.Button147.Size = New System.Drawing.Size(25, 29)
        Me.Button147.TabIndex = 1059
        Me.Button147.Text = "B"
        Me.Button147.UseVisualStyleBackColor = True
        Me.Button146.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button146.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button146.Location = New System.Drawing.Point(215, 265)
        Me.Button146.Name = "Button146"
        Me.Button146.Size = New System.Drawing.Size(25, 29)
        Me.Button146.TabIndex = 1060
        Me.Button146.Text = "I"
        Me.Button146.UseVisualStyleBackColor = True
        Me.Button145.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button145.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button145.Location = New System.Drawing.Point(186, 265)
        Me.Button145.Name = "Button145"
        Me.Button145.Size = New System.Drawing.Size(25, 29)
        Me.Button145.TabIndex = 1061
        Me.Button145.Text = "U"
        Me.Button145.UseVisualStyleBackColor = True
        Me.CheckBox46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox46.Location = New System.Drawing.Point(955, 299)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(82, 23)
        Me.CheckBox46.TabIndex = 1383
        Me.CheckBox46.Text = "عدد المواد"
        Me.CheckBox46.UseVisualStyleBackColor = False
        Me.TextBox173.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox173.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox173.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox173.Location = New System.Drawing.Point(667, 295)
        Me.TextBox173.Multiline = True
        Me.TextBox173.Name = "TextBox173"
        Me.TextBox173.Size = New System.Drawing.Size(50, 27)
        Me.TextBox173.TabIndex = 1376
        Me.TextBox172.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox172.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox172.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox172.Location = New System.Drawing.Point(725, 295)
        Me.TextBox172.Multiline = True
        Me.TextBox172.Name = "TextBox172"
        Me.TextBox172.Size = New System.Drawing.Size(50, 27)
        Me.TextBox172.TabIndex = 1377
        Me.TextBox171.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox171.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox171.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox171.Location = New System.Drawing.Point(598, 295)
        Me.TextBox171.Multiline = True
        Me.TextBox171.Name = "TextBox171"
        Me.TextBox171.Size = New System.Drawing.Size(50, 27)
        Me.TextBox171.TabIndex = 1378
        Me.TextBox170.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox170.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox170.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox170.Location = New System.Drawing.Point(540, 295)
        Me.TextBox170.Multiline = True
        Me.TextBox170.Name = "TextBox170"
        Me.TextBox170.Size = New System.Drawing.Size(50, 27)
        Me.TextBox170.TabIndex = 1379
        Me.Button309.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button309.Location = New System.Drawing.Point(286, 294)
        Me.Button309.Name = "Button309"
        Me.Button309.Size = New System.Drawing.Size(27, 29)
        Me.Button309.TabIndex = 1380
        Me.Button309.Text = "F"
        Me.Button309.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button309.UseVisualStyleBackColor = True
        Me.Label108.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label108.BackColor = System.Drawing.Color.White
        Me.Label108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label108.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label108.Location = New System.Drawing.Point(372, 295)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(157, 27)
        Me.Label108.TabIndex = 1381
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label107.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label107.BackColor = System.Drawing.Color.White
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label107.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(316, 295)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(50, 27)
        Me.Label107.TabIndex = 1382
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button308.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button308.Location = New System.Drawing.Point(244, 294)
        Me.Button308.Name = "Button308"
        Me.Button308.Size = New System.Drawing.Size(25, 29)
        Me.Button308.TabIndex = 1384
        Me.Button308.Text = "B"
        Me.Button308.UseVisualStyleBackColor = True
        Me.Button307.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button307.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button307.Location = New System.Drawing.Point(215, 294)
        Me.Button307.Name = "Button307"
        Me.Button307.Size = New System.Drawing.Size(25, 29)
        Me.Button307.TabIndex = 1385
        Me.Button307.Text = "I"
        Me.Button307.UseVisualStyleBackColor = True
        Me.Button306.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button306.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button306.Location = New System.Drawing.Point(186, 294)
        Me.Button306.Name = "Button306"
        Me.Button306.Size = New System.Drawing.Size(25, 29)
        Me.Button306.TabIndex = 1386
        Me.Button306.Text = "U"
        Me.Button306.UseVisualStyleBackColor = True
        Me.Button409.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button409.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button409.Image = CType(resources.GetObject("Button409.Image"), System.Drawing.Image)
        Me.Button409.Location = New System.Drawing.Point(88, 324)
        Me.Button409.Name = "Button409"
        Me.Button409.Size = New System.Drawing.Size(25, 29)
        Me.Button409.TabIndex = 1528
        Me.Button409.UseVisualStyleBackColor = True
        Me.Button411.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button411.Image = CType(resources.GetObject("Button411.Image"), System.Drawing.Image)
        Me.Button411.Location = New System.Drawing.Point(146, 324)
        Me.Button411.Name = "Button411"
        Me.Button411.Size = New System.Drawing.Size(25, 29)
        Me.Button411.TabIndex = 1526
        Me.Button411.UseVisualStyleBackColor = True
        Me.Button410.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button410.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button410.Image = CType(resources.GetObject("Button410.Image"), System.Drawing.Image)
        Me.Button410.Location = New System.Drawing.Point(117, 324)
        Me.Button410.Name = "Button410"
        Me.Button410.Size = New System.Drawing.Size(25, 29)
        Me.Button410.TabIndex = 1527
        Me.Button410.UseVisualStyleBackColor = True
        Me.Button425.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button425.Image = CType(resources.GetObject("Button425.Image"), System.Drawing.Image)
        Me.Button425.Location = New System.Drawing.Point(146, 150)
        Me.Button425.Name = "Button425"
        Me.Button425.Size = New System.Drawing.Size(25, 29)
        Me.Button425.TabIndex = 1553
        Me.Button425.UseVisualStyleBackColor = True
        Me.Button424.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button424.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button424.Image = CType(resources.GetObject("Button424.Image"), System.Drawing.Image)
        Me.Button424.Location = New System.Drawing.Point(117, 150)
        Me.Button424.Name = "Button424"
        Me.Button424.Size = New System.Drawing.Size(25, 29)
        Me.Button424.TabIndex = 1554
        Me.Button424.UseVisualStyleBackColor = True
        Me.Button423.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button423.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button423.Image = CType(resources.GetObject("Button423.Image"), System.Drawing.Image)
        Me.Button423.Location = New System.Drawing.Point(88, 150)
        Me.Button423.Name = "Button423"
        Me.Button423.Size = New System.Drawing.Size(25, 29)
        Me.Button423.TabIndex = 1555
        Me.Button423.UseVisualStyleBackColor = True
        Me.Button446.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button446.Image = CType(resources.GetObject("Button446.Image"), System.Drawing.Image)
        Me.Button446.Location = New System.Drawing.Point(146, 92)
        Me.Button446.Name = "Button446"
        Me.Button446.Size = New System.Drawing.Size(25, 29)
        Me.Button446.TabIndex = 1598
        Me.Button446.UseVisualStyleBackColor = True
        Me.Button445.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button445.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button445.Image = CType(resources.GetObject("Button445.Image"), System.Drawing.Image)
        Me.Button445.Location = New System.Drawing.Point(117, 92)
        Me.Button445.Name = "Button445"
        Me.Button445.Size = New System.Drawing.Size(25, 29)
        Me.Button445.TabIndex = 1599
        Me.Button445.UseVisualStyleBackColor = True
        Me.Button444.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button444.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button444.Image = CType(resources.GetObject("Button444.Image"), System.Drawing.Image)
        Me.Button444.Location = New System.Drawing.Point(88, 92)
        Me.Button444.Name = "Button444"
        Me.Button444.Size = New System.Drawing.Size(25, 29)
        Me.Button444.TabIndex = 1600
        Me.Button444.UseVisualStyleBackColor = True
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "الرأس"
        Me.TabControlPanel5.Controls.Add(Me.Button619)
        Me.TabControlPanel5.Controls.Add(Me.Button620)
        Me.TabControlPanel5.Controls.Add(Me.Button621)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox91)
        Me.TabControlPanel5.Controls.Add(Me.TextBox321)
        Me.TabControlPanel5.Controls.Add(Me.TextBox322)
        Me.TabControlPanel5.Controls.Add(Me.TextBox323)
        Me.TabControlPanel5.Controls.Add(Me.TextBox324)
        Me.TabControlPanel5.Controls.Add(Me.Button622)
        Me.TabControlPanel5.Controls.Add(Me.Label219)
        Me.TabControlPanel5.Controls.Add(Me.Label220)
        Me.TabControlPanel5.Controls.Add(Me.Button623)
        Me.TabControlPanel5.Controls.Add(Me.Button624)
        Me.TabControlPanel5.Controls.Add(Me.Button625)
        Me.TabControlPanel5.Controls.Add(Me.Button605)
        Me.TabControlPanel5.Controls.Add(Me.Button606)
        Me.TabControlPanel5.Controls.Add(Me.Button607)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox89)
        Me.TabControlPanel5.Controls.Add(Me.TextBox313)
        Me.TabControlPanel5.Controls.Add(Me.TextBox314)
        Me.TabControlPanel5.Controls.Add(Me.TextBox315)
        Me.TabControlPanel5.Controls.Add(Me.TextBox316)
        Me.TabControlPanel5.Controls.Add(Me.Button608)
        Me.TabControlPanel5.Controls.Add(Me.Label215)
        Me.TabControlPanel5.Controls.Add(Me.Label216)
        Me.TabControlPanel5.Controls.Add(Me.Button609)
        Me.TabControlPanel5.Controls.Add(Me.Button610)
        Me.TabControlPanel5.Controls.Add(Me.Button611)
        Me.TabControlPanel5.Controls.Add(Me.Button570)
        Me.TabControlPanel5.Controls.Add(Me.Button571)
        Me.TabControlPanel5.Controls.Add(Me.Button572)
        Me.TabControlPanel5.Controls.Add(Me.Button573)
        Me.TabControlPanel5.Controls.Add(Me.Button574)
        Me.TabControlPanel5.Controls.Add(Me.Button575)
        Me.TabControlPanel5.Controls.Add(Me.Button576)
        Me.TabControlPanel5.Controls.Add(Me.Button577)
        Me.TabControlPanel5.Controls.Add(Me.Button578)
        Me.TabControlPanel5.Controls.Add(Me.Button579)
        Me.TabControlPanel5.Controls.Add(Me.Button580)
        Me.TabControlPanel5.Controls.Add(Me.Button581)
        Me.TabControlPanel5.Controls.Add(Me.Label204)
        Me.TabControlPanel5.Controls.Add(Me.Label205)
        Me.TabControlPanel5.Controls.Add(Me.Button582)
        Me.TabControlPanel5.Controls.Add(Me.TextBox292)
        Me.TabControlPanel5.Controls.Add(Me.TextBox293)
        Me.TabControlPanel5.Controls.Add(Me.TextBox294)
        Me.TabControlPanel5.Controls.Add(Me.TextBox295)
        Me.TabControlPanel5.Controls.Add(Me.TextBox296)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox84)
        Me.TabControlPanel5.Controls.Add(Me.Button583)
        Me.TabControlPanel5.Controls.Add(Me.Button584)
        Me.TabControlPanel5.Controls.Add(Me.Button585)
        Me.TabControlPanel5.Controls.Add(Me.Label206)
        Me.TabControlPanel5.Controls.Add(Me.Label207)
        Me.TabControlPanel5.Controls.Add(Me.Button586)
        Me.TabControlPanel5.Controls.Add(Me.TextBox297)
        Me.TabControlPanel5.Controls.Add(Me.TextBox298)
        Me.TabControlPanel5.Controls.Add(Me.TextBox299)
        Me.TabControlPanel5.Controls.Add(Me.TextBox300)
        Me.TabControlPanel5.Controls.Add(Me.TextBox301)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox85)
        Me.TabControlPanel5.Controls.Add(Me.Button587)
        Me.TabControlPanel5.Controls.Add(Me.Button588)
        Me.TabControlPanel5.Controls.Add(Me.Button589)
        Me.TabControlPanel5.Controls.Add(Me.Label208)
        Me.TabControlPanel5.Controls.Add(Me.Label209)
        Me.TabControlPanel5.Controls.Add(Me.Button590)
        Me.TabControlPanel5.Controls.Add(Me.TextBox302)
        Me.TabControlPanel5.Controls.Add(Me.TextBox303)
        Me.TabControlPanel5.Controls.Add(Me.TextBox304)
        Me.TabControlPanel5.Controls.Add(Me.TextBox305)
        Me.TabControlPanel5.Controls.Add(Me.TextBox306)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox86)
        Me.TabControlPanel5.Controls.Add(Me.Button563)
        Me.TabControlPanel5.Controls.Add(Me.Button564)
        Me.TabControlPanel5.Controls.Add(Me.Button565)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox83)
        Me.TabControlPanel5.Controls.Add(Me.TextBox288)
        Me.TabControlPanel5.Controls.Add(Me.TextBox289)
        Me.TabControlPanel5.Controls.Add(Me.TextBox290)
        Me.TabControlPanel5.Controls.Add(Me.TextBox291)
        Me.TabControlPanel5.Controls.Add(Me.Button566)
        Me.TabControlPanel5.Controls.Add(Me.Label202)
        Me.TabControlPanel5.Controls.Add(Me.Label203)
        Me.TabControlPanel5.Controls.Add(Me.Button567)
        Me.TabControlPanel5.Controls.Add(Me.Button568)
        Me.TabControlPanel5.Controls.Add(Me.Button569)
        Me.TabControlPanel5.Controls.Add(Me.Label162)
        Me.TabControlPanel5.Controls.Add(Me.Label163)
        Me.TabControlPanel5.Controls.Add(Me.Label164)
        Me.TabControlPanel5.Controls.Add(Me.Label165)
        Me.TabControlPanel5.Controls.Add(Me.Label166)
        Me.TabControlPanel5.Controls.Add(Me.Label167)
        Me.TabControlPanel5.Controls.Add(Me.Button233)
        Me.TabControlPanel5.Controls.Add(Me.Button235)
        Me.TabControlPanel5.Controls.Add(Me.Button234)
        Me.TabControlPanel5.Controls.Add(Me.Button440)
        Me.TabControlPanel5.Controls.Add(Me.Button242)
        Me.TabControlPanel5.Controls.Add(Me.Button441)
        Me.TabControlPanel5.Controls.Add(Me.Button241)
        Me.TabControlPanel5.Controls.Add(Me.Button442)
        Me.TabControlPanel5.Controls.Add(Me.Button240)
        Me.TabControlPanel5.Controls.Add(Me.Label109)
        Me.TabControlPanel5.Controls.Add(Me.Button249)
        Me.TabControlPanel5.Controls.Add(Me.Label150)
        Me.TabControlPanel5.Controls.Add(Me.Button248)
        Me.TabControlPanel5.Controls.Add(Me.Button443)
        Me.TabControlPanel5.Controls.Add(Me.Button247)
        Me.TabControlPanel5.Controls.Add(Me.TextBox216)
        Me.TabControlPanel5.Controls.Add(Me.Button256)
        Me.TabControlPanel5.Controls.Add(Me.TextBox221)
        Me.TabControlPanel5.Controls.Add(Me.Button255)
        Me.TabControlPanel5.Controls.Add(Me.TextBox223)
        Me.TabControlPanel5.Controls.Add(Me.Button254)
        Me.TabControlPanel5.Controls.Add(Me.TextBox224)
        Me.TabControlPanel5.Controls.Add(Me.Button263)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox65)
        Me.TabControlPanel5.Controls.Add(Me.Button262)
        Me.TabControlPanel5.Controls.Add(Me.Button261)
        Me.TabControlPanel5.Controls.Add(Me.Button270)
        Me.TabControlPanel5.Controls.Add(Me.Button269)
        Me.TabControlPanel5.Controls.Add(Me.Button327)
        Me.TabControlPanel5.Controls.Add(Me.Button268)
        Me.TabControlPanel5.Controls.Add(Me.Button328)
        Me.TabControlPanel5.Controls.Add(Me.Button277)
        Me.TabControlPanel5.Controls.Add(Me.Button329)
        Me.TabControlPanel5.Controls.Add(Me.Button276)
        Me.TabControlPanel5.Controls.Add(Me.Label114)
        Me.TabControlPanel5.Controls.Add(Me.Button275)
        Me.TabControlPanel5.Controls.Add(Me.Label115)
        Me.TabControlPanel5.Controls.Add(Me.Button284)
        Me.TabControlPanel5.Controls.Add(Me.Button330)
        Me.TabControlPanel5.Controls.Add(Me.Button283)
        Me.TabControlPanel5.Controls.Add(Me.TextBox131)
        Me.TabControlPanel5.Controls.Add(Me.Button282)
        Me.TabControlPanel5.Controls.Add(Me.TextBox135)
        Me.TabControlPanel5.Controls.Add(Me.Button291)
        Me.TabControlPanel5.Controls.Add(Me.TextBox174)
        Me.TabControlPanel5.Controls.Add(Me.Button290)
        Me.TabControlPanel5.Controls.Add(Me.TextBox175)
        Me.TabControlPanel5.Controls.Add(Me.Button289)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox49)
        Me.TabControlPanel5.Controls.Add(Me.Button298)
        Me.TabControlPanel5.Controls.Add(Me.Button334)
        Me.TabControlPanel5.Controls.Add(Me.Button297)
        Me.TabControlPanel5.Controls.Add(Me.Button335)
        Me.TabControlPanel5.Controls.Add(Me.Button296)
        Me.TabControlPanel5.Controls.Add(Me.Button336)
        Me.TabControlPanel5.Controls.Add(Me.Button312)
        Me.TabControlPanel5.Controls.Add(Me.Label116)
        Me.TabControlPanel5.Controls.Add(Me.Button311)
        Me.TabControlPanel5.Controls.Add(Me.Label117)
        Me.TabControlPanel5.Controls.Add(Me.Button310)
        Me.TabControlPanel5.Controls.Add(Me.Button337)
        Me.TabControlPanel5.Controls.Add(Me.Button333)
        Me.TabControlPanel5.Controls.Add(Me.TextBox176)
        Me.TabControlPanel5.Controls.Add(Me.Button332)
        Me.TabControlPanel5.Controls.Add(Me.TextBox177)
        Me.TabControlPanel5.Controls.Add(Me.Button331)
        Me.TabControlPanel5.Controls.Add(Me.TextBox178)
        Me.TabControlPanel5.Controls.Add(Me.Button326)
        Me.TabControlPanel5.Controls.Add(Me.TextBox179)
        Me.TabControlPanel5.Controls.Add(Me.Button325)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox50)
        Me.TabControlPanel5.Controls.Add(Me.Button324)
        Me.TabControlPanel5.Controls.Add(Me.Button313)
        Me.TabControlPanel5.Controls.Add(Me.Button439)
        Me.TabControlPanel5.Controls.Add(Me.Button314)
        Me.TabControlPanel5.Controls.Add(Me.Button438)
        Me.TabControlPanel5.Controls.Add(Me.Button315)
        Me.TabControlPanel5.Controls.Add(Me.Button437)
        Me.TabControlPanel5.Controls.Add(Me.Label110)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox36)
        Me.TabControlPanel5.Controls.Add(Me.Label111)
        Me.TabControlPanel5.Controls.Add(Me.TextBox141)
        Me.TabControlPanel5.Controls.Add(Me.Button316)
        Me.TabControlPanel5.Controls.Add(Me.TextBox140)
        Me.TabControlPanel5.Controls.Add(Me.TextBox99)
        Me.TabControlPanel5.Controls.Add(Me.TextBox139)
        Me.TabControlPanel5.Controls.Add(Me.TextBox103)
        Me.TabControlPanel5.Controls.Add(Me.TextBox138)
        Me.TabControlPanel5.Controls.Add(Me.TextBox107)
        Me.TabControlPanel5.Controls.Add(Me.Button239)
        Me.TabControlPanel5.Controls.Add(Me.TextBox111)
        Me.TabControlPanel5.Controls.Add(Me.Label88)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox47)
        Me.TabControlPanel5.Controls.Add(Me.Label87)
        Me.TabControlPanel5.Controls.Add(Me.Button299)
        Me.TabControlPanel5.Controls.Add(Me.Button238)
        Me.TabControlPanel5.Controls.Add(Me.Button300)
        Me.TabControlPanel5.Controls.Add(Me.Button237)
        Me.TabControlPanel5.Controls.Add(Me.Button301)
        Me.TabControlPanel5.Controls.Add(Me.Button236)
        Me.TabControlPanel5.Controls.Add(Me.Label105)
        Me.TabControlPanel5.Controls.Add(Me.CheckBox37)
        Me.TabControlPanel5.Controls.Add(Me.Label106)
        Me.TabControlPanel5.Controls.Add(Me.TextBox145)
        Me.TabControlPanel5.Controls.Add(Me.Button302)
        Me.TabControlPanel5.Controls.Add(Me.TextBox144)
        Me.TabControlPanel5.Controls.Add(Me.TextBox137)
        Me.TabControlPanel5.Controls.Add(Me.TextBox143)
        Me.TabControlPanel5.Controls.Add(Me.TextBox166)
    End Sub

End Class
