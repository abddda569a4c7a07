Partial Class Form30
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Me.TabControlPanel4.Controls.Add(Me.Button359)
        Me.TabControlPanel4.Controls.Add(Me.Label137)
        Me.TabControlPanel4.Controls.Add(Me.Button368)
        Me.TabControlPanel4.Controls.Add(Me.Button407)
        Me.TabControlPanel4.Controls.Add(Me.Button367)
        Me.TabControlPanel4.Controls.Add(Me.TextBox204)
        Me.TabControlPanel4.Controls.Add(Me.Button366)
        Me.TabControlPanel4.Controls.Add(Me.TextBox205)
        Me.TabControlPanel4.Controls.Add(Me.Button375)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox60)
        Me.TabControlPanel4.Controls.Add(Me.Button374)
        Me.TabControlPanel4.Controls.Add(Me.Button397)
        Me.TabControlPanel4.Controls.Add(Me.Button373)
        Me.TabControlPanel4.Controls.Add(Me.Button398)
        Me.TabControlPanel4.Controls.Add(Me.Button382)
        Me.TabControlPanel4.Controls.Add(Me.Button399)
        Me.TabControlPanel4.Controls.Add(Me.Button381)
        Me.TabControlPanel4.Controls.Add(Me.Label134)
        Me.TabControlPanel4.Controls.Add(Me.Button380)
        Me.TabControlPanel4.Controls.Add(Me.Label135)
        Me.TabControlPanel4.Controls.Add(Me.Button389)
        Me.TabControlPanel4.Controls.Add(Me.Button400)
        Me.TabControlPanel4.Controls.Add(Me.Button388)
        Me.TabControlPanel4.Controls.Add(Me.TextBox202)
        Me.TabControlPanel4.Controls.Add(Me.Button387)
        Me.TabControlPanel4.Controls.Add(Me.TextBox203)
        Me.TabControlPanel4.Controls.Add(Me.Button396)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox59)
        Me.TabControlPanel4.Controls.Add(Me.Button395)
        Me.TabControlPanel4.Controls.Add(Me.Button390)
        Me.TabControlPanel4.Controls.Add(Me.Button394)
        Me.TabControlPanel4.Controls.Add(Me.Button391)
        Me.TabControlPanel4.Controls.Add(Me.Button403)
        Me.TabControlPanel4.Controls.Add(Me.Button392)
        Me.TabControlPanel4.Controls.Add(Me.Button402)
        Me.TabControlPanel4.Controls.Add(Me.Label132)
        Me.TabControlPanel4.Controls.Add(Me.Button401)
        Me.TabControlPanel4.Controls.Add(Me.Label133)
        Me.TabControlPanel4.Controls.Add(Me.Button418)
        Me.TabControlPanel4.Controls.Add(Me.Button393)
        Me.TabControlPanel4.Controls.Add(Me.Button417)
        Me.TabControlPanel4.Controls.Add(Me.TextBox200)
        Me.TabControlPanel4.Controls.Add(Me.Button416)
        Me.TabControlPanel4.Controls.Add(Me.TextBox201)
        Me.TabControlPanel4.Controls.Add(Me.Button432)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox58)
        Me.TabControlPanel4.Controls.Add(Me.Button431)
        Me.TabControlPanel4.Controls.Add(Me.Button383)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox24)
        Me.TabControlPanel4.Controls.Add(Me.Button384)
        Me.TabControlPanel4.Controls.Add(Me.TextBox93)
        Me.TabControlPanel4.Controls.Add(Me.Button385)
        Me.TabControlPanel4.Controls.Add(Me.TextBox92)
        Me.TabControlPanel4.Controls.Add(Me.Label130)
        Me.TabControlPanel4.Controls.Add(Me.TextBox91)
        Me.TabControlPanel4.Controls.Add(Me.Label131)
        Me.TabControlPanel4.Controls.Add(Me.TextBox90)
        Me.TabControlPanel4.Controls.Add(Me.Button386)
        Me.TabControlPanel4.Controls.Add(Me.Button155)
        Me.TabControlPanel4.Controls.Add(Me.TextBox198)
        Me.TabControlPanel4.Controls.Add(Me.Label64)
        Me.TabControlPanel4.Controls.Add(Me.TextBox199)
        Me.TabControlPanel4.Controls.Add(Me.Label63)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox57)
        Me.TabControlPanel4.Controls.Add(Me.Button154)
        Me.TabControlPanel4.Controls.Add(Me.Button376)
        Me.TabControlPanel4.Controls.Add(Me.Button153)
        Me.TabControlPanel4.Controls.Add(Me.Button377)
        Me.TabControlPanel4.Controls.Add(Me.Button152)
        Me.TabControlPanel4.Controls.Add(Me.Button378)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox25)
        Me.TabControlPanel4.Controls.Add(Me.Label128)
        Me.TabControlPanel4.Controls.Add(Me.TextBox96)
        Me.TabControlPanel4.Controls.Add(Me.Label129)
        Me.TabControlPanel4.Controls.Add(Me.TextBox94)
        Me.TabControlPanel4.Controls.Add(Me.Button379)
        Me.TabControlPanel4.Controls.Add(Me.Button162)
        Me.TabControlPanel4.Controls.Add(Me.TextBox196)
        Me.TabControlPanel4.Controls.Add(Me.Label66)
        Me.TabControlPanel4.Controls.Add(Me.TextBox197)
        Me.TabControlPanel4.Controls.Add(Me.Label65)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox56)
        Me.TabControlPanel4.Controls.Add(Me.Button161)
        Me.TabControlPanel4.Controls.Add(Me.Button369)
        Me.TabControlPanel4.Controls.Add(Me.Button160)
        Me.TabControlPanel4.Controls.Add(Me.Button370)
        Me.TabControlPanel4.Controls.Add(Me.Button159)
        Me.TabControlPanel4.Controls.Add(Me.Button371)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox26)
        Me.TabControlPanel4.Controls.Add(Me.Label126)
        Me.TabControlPanel4.Controls.Add(Me.TextBox100)
        Me.TabControlPanel4.Controls.Add(Me.Label127)
        Me.TabControlPanel4.Controls.Add(Me.TextBox98)
        Me.TabControlPanel4.Controls.Add(Me.Button372)
        Me.TabControlPanel4.Controls.Add(Me.Button169)
        Me.TabControlPanel4.Controls.Add(Me.TextBox194)
        Me.TabControlPanel4.Controls.Add(Me.Label68)
        Me.TabControlPanel4.Controls.Add(Me.TextBox195)
        Me.TabControlPanel4.Controls.Add(Me.Label67)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox55)
        Me.TabControlPanel4.Controls.Add(Me.Button168)
        Me.TabControlPanel4.Controls.Add(Me.Button362)
        Me.TabControlPanel4.Controls.Add(Me.Button167)
        Me.TabControlPanel4.Controls.Add(Me.Button363)
        Me.TabControlPanel4.Controls.Add(Me.Button166)
        Me.TabControlPanel4.Controls.Add(Me.Button364)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox27)
        Me.TabControlPanel4.Controls.Add(Me.Label124)
        Me.TabControlPanel4.Controls.Add(Me.TextBox104)
        Me.TabControlPanel4.Controls.Add(Me.Label125)
        Me.TabControlPanel4.Controls.Add(Me.TextBox102)
        Me.TabControlPanel4.Controls.Add(Me.Button365)
        Me.TabControlPanel4.Controls.Add(Me.Button176)
        Me.TabControlPanel4.Controls.Add(Me.TextBox192)
        Me.TabControlPanel4.Controls.Add(Me.Label70)
        Me.TabControlPanel4.Controls.Add(Me.TextBox193)
        Me.TabControlPanel4.Controls.Add(Me.Label69)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox54)
        Me.TabControlPanel4.Controls.Add(Me.Button175)
        Me.TabControlPanel4.Controls.Add(Me.Button174)
        Me.TabControlPanel4.Controls.Add(Me.Button173)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox28)
        Me.TabControlPanel4.Controls.Add(Me.TextBox108)
        Me.TabControlPanel4.Controls.Add(Me.TextBox106)
        Me.TabControlPanel4.Controls.Add(Me.Button183)
        Me.TabControlPanel4.Controls.Add(Me.Label72)
        Me.TabControlPanel4.Controls.Add(Me.Label71)
        Me.TabControlPanel4.Controls.Add(Me.Button182)
        Me.TabControlPanel4.Controls.Add(Me.Button181)
        Me.TabControlPanel4.Controls.Add(Me.Button180)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox29)
        Me.TabControlPanel4.Controls.Add(Me.TextBox112)
        Me.TabControlPanel4.Controls.Add(Me.TextBox110)
        Me.TabControlPanel4.Controls.Add(Me.Button190)
        Me.TabControlPanel4.Controls.Add(Me.Label74)
        Me.TabControlPanel4.Controls.Add(Me.Label73)
        Me.TabControlPanel4.Controls.Add(Me.Button189)
        Me.TabControlPanel4.Controls.Add(Me.Button188)
        Me.TabControlPanel4.Controls.Add(Me.Button187)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox30)
        Me.TabControlPanel4.Controls.Add(Me.TextBox116)
        Me.TabControlPanel4.Controls.Add(Me.TextBox114)
        Me.TabControlPanel4.Controls.Add(Me.Button197)
        Me.TabControlPanel4.Controls.Add(Me.Label76)
        Me.TabControlPanel4.Controls.Add(Me.Label75)
        Me.TabControlPanel4.Controls.Add(Me.Button196)
        Me.TabControlPanel4.Controls.Add(Me.Button195)
        Me.TabControlPanel4.Controls.Add(Me.Button194)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox31)
        Me.TabControlPanel4.Controls.Add(Me.TextBox120)
        Me.TabControlPanel4.Controls.Add(Me.TextBox118)
        Me.TabControlPanel4.Controls.Add(Me.Button204)
        Me.TabControlPanel4.Controls.Add(Me.TextBox95)
        Me.TabControlPanel4.Controls.Add(Me.Label78)
        Me.TabControlPanel4.Controls.Add(Me.Label77)
        Me.TabControlPanel4.Controls.Add(Me.Button203)
        Me.TabControlPanel4.Controls.Add(Me.Button202)
        Me.TabControlPanel4.Controls.Add(Me.Button201)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox32)
        Me.TabControlPanel4.Controls.Add(Me.TextBox124)
        Me.TabControlPanel4.Controls.Add(Me.TextBox122)
        Me.TabControlPanel4.Controls.Add(Me.Button211)
        Me.TabControlPanel4.Controls.Add(Me.Label80)
        Me.TabControlPanel4.Controls.Add(Me.Label79)
        Me.TabControlPanel4.Controls.Add(Me.Button210)
        Me.TabControlPanel4.Controls.Add(Me.Button209)
        Me.TabControlPanel4.Controls.Add(Me.Button208)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox33)
        Me.TabControlPanel4.Controls.Add(Me.TextBox128)
        Me.TabControlPanel4.Controls.Add(Me.TextBox126)
        Me.TabControlPanel4.Controls.Add(Me.Button218)
        Me.TabControlPanel4.Controls.Add(Me.Label82)
        Me.TabControlPanel4.Controls.Add(Me.Label81)
        Me.TabControlPanel4.Controls.Add(Me.Button217)
        Me.TabControlPanel4.Controls.Add(Me.Button216)
        Me.TabControlPanel4.Controls.Add(Me.Button215)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox34)
        Me.TabControlPanel4.Controls.Add(Me.TextBox132)
        Me.TabControlPanel4.Controls.Add(Me.TextBox130)
        Me.TabControlPanel4.Controls.Add(Me.Button225)
        Me.TabControlPanel4.Controls.Add(Me.Label84)
        Me.TabControlPanel4.Controls.Add(Me.Label83)
        Me.TabControlPanel4.Controls.Add(Me.Button224)
        Me.TabControlPanel4.Controls.Add(Me.Button223)
        Me.TabControlPanel4.Controls.Add(Me.Button222)
        Me.TabControlPanel4.Controls.Add(Me.CheckBox35)
        Me.TabControlPanel4.Controls.Add(Me.TextBox136)
        Me.TabControlPanel4.Controls.Add(Me.TextBox134)
        Me.TabControlPanel4.Controls.Add(Me.Button232)
        Me.TabControlPanel4.Controls.Add(Me.Label86)
        Me.TabControlPanel4.Controls.Add(Me.Label85)
        Me.TabControlPanel4.Controls.Add(Me.Button231)
        Me.TabControlPanel4.Controls.Add(Me.Button230)
        Me.TabControlPanel4.Controls.Add(Me.Button229)
        Me.TabControlPanel4.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(1049, 889)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 2
        Me.TabControlPanel4.TabItem = Me.TabItem4
        '
        'Button598
        '
        Me.Button598.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button598.Image = CType(resources.GetObject("Button598.Image"), System.Drawing.Image)
        Me.Button598.Location = New System.Drawing.Point(146, 582)
        Me.Button598.Name = "Button598"
        Me.Button598.Size = New System.Drawing.Size(25, 29)
        Me.Button598.TabIndex = 1601
        Me.Button598.UseVisualStyleBackColor = True
        '
        'Button599
        '
        Me.Button599.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button599.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button599.Image = CType(resources.GetObject("Button599.Image"), System.Drawing.Image)
        Me.Button599.Location = New System.Drawing.Point(117, 582)
        Me.Button599.Name = "Button599"
        Me.Button599.Size = New System.Drawing.Size(25, 29)
        Me.Button599.TabIndex = 1602
        Me.Button599.UseVisualStyleBackColor = True
        '
        'Button600
        '
        Me.Button600.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button600.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button600.Image = CType(resources.GetObject("Button600.Image"), System.Drawing.Image)
        Me.Button600.Location = New System.Drawing.Point(89, 582)
        Me.Button600.Name = "Button600"
        Me.Button600.Size = New System.Drawing.Size(25, 29)
        Me.Button600.TabIndex = 1603
        Me.Button600.UseVisualStyleBackColor = True
        '
        'CheckBox88
        '
        Me.CheckBox88.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox88.AutoSize = True
        Me.CheckBox88.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox88.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox88.Location = New System.Drawing.Point(865, 585)
        Me.CheckBox88.Name = "CheckBox88"
        Me.CheckBox88.Size = New System.Drawing.Size(173, 23)
        Me.CheckBox88.TabIndex = 1597
        Me.CheckBox88.Text = "عامود الاجمالي مع الضريبة"
        Me.CheckBox88.UseVisualStyleBackColor = False
        '
        'TextBox311
        '
        Me.TextBox311.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox311.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox311.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox311.Location = New System.Drawing.Point(726, 583)
        Me.TextBox311.Multiline = True
        Me.TextBox311.Name = "TextBox311"
        Me.TextBox311.Size = New System.Drawing.Size(50, 27)
        Me.TextBox311.TabIndex = 1592
        '
        'TextBox312
        '
        Me.TextBox312.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox312.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox312.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox312.Location = New System.Drawing.Point(541, 583)
        Me.TextBox312.Multiline = True
        Me.TextBox312.Name = "TextBox312"
        Me.TextBox312.Size = New System.Drawing.Size(50, 27)
        Me.TextBox312.TabIndex = 1593
        '
        'Button601
        '
        Me.Button601.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button601.Location = New System.Drawing.Point(286, 582)
        Me.Button601.Name = "Button601"
        Me.Button601.Size = New System.Drawing.Size(27, 29)
        Me.Button601.TabIndex = 1594
        Me.Button601.Text = "F"
        Me.Button601.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button601.UseVisualStyleBackColor = True
        '
        'Label212
        '
        Me.Label212.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label212.BackColor = System.Drawing.Color.White
        Me.Label212.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label212.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label212.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label212.Location = New System.Drawing.Point(373, 583)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(157, 27)
        Me.Label212.TabIndex = 1595
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label213
        '
        Me.Label213.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label213.BackColor = System.Drawing.Color.White
        Me.Label213.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label213.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label213.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label213.Location = New System.Drawing.Point(316, 583)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(50, 27)
        Me.Label213.TabIndex = 1596
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button602
        '
        Me.Button602.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button602.Location = New System.Drawing.Point(244, 582)
        Me.Button602.Name = "Button602"
        Me.Button602.Size = New System.Drawing.Size(25, 29)
        Me.Button602.TabIndex = 1598
        Me.Button602.Text = "B"
        Me.Button602.UseVisualStyleBackColor = True
        '
        'Button603
        '
        Me.Button603.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button603.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button603.Location = New System.Drawing.Point(215, 582)
        Me.Button603.Name = "Button603"
        Me.Button603.Size = New System.Drawing.Size(25, 29)
        Me.Button603.TabIndex = 1599
        Me.Button603.Text = "I"
        Me.Button603.UseVisualStyleBackColor = True
        '
        'Button604
        '
        Me.Button604.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button604.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button604.Location = New System.Drawing.Point(186, 582)
        Me.Button604.Name = "Button604"
        Me.Button604.Size = New System.Drawing.Size(25, 29)
        Me.Button604.TabIndex = 1600
        Me.Button604.Text = "U"
        Me.Button604.UseVisualStyleBackColor = True
        '
        'Button556
        '
        Me.Button556.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button556.Image = CType(resources.GetObject("Button556.Image"), System.Drawing.Image)
        Me.Button556.Location = New System.Drawing.Point(146, 524)
        Me.Button556.Name = "Button556"
        Me.Button556.Size = New System.Drawing.Size(25, 29)
        Me.Button556.TabIndex = 1589
        Me.Button556.UseVisualStyleBackColor = True
        '
        'Button557
        '
        Me.Button557.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button557.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button557.Image = CType(resources.GetObject("Button557.Image"), System.Drawing.Image)
        Me.Button557.Location = New System.Drawing.Point(117, 524)
        Me.Button557.Name = "Button557"
        Me.Button557.Size = New System.Drawing.Size(25, 29)
        Me.Button557.TabIndex = 1590
        Me.Button557.UseVisualStyleBackColor = True
        '
        'Button558
        '
        Me.Button558.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button558.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button558.Image = CType(resources.GetObject("Button558.Image"), System.Drawing.Image)
        Me.Button558.Location = New System.Drawing.Point(89, 524)
        Me.Button558.Name = "Button558"
        Me.Button558.Size = New System.Drawing.Size(25, 29)
        Me.Button558.TabIndex = 1591
        Me.Button558.UseVisualStyleBackColor = True
        '
        'CheckBox82
        '
        Me.CheckBox82.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox82.AutoSize = True
        Me.CheckBox82.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox82.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox82.Location = New System.Drawing.Point(928, 527)
        Me.CheckBox82.Name = "CheckBox82"
        Me.CheckBox82.Size = New System.Drawing.Size(110, 23)
        Me.CheckBox82.TabIndex = 1585
        Me.CheckBox82.Text = " عامود الضريبة"
        Me.CheckBox82.UseVisualStyleBackColor = False
        '
        'TextBox286
        '
        Me.TextBox286.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox286.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox286.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox286.Location = New System.Drawing.Point(726, 525)
        Me.TextBox286.Multiline = True
        Me.TextBox286.Name = "TextBox286"
        Me.TextBox286.Size = New System.Drawing.Size(50, 27)
        Me.TextBox286.TabIndex = 1580
        '
        'TextBox287
        '
        Me.TextBox287.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox287.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox287.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox287.Location = New System.Drawing.Point(541, 525)
        Me.TextBox287.Multiline = True
        Me.TextBox287.Name = "TextBox287"
        Me.TextBox287.Size = New System.Drawing.Size(50, 27)
        Me.TextBox287.TabIndex = 1581
        '
        'Button559
        '
        Me.Button559.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button559.Location = New System.Drawing.Point(286, 524)
        Me.Button559.Name = "Button559"
        Me.Button559.Size = New System.Drawing.Size(27, 29)
        Me.Button559.TabIndex = 1582
        Me.Button559.Text = "F"
        Me.Button559.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button559.UseVisualStyleBackColor = True
        '
        'Label200
        '
        Me.Label200.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label200.BackColor = System.Drawing.Color.White
        Me.Label200.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label200.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label200.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label200.Location = New System.Drawing.Point(373, 525)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(157, 27)
        Me.Label200.TabIndex = 1583
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label201
        '
        Me.Label201.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label201.BackColor = System.Drawing.Color.White
        Me.Label201.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label201.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label201.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label201.Location = New System.Drawing.Point(316, 525)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(50, 27)
        Me.Label201.TabIndex = 1584
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button560
        '
        Me.Button560.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button560.Location = New System.Drawing.Point(244, 524)
        Me.Button560.Name = "Button560"
        Me.Button560.Size = New System.Drawing.Size(25, 29)
        Me.Button560.TabIndex = 1586
        Me.Button560.Text = "B"
        Me.Button560.UseVisualStyleBackColor = True
        '
        'Button561
        '
        Me.Button561.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button561.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button561.Location = New System.Drawing.Point(215, 524)
        Me.Button561.Name = "Button561"
        Me.Button561.Size = New System.Drawing.Size(25, 29)
        Me.Button561.TabIndex = 1587
        Me.Button561.Text = "I"
        Me.Button561.UseVisualStyleBackColor = True
        '
        'Button562
        '
        Me.Button562.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button562.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button562.Location = New System.Drawing.Point(186, 524)
        Me.Button562.Name = "Button562"
        Me.Button562.Size = New System.Drawing.Size(25, 29)
        Me.Button562.TabIndex = 1588
        Me.Button562.Text = "U"
        Me.Button562.UseVisualStyleBackColor = True
        '
        'Label154
        '
        Me.Label154.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label154.AutoSize = True
        Me.Label154.BackColor = System.Drawing.Color.Transparent
        Me.Label154.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label154.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label154.Location = New System.Drawing.Point(215, 8)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(34, 18)
        Me.Label154.TabIndex = 1578
        Me.Label154.Text = "النمط"
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label155
        '
        Me.Label155.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label155.AutoSize = True
        Me.Label155.BackColor = System.Drawing.Color.Transparent
        Me.Label155.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label155.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label155.Location = New System.Drawing.Point(316, 7)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(42, 18)
        Me.Label155.TabIndex = 1577
        Me.Label155.Text = "القياس"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label156
        '
        Me.Label156.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label156.AutoSize = True
        Me.Label156.BackColor = System.Drawing.Color.Transparent
        Me.Label156.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label156.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label156.Location = New System.Drawing.Point(435, 8)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(32, 18)
        Me.Label156.TabIndex = 1576
        Me.Label156.Text = "الخط"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label157
        '
        Me.Label157.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label157.AutoSize = True
        Me.Label157.BackColor = System.Drawing.Color.Transparent
        Me.Label157.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label157.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label157.Location = New System.Drawing.Point(589, 7)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(66, 18)
        Me.Label157.TabIndex = 1574
        Me.Label157.Text = "هامش أعلى"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label158
        '
        Me.Label158.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label158.AutoSize = True
        Me.Label158.BackColor = System.Drawing.Color.Transparent
        Me.Label158.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label158.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label158.Location = New System.Drawing.Point(662, 7)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(46, 18)
        Me.Label158.TabIndex = 1572
        Me.Label158.Text = "الارتفاع"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label159
        '
        Me.Label159.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label159.AutoSize = True
        Me.Label159.BackColor = System.Drawing.Color.Transparent
        Me.Label159.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label159.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label159.Location = New System.Drawing.Point(525, 7)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(65, 18)
        Me.Label159.TabIndex = 1575
        Me.Label159.Text = "هامش أيسر"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label160
        '
        Me.Label160.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label160.AutoSize = True
        Me.Label160.BackColor = System.Drawing.Color.Transparent
        Me.Label160.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label160.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label160.Location = New System.Drawing.Point(726, 7)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(43, 18)
        Me.Label160.TabIndex = 1573
        Me.Label160.Text = "العرض"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label161
        '
        Me.Label161.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label161.AutoSize = True
        Me.Label161.BackColor = System.Drawing.Color.Transparent
        Me.Label161.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label161.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label161.Location = New System.Drawing.Point(106, 7)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(53, 18)
        Me.Label161.TabIndex = 1579
        Me.Label161.Text = "المحاذات"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button430
        '
        Me.Button430.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button430.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button430.Image = CType(resources.GetObject("Button430.Image"), System.Drawing.Image)
        Me.Button430.Location = New System.Drawing.Point(88, 33)
        Me.Button430.Name = "Button430"
        Me.Button430.Size = New System.Drawing.Size(25, 29)
        Me.Button430.TabIndex = 1569
        Me.Button430.UseVisualStyleBackColor = True
        '
        'Button151
        '
        Me.Button151.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button151.Image = CType(resources.GetObject("Button151.Image"), System.Drawing.Image)
        Me.Button151.Location = New System.Drawing.Point(146, 62)
        Me.Button151.Name = "Button151"
        Me.Button151.Size = New System.Drawing.Size(25, 29)
        Me.Button151.TabIndex = 1076
        Me.Button151.UseVisualStyleBackColor = True
        '
        'Button150
        '
        Me.Button150.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button150.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button150.Image = CType(resources.GetObject("Button150.Image"), System.Drawing.Image)
        Me.Button150.Location = New System.Drawing.Point(117, 62)
        Me.Button150.Name = "Button150"
        Me.Button150.Size = New System.Drawing.Size(25, 29)
        Me.Button150.TabIndex = 1077
        Me.Button150.UseVisualStyleBackColor = True
        '
        'Button149
        '
        Me.Button149.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button149.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button149.Image = CType(resources.GetObject("Button149.Image"), System.Drawing.Image)
        Me.Button149.Location = New System.Drawing.Point(88, 62)
        Me.Button149.Name = "Button149"
        Me.Button149.Size = New System.Drawing.Size(25, 29)
        Me.Button149.TabIndex = 1078
        Me.Button149.UseVisualStyleBackColor = True
        '
        'Button158
        '
        Me.Button158.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button158.Image = CType(resources.GetObject("Button158.Image"), System.Drawing.Image)
        Me.Button158.Location = New System.Drawing.Point(146, 92)
        Me.Button158.Name = "Button158"
        Me.Button158.Size = New System.Drawing.Size(25, 29)
        Me.Button158.TabIndex = 1087
        Me.Button158.UseVisualStyleBackColor = True
        '
        'Button157
        '
        Me.Button157.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button157.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button157.Image = CType(resources.GetObject("Button157.Image"), System.Drawing.Image)
        Me.Button157.Location = New System.Drawing.Point(117, 92)
        Me.Button157.Name = "Button157"
        Me.Button157.Size = New System.Drawing.Size(25, 29)
        Me.Button157.TabIndex = 1088
        Me.Button157.UseVisualStyleBackColor = True
        '
        'Button156
        '
        Me.Button156.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button156.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button156.Image = CType(resources.GetObject("Button156.Image"), System.Drawing.Image)
        Me.Button156.Location = New System.Drawing.Point(88, 92)
        Me.Button156.Name = "Button156"
        Me.Button156.Size = New System.Drawing.Size(25, 29)
        Me.Button156.TabIndex = 1089
        Me.Button156.UseVisualStyleBackColor = True
        '
        'Button165
        '
        Me.Button165.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button165.Image = CType(resources.GetObject("Button165.Image"), System.Drawing.Image)
        Me.Button165.Location = New System.Drawing.Point(146, 161)
        Me.Button165.Name = "Button165"
        Me.Button165.Size = New System.Drawing.Size(25, 29)
        Me.Button165.TabIndex = 1109
        Me.Button165.UseVisualStyleBackColor = True
        '
        'Button164
        '
        Me.Button164.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button164.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button164.Image = CType(resources.GetObject("Button164.Image"), System.Drawing.Image)
        Me.Button164.Location = New System.Drawing.Point(117, 161)
        Me.Button164.Name = "Button164"
        Me.Button164.Size = New System.Drawing.Size(25, 29)
        Me.Button164.TabIndex = 1110
        Me.Button164.UseVisualStyleBackColor = True
        '
        'Button163
        '
        Me.Button163.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button163.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button163.Image = CType(resources.GetObject("Button163.Image"), System.Drawing.Image)
        Me.Button163.Location = New System.Drawing.Point(88, 161)
        Me.Button163.Name = "Button163"
        Me.Button163.Size = New System.Drawing.Size(25, 29)
        Me.Button163.TabIndex = 1111
        Me.Button163.UseVisualStyleBackColor = True
        '
        'Button172
        '
        Me.Button172.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button172.Image = CType(resources.GetObject("Button172.Image"), System.Drawing.Image)
        Me.Button172.Location = New System.Drawing.Point(146, 190)
        Me.Button172.Name = "Button172"
        Me.Button172.Size = New System.Drawing.Size(25, 29)
        Me.Button172.TabIndex = 1120
        Me.Button172.UseVisualStyleBackColor = True
        '
        'Button171
        '
        Me.Button171.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button171.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button171.Image = CType(resources.GetObject("Button171.Image"), System.Drawing.Image)
        Me.Button171.Location = New System.Drawing.Point(117, 190)
        Me.Button171.Name = "Button171"
        Me.Button171.Size = New System.Drawing.Size(25, 29)
        Me.Button171.TabIndex = 1121
        Me.Button171.UseVisualStyleBackColor = True
        '
        'Button170
        '
        Me.Button170.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button170.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button170.Image = CType(resources.GetObject("Button170.Image"), System.Drawing.Image)
        Me.Button170.Location = New System.Drawing.Point(88, 190)
        Me.Button170.Name = "Button170"
        Me.Button170.Size = New System.Drawing.Size(25, 29)
        Me.Button170.TabIndex = 1121
        Me.Button170.UseVisualStyleBackColor = True
        '
        'Button179
        '
        Me.Button179.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button179.Image = CType(resources.GetObject("Button179.Image"), System.Drawing.Image)
        Me.Button179.Location = New System.Drawing.Point(146, 335)
        Me.Button179.Name = "Button179"
        Me.Button179.Size = New System.Drawing.Size(25, 29)
        Me.Button179.TabIndex = 1132
        Me.Button179.UseVisualStyleBackColor = True
        '
        'Label147
        '
        Me.Label147.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label147.AutoSize = True
        Me.Label147.BackColor = System.Drawing.Color.Transparent
        Me.Label147.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label147.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label147.Location = New System.Drawing.Point(844, 38)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(64, 18)
        Me.Label147.TabIndex = 1571
        Me.Label147.Text = "عدد الاسطر"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button178
        '
        Me.Button178.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button178.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button178.Image = CType(resources.GetObject("Button178.Image"), System.Drawing.Image)
        Me.Button178.Location = New System.Drawing.Point(117, 335)
        Me.Button178.Name = "Button178"
        Me.Button178.Size = New System.Drawing.Size(25, 29)
        Me.Button178.TabIndex = 1133
        Me.Button178.UseVisualStyleBackColor = True
        '
        'Button433
        '
        Me.Button433.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button433.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button433.Location = New System.Drawing.Point(186, 33)
        Me.Button433.Name = "Button433"
        Me.Button433.Size = New System.Drawing.Size(25, 29)
        Me.Button433.TabIndex = 1566
        Me.Button433.Text = "U"
        Me.Button433.UseVisualStyleBackColor = True
        '
        'Button177
        '
        Me.Button177.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button177.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button177.Image = CType(resources.GetObject("Button177.Image"), System.Drawing.Image)
        Me.Button177.Location = New System.Drawing.Point(89, 335)
        Me.Button177.Name = "Button177"
        Me.Button177.Size = New System.Drawing.Size(25, 29)
        Me.Button177.TabIndex = 1134
        Me.Button177.UseVisualStyleBackColor = True
        '
        'Button434
        '
        Me.Button434.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button434.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button434.Location = New System.Drawing.Point(215, 33)
        Me.Button434.Name = "Button434"
        Me.Button434.Size = New System.Drawing.Size(25, 29)
        Me.Button434.TabIndex = 1565
        Me.Button434.Text = "I"
        Me.Button434.UseVisualStyleBackColor = True
        '
        'Button186
        '
        Me.Button186.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button186.Image = CType(resources.GetObject("Button186.Image"), System.Drawing.Image)
        Me.Button186.Location = New System.Drawing.Point(146, 364)
        Me.Button186.Name = "Button186"
        Me.Button186.Size = New System.Drawing.Size(25, 29)
        Me.Button186.TabIndex = 1146
        Me.Button186.UseVisualStyleBackColor = True
        '
        'Button435
        '
        Me.Button435.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button435.Location = New System.Drawing.Point(244, 33)
        Me.Button435.Name = "Button435"
        Me.Button435.Size = New System.Drawing.Size(25, 29)
        Me.Button435.TabIndex = 1564
        Me.Button435.Text = "B"
        Me.Button435.UseVisualStyleBackColor = True
        '
        'Button185
        '
        Me.Button185.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button185.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button185.Image = CType(resources.GetObject("Button185.Image"), System.Drawing.Image)
        Me.Button185.Location = New System.Drawing.Point(117, 364)
        Me.Button185.Name = "Button185"
        Me.Button185.Size = New System.Drawing.Size(25, 29)
        Me.Button185.TabIndex = 1147
        Me.Button185.UseVisualStyleBackColor = True
        '
        'Label148
        '
        Me.Label148.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label148.BackColor = System.Drawing.Color.White
        Me.Label148.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label148.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label148.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label148.Location = New System.Drawing.Point(316, 34)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(50, 27)
        Me.Label148.TabIndex = 1562
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button184
        '
        Me.Button184.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button184.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button184.Image = CType(resources.GetObject("Button184.Image"), System.Drawing.Image)
        Me.Button184.Location = New System.Drawing.Point(89, 364)
        Me.Button184.Name = "Button184"
        Me.Button184.Size = New System.Drawing.Size(25, 29)
        Me.Button184.TabIndex = 1148
        Me.Button184.UseVisualStyleBackColor = True
        '
        'Label149
        '
        Me.Label149.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label149.BackColor = System.Drawing.Color.White
        Me.Label149.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label149.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label149.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label149.Location = New System.Drawing.Point(373, 34)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(157, 27)
        Me.Label149.TabIndex = 1561
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button193
        '
        Me.Button193.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button193.Image = CType(resources.GetObject("Button193.Image"), System.Drawing.Image)
        Me.Button193.Location = New System.Drawing.Point(146, 393)
        Me.Button193.Name = "Button193"
        Me.Button193.Size = New System.Drawing.Size(25, 29)
        Me.Button193.TabIndex = 1160
        Me.Button193.UseVisualStyleBackColor = True
        '
        'Button436
        '
        Me.Button436.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button436.Location = New System.Drawing.Point(286, 33)
        Me.Button436.Name = "Button436"
        Me.Button436.Size = New System.Drawing.Size(27, 29)
        Me.Button436.TabIndex = 1560
        Me.Button436.Text = "F"
        Me.Button436.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button436.UseVisualStyleBackColor = True
        '
        'Button192
        '
        Me.Button192.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button192.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button192.Image = CType(resources.GetObject("Button192.Image"), System.Drawing.Image)
        Me.Button192.Location = New System.Drawing.Point(117, 393)
        Me.Button192.Name = "Button192"
        Me.Button192.Size = New System.Drawing.Size(25, 29)
        Me.Button192.TabIndex = 1161
        Me.Button192.UseVisualStyleBackColor = True
        '
        'TextBox217
        '
        Me.TextBox217.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox217.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox217.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox217.Location = New System.Drawing.Point(541, 34)
        Me.TextBox217.Multiline = True
        Me.TextBox217.Name = "TextBox217"
        Me.TextBox217.Size = New System.Drawing.Size(50, 27)
        Me.TextBox217.TabIndex = 1559
        '
        'Button191
        '
        Me.Button191.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button191.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button191.Image = CType(resources.GetObject("Button191.Image"), System.Drawing.Image)
        Me.Button191.Location = New System.Drawing.Point(89, 393)
        Me.Button191.Name = "Button191"
        Me.Button191.Size = New System.Drawing.Size(25, 29)
        Me.Button191.TabIndex = 1162
        Me.Button191.UseVisualStyleBackColor = True
        '
        'TextBox219
        '
        Me.TextBox219.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox219.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox219.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox219.Location = New System.Drawing.Point(726, 34)
        Me.TextBox219.Multiline = True
        Me.TextBox219.Name = "TextBox219"
        Me.TextBox219.Size = New System.Drawing.Size(50, 27)
        Me.TextBox219.TabIndex = 1557
        '
        'Button200
        '
        Me.Button200.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button200.Image = CType(resources.GetObject("Button200.Image"), System.Drawing.Image)
        Me.Button200.Location = New System.Drawing.Point(146, 422)
        Me.Button200.Name = "Button200"
        Me.Button200.Size = New System.Drawing.Size(25, 29)
        Me.Button200.TabIndex = 1174
        Me.Button200.UseVisualStyleBackColor = True
        '
        'CheckBox64
        '
        Me.CheckBox64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox64.AutoSize = True
        Me.CheckBox64.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox64.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox64.Location = New System.Drawing.Point(919, 36)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(119, 23)
        Me.CheckBox64.TabIndex = 1563
        Me.CheckBox64.Text = "عامود رقم السطر"
        Me.CheckBox64.UseVisualStyleBackColor = False
        '
        'Button199
        '
        Me.Button199.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button199.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button199.Image = CType(resources.GetObject("Button199.Image"), System.Drawing.Image)
        Me.Button199.Location = New System.Drawing.Point(117, 422)
        Me.Button199.Name = "Button199"
        Me.Button199.Size = New System.Drawing.Size(25, 29)
        Me.Button199.TabIndex = 1175
        Me.Button199.UseVisualStyleBackColor = True
        '
        'Button419
        '
        Me.Button419.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button419.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button419.Location = New System.Drawing.Point(186, 746)
        Me.Button419.Name = "Button419"
        Me.Button419.Size = New System.Drawing.Size(25, 29)
        Me.Button419.TabIndex = 1537
        Me.Button419.Text = "U"
        Me.Button419.UseVisualStyleBackColor = True
        '
        'Button198
        '
        Me.Button198.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button198.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
