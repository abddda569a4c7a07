Partial Class Form30
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Me.Button229.Location = New System.Drawing.Point(186, 630)
        Me.Button229.Name = "Button229"
        Me.Button229.Size = New System.Drawing.Size(25, 29)
        Me.Button229.TabIndex = 1229
        Me.Button229.Text = "U"
        Me.Button229.UseVisualStyleBackColor = True
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "الجدول"
        Me.Label153.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label153.AutoSize = True
        Me.Label153.BackColor = System.Drawing.Color.Transparent
        Me.Label153.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label153.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label153.Location = New System.Drawing.Point(685, 155)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(68, 18)
        Me.Label153.TabIndex = 1602
        Me.Label153.Text = "قياس الورق"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ComboBox5.Items.AddRange(New Object() {"A4", "A5"})
        Me.ComboBox5.Location = New System.Drawing.Point(523, 151)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox5.Size = New System.Drawing.Size(148, 27)
        Me.ComboBox5.TabIndex = 1601
        Me.Button408.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button408.AutoSize = True
        Me.Button408.Location = New System.Drawing.Point(433, 120)
        Me.Button408.Name = "Button408"
        Me.Button408.Size = New System.Drawing.Size(84, 29)
        Me.Button408.TabIndex = 1514
        Me.Button408.Text = "اختيار الطابعة"
        Me.Button408.UseVisualStyleBackColor = True
        Me.Label139.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label139.AutoSize = True
        Me.Label139.BackColor = System.Drawing.Color.Transparent
        Me.Label139.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label139.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label139.Location = New System.Drawing.Point(924, 125)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(68, 18)
        Me.Label139.TabIndex = 1513
        Me.Label139.Text = "اسم الطباعة"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label138.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label138.BackColor = System.Drawing.Color.White
        Me.Label138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label138.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label138.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label138.Location = New System.Drawing.Point(523, 121)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(395, 27)
        Me.Label138.TabIndex = 1512
        Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(600, 93)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(100, 23)
        Me.CheckBox16.TabIndex = 975
        Me.CheckBox16.Text = "قالب افتراضي"
        Me.CheckBox16.UseVisualStyleBackColor = False
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ComboBox1.Location = New System.Drawing.Point(716, 91)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox1.Size = New System.Drawing.Size(202, 27)
        Me.ComboBox1.TabIndex = 952
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(924, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 18)
        Me.Label4.TabIndex = 953
        Me.Label4.Text = "اسم القالب"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(924, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 18)
        Me.Label5.TabIndex = 955
        Me.Label5.Text = "نوع الفاتورة"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ComboBox2.Items.AddRange(New Object() {"مبيعات", "عرض سعر", "مرتجع مبيعات"})
        Me.ComboBox2.Location = New System.Drawing.Point(759, 151)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox2.Size = New System.Drawing.Size(159, 27)
        Me.ComboBox2.TabIndex = 954
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripTextBox1, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripLabel3, Me.ToolStripLabel4, Me.ToolStripLabel5})
        Me.ToolStrip2.Location = New System.Drawing.Point(1, 63)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip2.Size = New System.Drawing.Size(1066, 25)
        Me.ToolStrip2.TabIndex = 6
        Me.ToolStrip2.Text = "ToolStrip2"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(59, 22)
        Me.ToolStripLabel2.Text = "رقم القالب"
        Me.ToolStripButton6.AutoSize = False
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(29, 29)
        Me.ToolStripButton6.ToolTipText = "عرض القالب الاول"
        Me.ToolStripButton7.AutoSize = False
        Me.ToolStripButton7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(29, 29)
        Me.ToolStripButton7.ToolTipText = "عرض القالب السابق"
        Me.ToolStripTextBox1.AutoSize = False
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(81, 26)
        Me.ToolStripTextBox1.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolStripButton8.AutoSize = False
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(29, 29)
        Me.ToolStripButton8.ToolTipText = "عرض القالب التالي"
        Me.ToolStripButton9.AutoSize = False
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(29, 29)
        Me.ToolStripButton9.ToolTipText = "عرض القالب الأخير"
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.RightToLeftAutoMirrorImage = True
        Me.ToolStripLabel3.Size = New System.Drawing.Size(79, 22)
        Me.ToolStripLabel3.Text = "اسم المستخدم:"
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripLabel4.Text = "سامر"
        Me.ToolStripLabel5.ForeColor = System.Drawing.Color.Red
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripLabel5.Text = "هذه القالب محذوف أو غير موجود أصلاً"
        Me.ToolStripLabel5.Visible = False
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton17, Me.ToolStripButton11})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(1066, 62)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStripButton1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(82, 59)
        Me.ToolStripButton1.Text = "جديد"
        Me.ToolStripButton1.ToolTipText = "CtrlN لفتح فاتورة جديدة اضغط "
        Me.ToolStripButton2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(81, 59)
        Me.ToolStripButton2.Text = "حفظ"
        Me.ToolStripButton2.ToolTipText = "CtrlS لحفظ هذه الفاتورة اضغط"
        Me.ToolStripButton3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(84, 59)
        Me.ToolStripButton3.Text = "حذف"
        Me.ToolStripButton3.ToolTipText = "CtrlShiftD لحذف هذه الفاتورة اضغط "
        Me.ToolStripButton17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(131, 59)
        Me.ToolStripButton17.Text = "حفظ برقم جديد"
        Me.ToolStripButton17.ToolTipText = "CtrlS لحفظ هذه الفاتورة اضغط"
        Me.ToolStripButton11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(90, 59)
        Me.ToolStripButton11.Text = "خروج"
        Me.Label144.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label144.BackColor = System.Drawing.Color.Transparent
        Me.Label144.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label144.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label144.Image = CType(resources.GetObject("Label144.Image"), System.Drawing.Image)
        Me.Label144.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label144.Location = New System.Drawing.Point(384, 117)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(43, 35)
        Me.Label144.TabIndex = 1541
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tabItem1.AttachedControl = Me.tabControlPanel1
        Me.tabItem1.Name = "tabItem1"
        Me.tabItem1.Text = "الفواتير"
        Me.tabControlPanel2.AutoScroll = True
        Me.tabControlPanel2.Controls.Add(Me.Button350)
        Me.tabControlPanel2.Controls.Add(Me.Button351)
        Me.tabControlPanel2.Controls.Add(Me.Button352)
        Me.tabControlPanel2.Controls.Add(Me.Button353)
        Me.tabControlPanel2.Controls.Add(Me.Button354)
        Me.tabControlPanel2.Controls.Add(Me.Button355)
        Me.tabControlPanel2.Controls.Add(Me.Button356)
        Me.tabControlPanel2.Controls.Add(Me.Button357)
        Me.tabControlPanel2.Controls.Add(Me.Button358)
        Me.tabControlPanel2.Controls.Add(Me.Button338)
        Me.tabControlPanel2.Controls.Add(Me.Button339)
        Me.tabControlPanel2.Controls.Add(Me.Button340)
        Me.tabControlPanel2.Controls.Add(Me.Label118)
        Me.tabControlPanel2.Controls.Add(Me.Label119)
        Me.tabControlPanel2.Controls.Add(Me.Button341)
        Me.tabControlPanel2.Controls.Add(Me.TextBox180)
        Me.tabControlPanel2.Controls.Add(Me.TextBox181)
        Me.tabControlPanel2.Controls.Add(Me.TextBox182)
        Me.tabControlPanel2.Controls.Add(Me.TextBox183)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox51)
        Me.tabControlPanel2.Controls.Add(Me.Button342)
        Me.tabControlPanel2.Controls.Add(Me.Button343)
        Me.tabControlPanel2.Controls.Add(Me.Button344)
        Me.tabControlPanel2.Controls.Add(Me.Label120)
        Me.tabControlPanel2.Controls.Add(Me.Label121)
        Me.tabControlPanel2.Controls.Add(Me.Button345)
        Me.tabControlPanel2.Controls.Add(Me.TextBox184)
        Me.tabControlPanel2.Controls.Add(Me.TextBox185)
        Me.tabControlPanel2.Controls.Add(Me.TextBox186)
        Me.tabControlPanel2.Controls.Add(Me.TextBox187)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox52)
        Me.tabControlPanel2.Controls.Add(Me.Button346)
        Me.tabControlPanel2.Controls.Add(Me.Button347)
        Me.tabControlPanel2.Controls.Add(Me.Button348)
        Me.tabControlPanel2.Controls.Add(Me.Label122)
        Me.tabControlPanel2.Controls.Add(Me.Label123)
        Me.tabControlPanel2.Controls.Add(Me.Button349)
        Me.tabControlPanel2.Controls.Add(Me.TextBox188)
        Me.tabControlPanel2.Controls.Add(Me.TextBox189)
        Me.tabControlPanel2.Controls.Add(Me.TextBox190)
        Me.tabControlPanel2.Controls.Add(Me.TextBox191)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox53)
        Me.tabControlPanel2.Controls.Add(Me.Button317)
        Me.tabControlPanel2.Controls.Add(Me.Button318)
        Me.tabControlPanel2.Controls.Add(Me.Button319)
        Me.tabControlPanel2.Controls.Add(Me.Button320)
        Me.tabControlPanel2.Controls.Add(Me.Button321)
        Me.tabControlPanel2.Controls.Add(Me.Button322)
        Me.tabControlPanel2.Controls.Add(Me.Label112)
        Me.tabControlPanel2.Controls.Add(Me.Label113)
        Me.tabControlPanel2.Controls.Add(Me.Button323)
        Me.tabControlPanel2.Controls.Add(Me.TextBox115)
        Me.tabControlPanel2.Controls.Add(Me.TextBox119)
        Me.tabControlPanel2.Controls.Add(Me.TextBox123)
        Me.tabControlPanel2.Controls.Add(Me.TextBox127)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox48)
        Me.tabControlPanel2.Controls.Add(Me.Button95)
        Me.tabControlPanel2.Controls.Add(Me.Button96)
        Me.tabControlPanel2.Controls.Add(Me.Button97)
        Me.tabControlPanel2.Controls.Add(Me.Button98)
        Me.tabControlPanel2.Controls.Add(Me.Button99)
        Me.tabControlPanel2.Controls.Add(Me.Button100)
        Me.tabControlPanel2.Controls.Add(Me.Button77)
        Me.tabControlPanel2.Controls.Add(Me.Button78)
        Me.tabControlPanel2.Controls.Add(Me.Button79)
        Me.tabControlPanel2.Controls.Add(Me.Button80)
        Me.tabControlPanel2.Controls.Add(Me.Button81)
        Me.tabControlPanel2.Controls.Add(Me.Button82)
        Me.tabControlPanel2.Controls.Add(Me.Button83)
        Me.tabControlPanel2.Controls.Add(Me.Button84)
        Me.tabControlPanel2.Controls.Add(Me.Button85)
        Me.tabControlPanel2.Controls.Add(Me.Button86)
        Me.tabControlPanel2.Controls.Add(Me.Button87)
        Me.tabControlPanel2.Controls.Add(Me.Button88)
        Me.tabControlPanel2.Controls.Add(Me.Button89)
        Me.tabControlPanel2.Controls.Add(Me.Button90)
        Me.tabControlPanel2.Controls.Add(Me.Button91)
        Me.tabControlPanel2.Controls.Add(Me.Button92)
        Me.tabControlPanel2.Controls.Add(Me.Button93)
        Me.tabControlPanel2.Controls.Add(Me.Button94)
        Me.tabControlPanel2.Controls.Add(Me.Button65)
        Me.tabControlPanel2.Controls.Add(Me.Button66)
        Me.tabControlPanel2.Controls.Add(Me.Button67)
        Me.tabControlPanel2.Controls.Add(Me.Button71)
        Me.tabControlPanel2.Controls.Add(Me.Button72)
        Me.tabControlPanel2.Controls.Add(Me.Button73)
        Me.tabControlPanel2.Controls.Add(Me.Button74)
        Me.tabControlPanel2.Controls.Add(Me.Button75)
        Me.tabControlPanel2.Controls.Add(Me.Button76)
        Me.tabControlPanel2.Controls.Add(Me.Button62)
        Me.tabControlPanel2.Controls.Add(Me.Button63)
        Me.tabControlPanel2.Controls.Add(Me.Button64)
        Me.tabControlPanel2.Controls.Add(Me.Button59)
        Me.tabControlPanel2.Controls.Add(Me.Button60)
        Me.tabControlPanel2.Controls.Add(Me.Button61)
        Me.tabControlPanel2.Controls.Add(Me.Button68)
        Me.tabControlPanel2.Controls.Add(Me.Button69)
        Me.tabControlPanel2.Controls.Add(Me.Button70)
        Me.tabControlPanel2.Controls.Add(Me.Label46)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox15)
        Me.tabControlPanel2.Controls.Add(Me.Button55)
        Me.tabControlPanel2.Controls.Add(Me.Button56)
        Me.tabControlPanel2.Controls.Add(Me.Button57)
        Me.tabControlPanel2.Controls.Add(Me.Label44)
        Me.tabControlPanel2.Controls.Add(Me.Label45)
        Me.tabControlPanel2.Controls.Add(Me.Button58)
        Me.tabControlPanel2.Controls.Add(Me.TextBox74)
        Me.tabControlPanel2.Controls.Add(Me.TextBox75)
        Me.tabControlPanel2.Controls.Add(Me.TextBox76)
        Me.tabControlPanel2.Controls.Add(Me.TextBox77)
        Me.tabControlPanel2.Controls.Add(Me.TextBox78)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox14)
        Me.tabControlPanel2.Controls.Add(Me.Button51)
        Me.tabControlPanel2.Controls.Add(Me.Button52)
        Me.tabControlPanel2.Controls.Add(Me.Button53)
        Me.tabControlPanel2.Controls.Add(Me.Label42)
        Me.tabControlPanel2.Controls.Add(Me.Label43)
        Me.tabControlPanel2.Controls.Add(Me.Button54)
        Me.tabControlPanel2.Controls.Add(Me.TextBox69)
        Me.tabControlPanel2.Controls.Add(Me.TextBox70)
        Me.tabControlPanel2.Controls.Add(Me.TextBox71)
        Me.tabControlPanel2.Controls.Add(Me.TextBox72)
        Me.tabControlPanel2.Controls.Add(Me.TextBox73)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox13)
        Me.tabControlPanel2.Controls.Add(Me.Button47)
        Me.tabControlPanel2.Controls.Add(Me.Button48)
        Me.tabControlPanel2.Controls.Add(Me.Button49)
        Me.tabControlPanel2.Controls.Add(Me.Label40)
        Me.tabControlPanel2.Controls.Add(Me.Label41)
        Me.tabControlPanel2.Controls.Add(Me.Button50)
        Me.tabControlPanel2.Controls.Add(Me.TextBox64)
        Me.tabControlPanel2.Controls.Add(Me.TextBox65)
        Me.tabControlPanel2.Controls.Add(Me.TextBox66)
        Me.tabControlPanel2.Controls.Add(Me.TextBox67)
        Me.tabControlPanel2.Controls.Add(Me.TextBox68)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox12)
        Me.tabControlPanel2.Controls.Add(Me.Button43)
        Me.tabControlPanel2.Controls.Add(Me.Button44)
        Me.tabControlPanel2.Controls.Add(Me.Button45)
        Me.tabControlPanel2.Controls.Add(Me.Label38)
        Me.tabControlPanel2.Controls.Add(Me.Label39)
        Me.tabControlPanel2.Controls.Add(Me.Button46)
        Me.tabControlPanel2.Controls.Add(Me.TextBox59)
        Me.tabControlPanel2.Controls.Add(Me.TextBox60)
        Me.tabControlPanel2.Controls.Add(Me.TextBox62)
        Me.tabControlPanel2.Controls.Add(Me.TextBox63)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox11)
        Me.tabControlPanel2.Controls.Add(Me.Button39)
        Me.tabControlPanel2.Controls.Add(Me.Button40)
        Me.tabControlPanel2.Controls.Add(Me.Button41)
        Me.tabControlPanel2.Controls.Add(Me.Label36)
        Me.tabControlPanel2.Controls.Add(Me.Label37)
        Me.tabControlPanel2.Controls.Add(Me.Button42)
        Me.tabControlPanel2.Controls.Add(Me.TextBox54)
        Me.tabControlPanel2.Controls.Add(Me.TextBox55)
        Me.tabControlPanel2.Controls.Add(Me.TextBox57)
        Me.tabControlPanel2.Controls.Add(Me.TextBox58)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox10)
        Me.tabControlPanel2.Controls.Add(Me.Button35)
        Me.tabControlPanel2.Controls.Add(Me.Button36)
        Me.tabControlPanel2.Controls.Add(Me.Button37)
        Me.tabControlPanel2.Controls.Add(Me.Label34)
        Me.tabControlPanel2.Controls.Add(Me.Label35)
        Me.tabControlPanel2.Controls.Add(Me.Button38)
        Me.tabControlPanel2.Controls.Add(Me.TextBox49)
        Me.tabControlPanel2.Controls.Add(Me.TextBox50)
        Me.tabControlPanel2.Controls.Add(Me.TextBox52)
        Me.tabControlPanel2.Controls.Add(Me.TextBox53)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox9)
        Me.tabControlPanel2.Controls.Add(Me.Button31)
        Me.tabControlPanel2.Controls.Add(Me.Button32)
        Me.tabControlPanel2.Controls.Add(Me.Button33)
        Me.tabControlPanel2.Controls.Add(Me.Label32)
        Me.tabControlPanel2.Controls.Add(Me.Label33)
        Me.tabControlPanel2.Controls.Add(Me.Button34)
        Me.tabControlPanel2.Controls.Add(Me.TextBox44)
        Me.tabControlPanel2.Controls.Add(Me.TextBox45)
        Me.tabControlPanel2.Controls.Add(Me.TextBox47)
        Me.tabControlPanel2.Controls.Add(Me.TextBox48)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox8)
        Me.tabControlPanel2.Controls.Add(Me.Button27)
        Me.tabControlPanel2.Controls.Add(Me.Button28)
        Me.tabControlPanel2.Controls.Add(Me.Button29)
        Me.tabControlPanel2.Controls.Add(Me.Label30)
        Me.tabControlPanel2.Controls.Add(Me.Label31)
        Me.tabControlPanel2.Controls.Add(Me.Button30)
        Me.tabControlPanel2.Controls.Add(Me.TextBox39)
        Me.tabControlPanel2.Controls.Add(Me.TextBox40)
        Me.tabControlPanel2.Controls.Add(Me.TextBox42)
        Me.tabControlPanel2.Controls.Add(Me.TextBox43)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox7)
        Me.tabControlPanel2.Controls.Add(Me.Button23)
        Me.tabControlPanel2.Controls.Add(Me.Button24)
        Me.tabControlPanel2.Controls.Add(Me.Button25)
        Me.tabControlPanel2.Controls.Add(Me.Label28)
        Me.tabControlPanel2.Controls.Add(Me.Label29)
        Me.tabControlPanel2.Controls.Add(Me.Button26)
        Me.tabControlPanel2.Controls.Add(Me.TextBox34)
        Me.tabControlPanel2.Controls.Add(Me.TextBox35)
        Me.tabControlPanel2.Controls.Add(Me.TextBox37)
        Me.tabControlPanel2.Controls.Add(Me.TextBox38)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox6)
        Me.tabControlPanel2.Controls.Add(Me.Button19)
        Me.tabControlPanel2.Controls.Add(Me.Button20)
        Me.tabControlPanel2.Controls.Add(Me.Button21)
        Me.tabControlPanel2.Controls.Add(Me.Label26)
        Me.tabControlPanel2.Controls.Add(Me.Label27)
        Me.tabControlPanel2.Controls.Add(Me.Button22)
        Me.tabControlPanel2.Controls.Add(Me.TextBox29)
        Me.tabControlPanel2.Controls.Add(Me.TextBox30)
        Me.tabControlPanel2.Controls.Add(Me.TextBox32)
        Me.tabControlPanel2.Controls.Add(Me.TextBox33)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox5)
        Me.tabControlPanel2.Controls.Add(Me.Button15)
        Me.tabControlPanel2.Controls.Add(Me.Button16)
        Me.tabControlPanel2.Controls.Add(Me.Button17)
        Me.tabControlPanel2.Controls.Add(Me.Label24)
        Me.tabControlPanel2.Controls.Add(Me.Label25)
        Me.tabControlPanel2.Controls.Add(Me.Button18)
        Me.tabControlPanel2.Controls.Add(Me.TextBox24)
        Me.tabControlPanel2.Controls.Add(Me.TextBox25)
        Me.tabControlPanel2.Controls.Add(Me.TextBox27)
        Me.tabControlPanel2.Controls.Add(Me.TextBox28)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox4)
        Me.tabControlPanel2.Controls.Add(Me.Button11)
        Me.tabControlPanel2.Controls.Add(Me.Button12)
        Me.tabControlPanel2.Controls.Add(Me.Button13)
        Me.tabControlPanel2.Controls.Add(Me.Label22)
        Me.tabControlPanel2.Controls.Add(Me.Label23)
        Me.tabControlPanel2.Controls.Add(Me.Button14)
        Me.tabControlPanel2.Controls.Add(Me.TextBox19)
        Me.tabControlPanel2.Controls.Add(Me.TextBox20)
        Me.tabControlPanel2.Controls.Add(Me.TextBox22)
        Me.tabControlPanel2.Controls.Add(Me.TextBox23)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox3)
        Me.tabControlPanel2.Controls.Add(Me.Button7)
        Me.tabControlPanel2.Controls.Add(Me.Button8)
        Me.tabControlPanel2.Controls.Add(Me.Button9)
        Me.tabControlPanel2.Controls.Add(Me.Label13)
        Me.tabControlPanel2.Controls.Add(Me.Label20)
        Me.tabControlPanel2.Controls.Add(Me.Button10)
        Me.tabControlPanel2.Controls.Add(Me.TextBox9)
        Me.tabControlPanel2.Controls.Add(Me.TextBox10)
        Me.tabControlPanel2.Controls.Add(Me.TextBox17)
        Me.tabControlPanel2.Controls.Add(Me.TextBox18)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox2)
        Me.tabControlPanel2.Controls.Add(Me.Button6)
        Me.tabControlPanel2.Controls.Add(Me.Button5)
        Me.tabControlPanel2.Controls.Add(Me.Button4)
        Me.tabControlPanel2.Controls.Add(Me.Label18)
        Me.tabControlPanel2.Controls.Add(Me.Label17)
        Me.tabControlPanel2.Controls.Add(Me.Button3)
        Me.tabControlPanel2.Controls.Add(Me.ComboBox3)
        Me.tabControlPanel2.Controls.Add(Me.Label8)
        Me.tabControlPanel2.Controls.Add(Me.Label11)
        Me.tabControlPanel2.Controls.Add(Me.TextBox12)
        Me.tabControlPanel2.Controls.Add(Me.ComboBox4)
        Me.tabControlPanel2.Controls.Add(Me.TextBox13)
        Me.tabControlPanel2.Controls.Add(Me.TextBox14)
        Me.tabControlPanel2.Controls.Add(Me.TextBox15)
        Me.tabControlPanel2.Controls.Add(Me.TextBox16)
        Me.tabControlPanel2.Controls.Add(Me.Label16)
        Me.tabControlPanel2.Controls.Add(Me.ToolStrip3)
        Me.tabControlPanel2.Controls.Add(Me.ToolStrip4)
        Me.tabControlPanel2.Controls.Add(Me.Label12)
        Me.tabControlPanel2.Controls.Add(Me.Label15)
        Me.tabControlPanel2.Controls.Add(Me.Label14)
        Me.tabControlPanel2.Controls.Add(Me.Label10)
        Me.tabControlPanel2.Controls.Add(Me.Label19)
        Me.tabControlPanel2.Controls.Add(Me.Label21)
        Me.tabControlPanel2.Controls.Add(Me.CheckBox1)
        Me.tabControlPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControlPanel2.Location = New System.Drawing.Point(0, 32)
        Me.tabControlPanel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabControlPanel2.Name = "tabControlPanel2"
        Me.tabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.tabControlPanel2.Size = New System.Drawing.Size(1085, 627)
        Me.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(149, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.tabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left _
            Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.tabControlPanel2.Style.GradientAngle = -90
        Me.tabControlPanel2.TabIndex = 2
        Me.tabControlPanel2.TabItem = Me.tabItem2
        Me.Button350.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button350.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button350.Image = CType(resources.GetObject("Button350.Image"), System.Drawing.Image)
        Me.Button350.Location = New System.Drawing.Point(47, 618)
        Me.Button350.Name = "Button350"
        Me.Button350.Size = New System.Drawing.Size(25, 29)
        Me.Button350.TabIndex = 1046
        Me.Button350.UseVisualStyleBackColor = True
        Me.Button351.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button351.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button351.Image = CType(resources.GetObject("Button351.Image"), System.Drawing.Image)
        Me.Button351.Location = New System.Drawing.Point(76, 618)
        Me.Button351.Name = "Button351"
        Me.Button351.Size = New System.Drawing.Size(25, 29)
        Me.Button351.TabIndex = 1045
        Me.Button351.UseVisualStyleBackColor = True
        Me.Button352.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button352.Image = CType(resources.GetObject("Button352.Image"), System.Drawing.Image)
        Me.Button352.Location = New System.Drawing.Point(105, 618)
        Me.Button352.Name = "Button352"
        Me.Button352.Size = New System.Drawing.Size(25, 29)
        Me.Button352.TabIndex = 1044
        Me.Button352.UseVisualStyleBackColor = True
        Me.Button353.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button353.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button353.Image = CType(resources.GetObject("Button353.Image"), System.Drawing.Image)
        Me.Button353.Location = New System.Drawing.Point(47, 585)
        Me.Button353.Name = "Button353"
        Me.Button353.Size = New System.Drawing.Size(25, 29)
        Me.Button353.TabIndex = 1043
        Me.Button353.UseVisualStyleBackColor = True
        Me.Button354.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button354.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button354.Image = CType(resources.GetObject("Button354.Image"), System.Drawing.Image)
        Me.Button354.Location = New System.Drawing.Point(76, 585)
        Me.Button354.Name = "Button354"
        Me.Button354.Size = New System.Drawing.Size(25, 29)
        Me.Button354.TabIndex = 1042
        Me.Button354.UseVisualStyleBackColor = True
        Me.Button355.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button355.Image = CType(resources.GetObject("Button355.Image"), System.Drawing.Image)
        Me.Button355.Location = New System.Drawing.Point(105, 586)
        Me.Button355.Name = "Button355"
        Me.Button355.Size = New System.Drawing.Size(25, 29)
        Me.Button355.TabIndex = 1041
        Me.Button355.UseVisualStyleBackColor = True
        Me.Button356.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button356.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button356.Image = CType(resources.GetObject("Button356.Image"), System.Drawing.Image)
        Me.Button356.Location = New System.Drawing.Point(47, 552)
        Me.Button356.Name = "Button356"
        Me.Button356.Size = New System.Drawing.Size(25, 29)
        Me.Button356.TabIndex = 1040
        Me.Button356.UseVisualStyleBackColor = True
        Me.Button357.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button357.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button357.Image = CType(resources.GetObject("Button357.Image"), System.Drawing.Image)
        Me.Button357.Location = New System.Drawing.Point(76, 552)
        Me.Button357.Name = "Button357"
        Me.Button357.Size = New System.Drawing.Size(25, 29)
        Me.Button357.TabIndex = 1039
        Me.Button357.UseVisualStyleBackColor = True
        Me.Button358.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button358.Image = CType(resources.GetObject("Button358.Image"), System.Drawing.Image)
        Me.Button358.Location = New System.Drawing.Point(105, 552)
        Me.Button358.Name = "Button358"
        Me.Button358.Size = New System.Drawing.Size(25, 29)
        Me.Button358.TabIndex = 1038
        Me.Button358.UseVisualStyleBackColor = True
        Me.Button338.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button338.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button338.Location = New System.Drawing.Point(142, 617)
        Me.Button338.Name = "Button338"
        Me.Button338.Size = New System.Drawing.Size(25, 29)
        Me.Button338.TabIndex = 1037
        Me.Button338.Text = "U"
        Me.Button338.UseVisualStyleBackColor = True
        Me.Button339.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button339.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button339.Location = New System.Drawing.Point(171, 617)
        Me.Button339.Name = "Button339"
        Me.Button339.Size = New System.Drawing.Size(25, 29)
        Me.Button339.TabIndex = 1036
        Me.Button339.Text = "I"
        Me.Button339.UseVisualStyleBackColor = True
        Me.Button340.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button340.Location = New System.Drawing.Point(200, 617)
        Me.Button340.Name = "Button340"
        Me.Button340.Size = New System.Drawing.Size(25, 29)
        Me.Button340.TabIndex = 1035
        Me.Button340.Text = "B"
        Me.Button340.UseVisualStyleBackColor = True
        Me.Label118.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label118.BackColor = System.Drawing.Color.White
        Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label118.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label118.Location = New System.Drawing.Point(273, 618)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(50, 27)
        Me.Label118.TabIndex = 1033
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label119.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label119.BackColor = System.Drawing.Color.White
        Me.Label119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label119.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label119.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label119.Location = New System.Drawing.Point(333, 618)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(168, 27)
        Me.Label119.TabIndex = 1032
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button341.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button341.Location = New System.Drawing.Point(243, 617)
        Me.Button341.Name = "Button341"
        Me.Button341.Size = New System.Drawing.Size(27, 29)
        Me.Button341.TabIndex = 1031
        Me.Button341.Text = "F"
        Me.Button341.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button341.UseVisualStyleBackColor = True
        Me.TextBox180.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox180.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox180.Location = New System.Drawing.Point(515, 618)
        Me.TextBox180.Multiline = True
        Me.TextBox180.Name = "TextBox180"
        Me.TextBox180.Size = New System.Drawing.Size(50, 27)
        Me.TextBox180.TabIndex = 1030
        Me.TextBox181.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox181.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox181.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox181.Location = New System.Drawing.Point(573, 618)
        Me.TextBox181.Multiline = True
        Me.TextBox181.Name = "TextBox181"
        Me.TextBox181.Size = New System.Drawing.Size(50, 27)
        Me.TextBox181.TabIndex = 1029
        Me.TextBox182.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox182.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox182.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox182.Location = New System.Drawing.Point(700, 618)
        Me.TextBox182.Multiline = True
        Me.TextBox182.Name = "TextBox182"
        Me.TextBox182.Size = New System.Drawing.Size(50, 27)
        Me.TextBox182.TabIndex = 1028
        Me.TextBox183.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox183.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox183.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox183.Location = New System.Drawing.Point(642, 618)
        Me.TextBox183.Multiline = True
        Me.TextBox183.Name = "TextBox183"
        Me.TextBox183.Size = New System.Drawing.Size(50, 27)
        Me.TextBox183.TabIndex = 1027
        Me.CheckBox51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox51.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox51.Location = New System.Drawing.Point(989, 620)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(77, 23)
        Me.CheckBox51.TabIndex = 1034
        Me.CheckBox51.Text = "اسم البنك"
        Me.CheckBox51.UseVisualStyleBackColor = False
        Me.Button342.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button342.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button342.Location = New System.Drawing.Point(142, 584)
        Me.Button342.Name = "Button342"
        Me.Button342.Size = New System.Drawing.Size(25, 29)
        Me.Button342.TabIndex = 1026
        Me.Button342.Text = "U"
        Me.Button342.UseVisualStyleBackColor = True
        Me.Button343.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button343.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button343.Location = New System.Drawing.Point(171, 584)
        Me.Button343.Name = "Button343"
        Me.Button343.Size = New System.Drawing.Size(25, 29)
        Me.Button343.TabIndex = 1025
        Me.Button343.Text = "I"
        Me.Button343.UseVisualStyleBackColor = True
        Me.Button344.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button344.Location = New System.Drawing.Point(200, 584)
        Me.Button344.Name = "Button344"
        Me.Button344.Size = New System.Drawing.Size(25, 29)
        Me.Button344.TabIndex = 1024
        Me.Button344.Text = "B"
        Me.Button344.UseVisualStyleBackColor = True
        Me.Label120.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label120.BackColor = System.Drawing.Color.White
        Me.Label120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label120.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label120.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label120.Location = New System.Drawing.Point(273, 585)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(50, 27)
        Me.Label120.TabIndex = 1022
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label121.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label121.BackColor = System.Drawing.Color.White
        Me.Label121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label121.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label121.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label121.Location = New System.Drawing.Point(333, 585)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(168, 27)
        Me.Label121.TabIndex = 1021

    End Sub
End Class
