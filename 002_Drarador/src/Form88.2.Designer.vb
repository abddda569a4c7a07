Partial Class Form88
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form88))
        Me.PictureBox7.TabStop = False
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(558, 364)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(110, 100)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 7
        Me.PictureBox8.TabStop = False
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(558, 244)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(110, 100)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 6
        Me.PictureBox9.TabStop = False
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(558, 124)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(110, 100)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 5
        Me.PictureBox10.TabStop = False
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(10, 474)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(110, 100)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 4
        Me.PictureBox5.TabStop = False
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(146, 474)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(110, 100)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(285, 474)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(110, 100)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(422, 474)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(110, 100)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(558, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(110, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.Button1.Location = New System.Drawing.Point(308, 120)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.Controls.Add(Me.Label124)
        Me.Panel10.Controls.Add(Me.TextBox99)
        Me.Panel10.Controls.Add(Me.Label123)
        Me.Panel10.Controls.Add(Me.TextBox98)
        Me.Panel10.Controls.Add(Me.Label112)
        Me.Panel10.Controls.Add(Me.Label111)
        Me.Panel10.Controls.Add(Me.Label55)
        Me.Panel10.Controls.Add(Me.Label56)
        Me.Panel10.Controls.Add(Me.TextBox73)
        Me.Panel10.Controls.Add(Me.Label107)
        Me.Panel10.Controls.Add(Me.Label118)
        Me.Panel10.Controls.Add(Me.Label125)
        Me.Panel10.Controls.Add(Me.TextBox96)
        Me.Panel10.Controls.Add(Me.TextBox100)
        Me.Panel10.Controls.Add(Me.Label121)
        Me.Panel10.Controls.Add(Me.TextBox97)
        Me.Panel10.Controls.Add(Me.Label122)
        Me.Panel10.Location = New System.Drawing.Point(22, 329)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(650, 244)
        Me.Panel10.TabIndex = 111
        Me.Label124.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label124.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.Location = New System.Drawing.Point(172, 45)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(125, 35)
        Me.Label124.TabIndex = 20
        Me.Label124.Text = "الدفعة الأولى"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox99.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox99.Location = New System.Drawing.Point(10, 45)
        Me.TextBox99.Multiline = True
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(159, 35)
        Me.TextBox99.TabIndex = 113
        Me.TextBox99.Text = "0"
        Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label123.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label123.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(172, 123)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(125, 35)
        Me.Label123.TabIndex = 22
        Me.Label123.Text = "عدد الأشهر"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox98.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox98.Location = New System.Drawing.Point(10, 123)
        Me.TextBox98.Multiline = True
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(159, 35)
        Me.TextBox98.TabIndex = 114
        Me.TextBox98.Text = "24"
        Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label112.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label112.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.ForeColor = System.Drawing.Color.Red
        Me.Label112.Location = New System.Drawing.Point(10, 84)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(159, 35)
        Me.Label112.TabIndex = 109
        Me.Label112.Text = "0"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label111.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label111.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label111.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(172, 84)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(125, 35)
        Me.Label111.TabIndex = 108
        Me.Label111.Text = "المبلغ المتبقي"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label55.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Red
        Me.Label55.Location = New System.Drawing.Point(303, 123)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(144, 35)
        Me.Label55.TabIndex = 107
        Me.Label55.Text = "0"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label56.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(451, 84)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(189, 35)
        Me.Label56.TabIndex = 105
        Me.Label56.Text = "رسوم الفراغ ومعاملة نقل الملكية"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox73.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox73.Location = New System.Drawing.Point(303, 84)
        Me.TextBox73.Multiline = True
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(144, 35)
        Me.TextBox73.TabIndex = 112
        Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label107.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label107.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(451, 123)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(189, 35)
        Me.Label107.TabIndex = 106
        Me.Label107.Text = "المجموع"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label118.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label118.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label118.ForeColor = System.Drawing.Color.Red
        Me.Label118.Location = New System.Drawing.Point(10, 4)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(630, 35)
        Me.Label118.TabIndex = 77
        Me.Label118.Text = "سعر العقار تقسيطاً"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label125.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(451, 45)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(189, 35)
        Me.Label125.TabIndex = 18
        Me.Label125.Text = "سعر العقار"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox96.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox96.Location = New System.Drawing.Point(10, 202)
        Me.TextBox96.Multiline = True
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(437, 35)
        Me.TextBox96.TabIndex = 116
        Me.TextBox100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox100.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox100.Location = New System.Drawing.Point(303, 45)
        Me.TextBox100.Multiline = True
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(144, 35)
        Me.TextBox100.TabIndex = 111
        Me.TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label121.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label121.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(451, 202)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(189, 35)
        Me.Label121.TabIndex = 26
        Me.Label121.Text = "جهة التقسيط"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox97.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox97.ForeColor = System.Drawing.Color.Red
        Me.TextBox97.Location = New System.Drawing.Point(10, 162)
        Me.TextBox97.Multiline = True
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(287, 35)
        Me.TextBox97.TabIndex = 115
        Me.TextBox97.Text = "0"
        Me.TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label122.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label122.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(303, 162)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(337, 35)
        Me.Label122.TabIndex = 24
        Me.Label122.Text = "القسط الشهري"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Controls.Add(Me.Label119)
        Me.Panel9.Controls.Add(Me.TextBox91)
        Me.Panel9.Controls.Add(Me.Label14)
        Me.Panel9.Controls.Add(Me.Label129)
        Me.Panel9.Controls.Add(Me.TextBox104)
        Me.Panel9.Controls.Add(Me.Label128)
        Me.Panel9.Location = New System.Drawing.Point(22, 187)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(650, 125)
        Me.Panel9.TabIndex = 110
        Me.Label9.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(10, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(357, 35)
        Me.Label9.TabIndex = 103
        Me.Label9.Text = "0"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label119.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label119.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label119.ForeColor = System.Drawing.Color.Red
        Me.Label119.Location = New System.Drawing.Point(10, 5)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(630, 35)
        Me.Label119.TabIndex = 76
        Me.Label119.Text = "سعر العقار نقدأ"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox91.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox91.Location = New System.Drawing.Point(373, 44)
        Me.TextBox91.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TextBox91.Multiline = True
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(159, 35)
        Me.TextBox91.TabIndex = 109
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(535, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 35)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "سعر العقار"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label129.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label129.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(175, 44)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(192, 35)
        Me.Label129.TabIndex = 10
        Me.Label129.Text = "رسوم الفراغ ومعاملة نقل الملكية"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox104.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox104.Location = New System.Drawing.Point(10, 44)
        Me.TextBox104.Multiline = True
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(159, 35)
        Me.TextBox104.TabIndex = 110
        Me.TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label128.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label128.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.Location = New System.Drawing.Point(373, 84)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(267, 35)
        Me.Label128.TabIndex = 12
        Me.Label128.Text = "المجموع"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.Controls.Add(Me.RadioButton11)
        Me.Panel8.Controls.Add(Me.RadioButton10)
        Me.Panel8.Controls.Add(Me.RadioButton9)
        Me.Panel8.Controls.Add(Me.RadioButton4)
        Me.Panel8.Controls.Add(Me.TextBox81)
        Me.Panel8.Controls.Add(Me.Label110)
        Me.Panel8.Controls.Add(Me.TextBox80)
        Me.Panel8.Controls.Add(Me.Label109)
        Me.Panel8.Controls.Add(Me.TextBox79)
        Me.Panel8.Controls.Add(Me.Label108)
        Me.Panel8.Controls.Add(Me.TextBox16)
        Me.Panel8.Controls.Add(Me.Label53)
        Me.Panel8.Controls.Add(Me.Label51)
        Me.Panel8.Controls.Add(Me.Label54)
        Me.Panel8.Location = New System.Drawing.Point(22, 12)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(650, 157)
        Me.Panel8.TabIndex = 109
        Me.TextBox81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox81.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox81.Location = New System.Drawing.Point(10, 118)
        Me.TextBox81.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TextBox81.Multiline = True
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(159, 35)
        Me.TextBox81.TabIndex = 107
        Me.TextBox81.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label110.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label110.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(175, 118)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(192, 35)
        Me.Label110.TabIndex = 114
        Me.Label110.Text = "بدل الآجار السنوي"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox80.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox80.Location = New System.Drawing.Point(10, 80)
        Me.TextBox80.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TextBox80.Multiline = True
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(159, 35)
        Me.TextBox80.TabIndex = 106
        Me.TextBox80.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label109.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label109.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(175, 80)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(192, 35)
        Me.Label109.TabIndex = 112
        Me.Label109.Text = "بدل الآجار الشهري"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox79.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox79.Location = New System.Drawing.Point(373, 118)
        Me.TextBox79.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TextBox79.Multiline = True
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(123, 35)
        Me.TextBox79.TabIndex = 105
        Me.TextBox79.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label108.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label108.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(502, 118)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(138, 35)
        Me.Label108.TabIndex = 110
        Me.Label108.Text = "بدل الآجار الأسبوعي"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox16.Location = New System.Drawing.Point(373, 80)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TextBox16.Multiline = True
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(123, 35)
        Me.TextBox16.TabIndex = 104
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Red
        Me.Label53.Location = New System.Drawing.Point(10, 4)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(630, 35)
        Me.Label53.TabIndex = 108
        Me.Label53.Text = "التأجير "
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(502, 80)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(138, 35)
        Me.Label51.TabIndex = 106
        Me.Label51.Text = "بدل الآجار اليومي"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label54.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(502, 42)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(138, 35)
        Me.Label54.TabIndex = 107
        Me.Label54.Text = "طريقة التأجير"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.Ivory
        Me.Panel3.Controls.Add(Me.TextBox50)
        Me.Panel3.Controls.Add(Me.Label62)
        Me.Panel3.Controls.Add(Me.TextBox49)
        Me.Panel3.Controls.Add(Me.Label61)
        Me.Panel3.Controls.Add(Me.TextBox48)
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Controls.Add(Me.TextBox42)
        Me.Panel3.Controls.Add(Me.Label58)
        Me.Panel3.Controls.Add(Me.TextBox44)
        Me.Panel3.Controls.Add(Me.Label59)
        Me.Panel3.Controls.Add(Me.TextBox41)
        Me.Panel3.Controls.Add(Me.Label57)
        Me.Panel3.Controls.Add(Me.TextBox6)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.Label49)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.Label48)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.TextBox72)
        Me.Panel3.Controls.Add(Me.Label92)
        Me.Panel3.Controls.Add(Me.TextBox70)
        Me.Panel3.Controls.Add(Me.Label90)
        Me.Panel3.Controls.Add(Me.TextBox71)
        Me.Panel3.Controls.Add(Me.Label91)
        Me.Panel3.Controls.Add(Me.TextBox68)
        Me.Panel3.Controls.Add(Me.Label88)
        Me.Panel3.Controls.Add(Me.TextBox69)
        Me.Panel3.Controls.Add(Me.Label89)
        Me.Panel3.Controls.Add(Me.TextBox67)
        Me.Panel3.Controls.Add(Me.Label78)
        Me.Panel3.Controls.Add(Me.TextBox66)
        Me.Panel3.Controls.Add(Me.Label77)
        Me.Panel3.Controls.Add(Me.TextBox65)
        Me.Panel3.Controls.Add(Me.Label76)
        Me.Panel3.Controls.Add(Me.TextBox46)
        Me.Panel3.Controls.Add(Me.Label70)
        Me.Panel3.Controls.Add(Me.TextBox37)
        Me.Panel3.Controls.Add(Me.Label46)
        Me.Panel3.Controls.Add(Me.TextBox38)
        Me.Panel3.Controls.Add(Me.Label47)
        Me.Panel3.Controls.Add(Me.Label69)
        Me.Panel3.Controls.Add(Me.TextBox43)
        Me.Panel3.Controls.Add(Me.Label71)
        Me.Panel3.Controls.Add(Me.TextBox45)
        Me.Panel3.Controls.Add(Me.Label72)
        Me.Panel3.Controls.Add(Me.Label73)
        Me.Panel3.Controls.Add(Me.Label74)
        Me.Panel3.Controls.Add(Me.Label75)
        Me.Panel3.Controls.Add(Me.TextBox47)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.TextBox57)
        Me.Panel3.Controls.Add(Me.Label80)
        Me.Panel3.Controls.Add(Me.TextBox58)
        Me.Panel3.Controls.Add(Me.Label81)
        Me.Panel3.Controls.Add(Me.TextBox59)
        Me.Panel3.Controls.Add(Me.Label82)
        Me.Panel3.Controls.Add(Me.TextBox60)
        Me.Panel3.Controls.Add(Me.Label83)
        Me.Panel3.Controls.Add(Me.TextBox61)
        Me.Panel3.Controls.Add(Me.Label84)
        Me.Panel3.Controls.Add(Me.TextBox62)
        Me.Panel3.Controls.Add(Me.Label85)
        Me.Panel3.Controls.Add(Me.TextBox63)
        Me.Panel3.Controls.Add(Me.Label86)
        Me.Panel3.Controls.Add(Me.TextBox64)
        Me.Panel3.Controls.Add(Me.Label87)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(1, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel3.Size = New System.Drawing.Size(692, 583)
        Me.Panel3.TabIndex = 619
        Me.TextBox50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox50.Location = New System.Drawing.Point(22, 627)
        Me.TextBox50.Multiline = True
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(357, 35)
        Me.TextBox50.TabIndex = 13
        Me.Label62.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(385, 627)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(267, 35)
        Me.Label62.TabIndex = 148
        Me.Label62.Text = "كراج للبناء"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox49.Location = New System.Drawing.Point(22, 587)
        Me.TextBox49.Multiline = True
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(357, 35)
        Me.TextBox49.TabIndex = 12
        Me.Label61.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(385, 587)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(267, 35)
        Me.Label61.TabIndex = 146
        Me.Label61.Text = "المرافق العامة المشتركة (سطح - قبو)"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox48.Location = New System.Drawing.Point(22, 547)
        Me.TextBox48.Multiline = True
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(357, 35)
        Me.TextBox48.TabIndex = 11
        Me.Label60.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(385, 547)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(267, 35)
        Me.Label60.TabIndex = 144
        Me.Label60.Text = "المصعد الكهربائي"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox42.Location = New System.Drawing.Point(22, 1035)
        Me.TextBox42.Multiline = True
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(357, 35)
        Me.TextBox42.TabIndex = 19
        Me.Label58.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(385, 1035)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(267, 35)
        Me.Label58.TabIndex = 142
        Me.Label58.Text = "الشرفات والبرندات"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox44.Location = New System.Drawing.Point(22, 1076)
        Me.TextBox44.Multiline = True
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(357, 35)
        Me.TextBox44.TabIndex = 20
        Me.Label59.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(385, 1075)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(267, 35)
        Me.Label59.TabIndex = 141
        Me.Label59.Text = "الحدائق والوجائب والمساحات الخارجية"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox41.Location = New System.Drawing.Point(22, 1407)
        Me.TextBox41.Multiline = True
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(357, 35)
        Me.TextBox41.TabIndex = 27
        Me.Label57.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(385, 1407)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(267, 35)
        Me.Label57.TabIndex = 137
        Me.Label57.Text = "استقبال فضائي تلفزيوني (ستلايت)"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(22, 147)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(357, 35)
        Me.TextBox6.TabIndex = 1
        Me.Label52.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(385, 147)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(267, 35)
        Me.Label52.TabIndex = 128
        Me.Label52.Text = "اسم الشارع"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(22, 1367)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(357, 35)
        Me.TextBox4.TabIndex = 26
        Me.Label49.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(385, 1367)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(267, 35)
        Me.Label49.TabIndex = 122
        Me.Label49.Text = "منظم كهربائي"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(22, 1326)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(357, 35)
        Me.TextBox3.TabIndex = 25
        Me.Label48.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(385, 1326)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(267, 35)
        Me.Label48.TabIndex = 120
        Me.Label48.Text = "تكيف"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(22, 387)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(357, 35)
        Me.TextBox2.TabIndex = 7
        Me.Label15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(385, 387)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(267, 35)
        Me.Label15.TabIndex = 119
        Me.Label15.Text = "مساحة العقار"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox72.Location = New System.Drawing.Point(22, 1285)
        Me.TextBox72.Multiline = True
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(357, 35)
        Me.TextBox72.TabIndex = 24
        Me.Label92.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(385, 1285)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(267, 35)
        Me.Label92.TabIndex = 117
        Me.Label92.Text = "تدفئة مركزية"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox70.Location = New System.Drawing.Point(22, 1244)
        Me.TextBox70.Multiline = True
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(357, 35)
        Me.TextBox70.TabIndex = 23
        Me.Label90.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(385, 1244)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(267, 35)
        Me.Label90.TabIndex = 115
        Me.Label90.Text = "خط هاتف"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox71.Location = New System.Drawing.Point(22, 1202)
        Me.TextBox71.Multiline = True
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(357, 35)
        Me.TextBox71.TabIndex = 22
        Me.Label91.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(385, 1202)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(267, 35)
        Me.Label91.TabIndex = 113
        Me.Label91.Text = "عداد ماء"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox68.Location = New System.Drawing.Point(22, 955)
        Me.TextBox68.Multiline = True
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(357, 35)
        Me.TextBox68.TabIndex = 17
        Me.Label88.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(385, 955)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(267, 35)
        Me.Label88.TabIndex = 111
        Me.Label88.Text = "الحمامات"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox69.Location = New System.Drawing.Point(22, 913)
        Me.TextBox69.Multiline = True
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(357, 35)
        Me.TextBox69.TabIndex = 19
        Me.Label89.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(385, 913)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(267, 35)
        Me.Label89.TabIndex = 109
        Me.Label89.Text = "موزع"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox67.Location = New System.Drawing.Point(22, 872)
        Me.TextBox67.Multiline = True
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(357, 35)
        Me.TextBox67.TabIndex = 18
        Me.Label78.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(385, 872)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(267, 35)
        Me.Label78.TabIndex = 107
        Me.Label78.Text = "صالون"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox66.Location = New System.Drawing.Point(22, 831)
        Me.TextBox66.Multiline = True
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(357, 35)
        Me.TextBox66.TabIndex = 17
        Me.Label77.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(385, 831)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(267, 35)
        Me.Label77.TabIndex = 105
        Me.Label77.Text = "غرف ضيوف واستقبال"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox65.Location = New System.Drawing.Point(22, 790)
        Me.TextBox65.Multiline = True
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(357, 35)
        Me.TextBox65.TabIndex = 16
        Me.Label76.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(385, 790)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(267, 35)
        Me.Label76.TabIndex = 103
        Me.Label76.Text = "غرف الجلوس"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox46.Location = New System.Drawing.Point(22, 66)
        Me.TextBox46.Multiline = True
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(357, 35)
        Me.TextBox46.TabIndex = 0
        Me.Label70.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(385, 66)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(267, 35)
        Me.Label70.TabIndex = 101
        Me.Label70.Text = "رقم العقار"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox37.Location = New System.Drawing.Point(22, 1161)
        Me.TextBox37.Multiline = True
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(357, 35)
        Me.TextBox37.TabIndex = 21
        Me.Label46.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(385, 1161)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(267, 35)
        Me.Label46.TabIndex = 99
        Me.Label46.Text = "عداد كهرباء"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox38.Location = New System.Drawing.Point(22, 996)
        Me.TextBox38.Multiline = True
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(357, 35)
        Me.TextBox38.TabIndex = 18
        Me.Label47.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(385, 995)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(267, 35)
        Me.Label47.TabIndex = 97
        Me.Label47.Text = "المطبخ"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label69.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(22, 1117)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(630, 35)
        Me.Label69.TabIndex = 96
        Me.Label69.Text = "تجهيزات العقار الإضافية"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox43.Location = New System.Drawing.Point(22, 749)
        Me.TextBox43.Multiline = True
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(357, 35)
        Me.TextBox43.TabIndex = 15
        Me.Label71.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(385, 749)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(267, 35)
        Me.Label71.TabIndex = 80
        Me.Label71.Text = "غرف الاطفال"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox45.Location = New System.Drawing.Point(22, 708)
        Me.TextBox45.Multiline = True
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(357, 35)
        Me.TextBox45.TabIndex = 14
        Me.Label72.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(385, 708)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(267, 35)
        Me.Label72.TabIndex = 78
        Me.Label72.Text = "عدد غرف النوم"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label73.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(22, 667)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(630, 35)
        Me.Label73.TabIndex = 77
        Me.Label73.Text = "تقسيم العقار"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label74.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(22, 25)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(630, 35)
        Me.Label74.TabIndex = 76
        Me.Label74.Text = "معلومات ومواصفات العقار"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(4, 1656)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(0, 16)
        Me.Label75.TabIndex = 43
        Me.TextBox47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox47.Location = New System.Drawing.Point(22, 507)
        Me.TextBox47.Multiline = True
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(357, 35)
        Me.TextBox47.TabIndex = 10
        Me.Label79.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(385, 507)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(267, 35)
        Me.Label79.TabIndex = 26
        Me.Label79.Text = "الإكساء الخارجي للبناء وبيت الدرج"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox57.Location = New System.Drawing.Point(22, 467)
        Me.TextBox57.Multiline = True
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(357, 35)
        Me.TextBox57.TabIndex = 9
        Me.Label80.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(385, 467)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(267, 35)
        Me.Label80.TabIndex = 24
        Me.Label80.Text = "مدة التسليم"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox58.Location = New System.Drawing.Point(22, 427)
        Me.TextBox58.Multiline = True
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(357, 35)
        Me.TextBox58.TabIndex = 8
        Me.Label81.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(385, 427)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(267, 35)
        Me.Label81.TabIndex = 22
        Me.Label81.Text = "عدد الغرف الاجمالي"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox59.Location = New System.Drawing.Point(22, 347)
        Me.TextBox59.Multiline = True
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(357, 35)
        Me.TextBox59.TabIndex = 6
        Me.Label82.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(385, 347)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(267, 35)
        Me.Label82.TabIndex = 20
        Me.Label82.Text = "اتجاهات العقار"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox60.Location = New System.Drawing.Point(22, 307)
        Me.TextBox60.Multiline = True
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(357, 35)
        Me.TextBox60.TabIndex = 5
        Me.Label83.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(385, 307)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(267, 35)
        Me.Label83.TabIndex = 18
        Me.Label83.Text = "حالة الاكساء العقار ونوعيته"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox61.Location = New System.Drawing.Point(22, 267)
        Me.TextBox61.Multiline = True
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(357, 35)
        Me.TextBox61.TabIndex = 4
        Me.Label84.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(385, 267)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(267, 35)
        Me.Label84.TabIndex = 16
        Me.Label84.Text = "الحالة العقارية والقانونية"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox62.Location = New System.Drawing.Point(22, 227)
        Me.TextBox62.Multiline = True
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(357, 35)
        Me.TextBox62.TabIndex = 3
        Me.Label85.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
