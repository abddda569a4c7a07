Partial Class Form88
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form88))
        Me.TextBox153.Multiline = True
        Me.TextBox153.Name = "TextBox153"
        Me.TextBox153.Size = New System.Drawing.Size(357, 35)
        Me.TextBox153.TabIndex = 1
        Me.Label195.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label195.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label195.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label195.Location = New System.Drawing.Point(542, 530)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(110, 35)
        Me.Label195.TabIndex = 151
        Me.Label195.Text = "مساحتها"
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label198.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label198.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label198.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.Location = New System.Drawing.Point(385, 210)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(267, 35)
        Me.Label198.TabIndex = 12
        Me.Label198.Text = "المدينة"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox154.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox154.Location = New System.Drawing.Point(385, 490)
        Me.TextBox154.Multiline = True
        Me.TextBox154.Name = "TextBox154"
        Me.TextBox154.Size = New System.Drawing.Size(151, 35)
        Me.TextBox154.TabIndex = 150
        Me.Label208.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label208.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label208.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.Location = New System.Drawing.Point(542, 371)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(110, 35)
        Me.Label208.TabIndex = 20
        Me.Label208.Text = "شمالاً"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox155.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox155.Location = New System.Drawing.Point(385, 450)
        Me.TextBox155.Multiline = True
        Me.TextBox155.Name = "TextBox155"
        Me.TextBox155.Size = New System.Drawing.Size(151, 35)
        Me.TextBox155.TabIndex = 149
        Me.TextBox156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox156.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox156.Location = New System.Drawing.Point(22, 371)
        Me.TextBox156.Multiline = True
        Me.TextBox156.Name = "TextBox156"
        Me.TextBox156.Size = New System.Drawing.Size(236, 35)
        Me.TextBox156.TabIndex = 4
        Me.Label209.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label209.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label209.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label209.Location = New System.Drawing.Point(264, 490)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(115, 35)
        Me.Label209.TabIndex = 148
        Me.Label209.Text = "بطول"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label210.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label210.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label210.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label210.Location = New System.Drawing.Point(385, 90)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(267, 35)
        Me.Label210.TabIndex = 101
        Me.Label210.Text = "رقم القطعة"
        Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label211.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label211.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label211.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label211.Location = New System.Drawing.Point(264, 450)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(115, 35)
        Me.Label211.TabIndex = 147
        Me.Label211.Text = "بطول"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox160.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox160.Location = New System.Drawing.Point(22, 90)
        Me.TextBox160.Multiline = True
        Me.TextBox160.Name = "TextBox160"
        Me.TextBox160.Size = New System.Drawing.Size(357, 35)
        Me.TextBox160.TabIndex = 0
        Me.TextBox161.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox161.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox161.Location = New System.Drawing.Point(22, 490)
        Me.TextBox161.Multiline = True
        Me.TextBox161.Name = "TextBox161"
        Me.TextBox161.Size = New System.Drawing.Size(236, 35)
        Me.TextBox161.TabIndex = 144
        Me.Label212.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label212.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label212.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label212.Location = New System.Drawing.Point(542, 411)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(110, 35)
        Me.Label212.TabIndex = 119
        Me.Label212.Text = "جنوباَ"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label213.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label213.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label213.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label213.Location = New System.Drawing.Point(542, 490)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(110, 35)
        Me.Label213.TabIndex = 146
        Me.Label213.Text = "غرباَ"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox163.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox163.Location = New System.Drawing.Point(22, 411)
        Me.TextBox163.Multiline = True
        Me.TextBox163.Name = "TextBox163"
        Me.TextBox163.Size = New System.Drawing.Size(236, 35)
        Me.TextBox163.TabIndex = 5
        Me.TextBox164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox164.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox164.Location = New System.Drawing.Point(22, 450)
        Me.TextBox164.Multiline = True
        Me.TextBox164.Name = "TextBox164"
        Me.TextBox164.Size = New System.Drawing.Size(236, 35)
        Me.TextBox164.TabIndex = 143
        Me.Label214.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label214.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label214.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label214.Location = New System.Drawing.Point(385, 170)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(267, 35)
        Me.Label214.TabIndex = 128
        Me.Label214.Text = "الحي"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label215.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label215.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label215.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label215.Location = New System.Drawing.Point(542, 450)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(110, 35)
        Me.Label215.TabIndex = 145
        Me.Label215.Text = "شرقاَ"
        Me.Label215.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label216.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label216.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label216.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.Location = New System.Drawing.Point(22, 331)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(630, 35)
        Me.Label216.TabIndex = 138
        Me.Label216.Text = "حدودها و اطوالها"
        Me.Label216.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox166.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox166.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox166.Location = New System.Drawing.Point(385, 411)
        Me.TextBox166.Multiline = True
        Me.TextBox166.Name = "TextBox166"
        Me.TextBox166.Size = New System.Drawing.Size(151, 35)
        Me.TextBox166.TabIndex = 142
        Me.Label217.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label217.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label217.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label217.Location = New System.Drawing.Point(264, 371)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(115, 35)
        Me.Label217.TabIndex = 139
        Me.Label217.Text = "بطول"
        Me.Label217.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox167.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox167.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox167.Location = New System.Drawing.Point(385, 371)
        Me.TextBox167.Multiline = True
        Me.TextBox167.Name = "TextBox167"
        Me.TextBox167.Size = New System.Drawing.Size(151, 35)
        Me.TextBox167.TabIndex = 141
        Me.Label219.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label219.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label219.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label219.Location = New System.Drawing.Point(264, 411)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(115, 35)
        Me.Label219.TabIndex = 140
        Me.Label219.Text = "بطول"
        Me.Label219.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TabItem13.AttachedControl = Me.TabControlPanel13
        Me.TabItem13.Name = "TabItem13"
        Me.TabItem13.Text = "مخطط"
        Me.TabControlPanel7.Controls.Add(Me.Panel1)
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel7.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel7.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel7.Style.GradientAngle = 90
        Me.TabControlPanel7.TabIndex = 5
        Me.TabControlPanel7.TabItem = Me.TabItem7
        Me.TabItem7.AttachedControl = Me.TabControlPanel7
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.Text = "عقار تجاري"
        Me.TabControlPanel10.Controls.Add(Me.TextBox14)
        Me.TabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel10.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel10.Name = "TabControlPanel10"
        Me.TabControlPanel10.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel10.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel10.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel10.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel10.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel10.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel10.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel10.Style.GradientAngle = 90
        Me.TabControlPanel10.TabIndex = 8
        Me.TabControlPanel10.TabItem = Me.TabItem10
        Me.TabItem10.AttachedControl = Me.TabControlPanel10
        Me.TabItem10.Name = "TabItem10"
        Me.TabItem10.Text = "الملاحظات"
        Me.TabControlPanel11.Controls.Add(Me.TextBox24)
        Me.TabControlPanel11.Controls.Add(Me.Label93)
        Me.TabControlPanel11.Controls.Add(Me.TextBox25)
        Me.TabControlPanel11.Controls.Add(Me.Label137)
        Me.TabControlPanel11.Controls.Add(Me.TextBox26)
        Me.TabControlPanel11.Controls.Add(Me.TextBox78)
        Me.TabControlPanel11.Controls.Add(Me.TextBox28)
        Me.TabControlPanel11.Controls.Add(Me.Label105)
        Me.TabControlPanel11.Controls.Add(Me.Label106)
        Me.TabControlPanel11.Controls.Add(Me.TextBox77)
        Me.TabControlPanel11.Controls.Add(Me.Label101)
        Me.TabControlPanel11.Controls.Add(Me.Label104)
        Me.TabControlPanel11.Controls.Add(Me.Label100)
        Me.TabControlPanel11.Controls.Add(Me.TextBox76)
        Me.TabControlPanel11.Controls.Add(Me.Label99)
        Me.TabControlPanel11.Controls.Add(Me.Label103)
        Me.TabControlPanel11.Controls.Add(Me.Label98)
        Me.TabControlPanel11.Controls.Add(Me.TextBox75)
        Me.TabControlPanel11.Controls.Add(Me.Label97)
        Me.TabControlPanel11.Controls.Add(Me.Label102)
        Me.TabControlPanel11.Controls.Add(Me.Label96)
        Me.TabControlPanel11.Controls.Add(Me.TextBox74)
        Me.TabControlPanel11.Controls.Add(Me.Label95)
        Me.TabControlPanel11.Controls.Add(Me.TextBox5)
        Me.TabControlPanel11.Controls.Add(Me.Label94)
        Me.TabControlPanel11.Controls.Add(Me.TextBox7)
        Me.TabControlPanel11.Controls.Add(Me.TextBox40)
        Me.TabControlPanel11.Controls.Add(Me.TextBox8)
        Me.TabControlPanel11.Controls.Add(Me.TextBox39)
        Me.TabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel11.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel11.Name = "TabControlPanel11"
        Me.TabControlPanel11.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel11.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel11.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel11.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel11.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel11.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel11.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel11.Style.GradientAngle = 90
        Me.TabControlPanel11.TabIndex = 9
        Me.TabControlPanel11.TabItem = Me.TabItem11
        Me.TabItem11.AttachedControl = Me.TabControlPanel11
        Me.TabItem11.Name = "TabItem11"
        Me.TabItem11.Text = "المالك"
        Me.TabControlPanel12.Controls.Add(Me.DataGridView2)
        Me.TabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel12.Location = New System.Drawing.Point(0, 35)
        Me.TabControlPanel12.Name = "TabControlPanel12"
        Me.TabControlPanel12.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel12.Size = New System.Drawing.Size(694, 585)
        Me.TabControlPanel12.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel12.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel12.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel12.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel12.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel12.Style.GradientAngle = 90
        Me.TabControlPanel12.TabIndex = 10
        Me.TabControlPanel12.TabItem = Me.TabItem12
        Me.TabItem12.AttachedControl = Me.TabControlPanel12
        Me.TabItem12.Name = "TabItem12"
        Me.TabItem12.Text = "الآجارات"
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(427, 47)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(54, 23)
        Me.RadioButton4.TabIndex = 115
        Me.RadioButton4.Text = "يومي"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton9.Location = New System.Drawing.Point(291, 46)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(70, 23)
        Me.RadioButton9.TabIndex = 116
        Me.RadioButton9.Text = "اسبوعي"
        Me.RadioButton9.UseVisualStyleBackColor = True
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton10.Location = New System.Drawing.Point(164, 46)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(61, 23)
        Me.RadioButton10.TabIndex = 117
        Me.RadioButton10.Text = "شهري"
        Me.RadioButton10.UseVisualStyleBackColor = True
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Checked = True
        Me.RadioButton11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton11.Location = New System.Drawing.Point(40, 47)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(58, 23)
        Me.RadioButton11.TabIndex = 118
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "سنوي"
        Me.RadioButton11.UseVisualStyleBackColor = True
        Me.ColumnHeader7.Text = "بدل الايجار"
        Me.ColumnHeader7.Width = 90
        Me.DataGridViewTextBoxColumn1.HeaderText = "اسم المستأجر"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 120
        Me.DataGridViewTextBoxColumn2.HeaderText = "الجنسية"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 90
        Me.DataGridViewTextBoxColumn3.HeaderText = "الإسم"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 120
        Me.DataGridViewTextBoxColumn4.HeaderText = "رقم العقد"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 80
        Me.DataGridViewTextBoxColumn5.HeaderText = "من تاريخ"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 95
        Me.DataGridViewTextBoxColumn6.HeaderText = "إلى تاريخ"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 95
        Me.DataGridViewTextBoxColumn7.HeaderText = "قيمة العقد"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 90
        Me.DataGridViewTextBoxColumn8.HeaderText = "التأمين"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 90
        Me.DataGridViewTextBoxColumn9.HeaderText = "هاتف المنزل"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn10.HeaderText = "هاتف الجوال"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 90
        Me.Column7.HeaderText = "رقم العقد"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 78
        Me.Column1.HeaderText = "اسم المستأجر"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 130
        Me.Column2.HeaderText = "الجنسية"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 85
        Me.Column17.HeaderText = "الهاتف"
        Me.Column17.Name = "Column17"
        Me.Column3.HeaderText = "تاريخ العقد"
        Me.Column3.Name = "Column3"
        Me.Column9.HeaderText = "من تاريخ"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 95
        Me.Column11.HeaderText = "إلى تاريخ"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 95
        Me.Column14.HeaderText = "قيمة العقد"
        Me.Column14.Name = "Column14"
        Me.Column14.Width = 90
        Me.Column4.HeaderText = "الدفعة"
        Me.Column4.Name = "Column4"
        Me.Column15.HeaderText = "الباقي"
        Me.Column15.Name = "Column15"
        Me.Column15.Width = 90
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(1044, 692)
        Me.Controls.Add(Me.TabControl3)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.GroupBox23)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form88"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "معرض العقارات"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.tabControlPanel2.ResumeLayout(False)
        Me.tabControlPanel2.PerformLayout()
        Me.tabControlPanel1.ResumeLayout(False)
        Me.tabControlPanel1.PerformLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        CType(Me.TabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl3.ResumeLayout(False)
        Me.TabControlPanel4.ResumeLayout(False)
        Me.TabControlPanel4.PerformLayout()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.TabControlPanel5.ResumeLayout(False)
        Me.TabControlPanel6.ResumeLayout(False)
        Me.TabControlPanel14.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabControlPanel8.ResumeLayout(False)
        Me.TabControlPanel9.ResumeLayout(False)
        Me.TabControlPanel9.PerformLayout()
        Me.TabControlPanel13.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabControlPanel7.ResumeLayout(False)
        Me.TabControlPanel10.ResumeLayout(False)
        Me.TabControlPanel10.PerformLayout()
        Me.TabControlPanel11.ResumeLayout(False)
        Me.TabControlPanel11.PerformLayout()
        Me.TabControlPanel12.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
