Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripButton2.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton3, "ToolStripButton3")
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton15, "ToolStripButton15")
        Me.ToolStripButton15.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton4, "ToolStripButton4")
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton19, "ToolStripButton19")
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripButton13.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        resources.ApplyResources(Me.ToolStripButton13, "ToolStripButton13")
        Me.ToolStripButton13.DoubleClickEnabled = True
        Me.ToolStripButton13.Name = "ToolStripButton13"
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Label111)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.Name = "Label111"
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox1.Controls.Add(Me.Button16)
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.GroupBox1.Controls.Add(Me.Button17)
        Me.GroupBox1.Controls.Add(Me.Label224)
        Me.GroupBox1.Controls.Add(Me.GroupBox16)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        resources.ApplyResources(Me.Button16, "Button16")
        Me.Button16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button16.Name = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Name = "ComboBox4"
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button17.Name = "Button17"
        Me.Button17.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label224, "Label224")
        Me.Label224.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label224.Name = "Label224"
        Me.GroupBox16.Controls.Add(Me.TextBox2)
        Me.GroupBox16.Controls.Add(Me.Label225)
        Me.GroupBox16.Controls.Add(Me.Label226)
        Me.GroupBox16.Controls.Add(Me.CheckBox1)
        Me.GroupBox16.Controls.Add(Me.ComboBox10)
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.ForeColor = System.Drawing.Color.Red
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabStop = False
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox2.Name = "TextBox2"
        resources.ApplyResources(Me.Label225, "Label225")
        Me.Label225.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label225.Name = "Label225"
        resources.ApplyResources(Me.Label226, "Label226")
        Me.Label226.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label226.Name = "Label226"
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.ComboBox10.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox10, "ComboBox10")
        Me.ComboBox10.Name = "ComboBox10"
        resources.ApplyResources(Me.Panel21, "Panel21")
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.Panel14)
        Me.Panel21.Controls.Add(Me.Label215)
        Me.Panel21.Controls.Add(Me.Label161)
        Me.Panel21.Controls.Add(Me.PictureBox4)
        Me.Panel21.Name = "Panel21"
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.BackColor = System.Drawing.Color.Ivory
        Me.Panel14.Controls.Add(Me.Panel13)
        Me.Panel14.Controls.Add(Me.DataGridView1)
        Me.Panel14.Controls.Add(Me.Label116)
        Me.Panel14.Controls.Add(Me.GroupBox4)
        Me.Panel14.Controls.Add(Me.GroupBox14)
        Me.Panel14.Controls.Add(Me.Panel1)
        Me.Panel14.Controls.Add(Me.Panel19)
        Me.Panel14.Name = "Panel14"
        Me.Panel13.Controls.Add(Me.ComboBox11)
        Me.Panel13.Controls.Add(Me.PictureBox7)
        Me.Panel13.Controls.Add(Me.PictureBox6)
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox11, "ComboBox11")
        Me.ComboBox11.Name = "ComboBox11"
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column6, Me.Column5})
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        resources.ApplyResources(Me.Label116, "Label116")
        Me.Label116.BackColor = System.Drawing.Color.Ivory
        Me.Label116.ForeColor = System.Drawing.Color.Navy
        Me.Label116.Name = "Label116"
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.TextBox9)
        Me.GroupBox4.Controls.Add(Me.TextBox10)
        Me.GroupBox4.Controls.Add(Me.Label78)
        Me.GroupBox4.Controls.Add(Me.Label79)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        Me.Button9.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button8.ForeColor = System.Drawing.Color.DarkGreen
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Name = "Label78"
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Name = "Label79"
        resources.ApplyResources(Me.GroupBox14, "GroupBox14")
        Me.GroupBox14.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox14.Controls.Add(Me.Button22)
        Me.GroupBox14.Controls.Add(Me.Button21)
        Me.GroupBox14.Controls.Add(Me.Label12)
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.TabStop = False
        resources.ApplyResources(Me.Button22, "Button22")
        Me.Button22.ForeColor = System.Drawing.Color.Red
        Me.Button22.Name = "Button22"
        Me.Button22.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Button21, "Button21")
        Me.Button21.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button21.Name = "Button21"
        Me.Button21.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Name = "Label12"
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Ivory
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.ForeColor = System.Drawing.Color.Ivory
        Me.Panel1.Name = "Panel1"
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Ivory
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Name = "Label19"
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Ivory
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Name = "Label2"
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Ivory
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Name = "Label17"
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Ivory
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Name = "Label18"
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Ivory
        Me.Label20.Name = "Label20"
        resources.ApplyResources(Me.Panel19, "Panel19")
        Me.Panel19.BackColor = System.Drawing.Color.Ivory
        Me.Panel19.Controls.Add(Me.Label21)
        Me.Panel19.Controls.Add(Me.Label185)
        Me.Panel19.Name = "Panel19"
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Ivory
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Name = "Label21"
        resources.ApplyResources(Me.Label185, "Label185")
        Me.Label185.BackColor = System.Drawing.Color.Ivory
        Me.Label185.Name = "Label185"
        resources.ApplyResources(Me.Label215, "Label215")
        Me.Label215.BackColor = System.Drawing.Color.Transparent
        Me.Label215.ForeColor = System.Drawing.Color.Navy
        Me.Label215.Name = "Label215"
        resources.ApplyResources(Me.Label161, "Label161")
        Me.Label161.BackColor = System.Drawing.Color.Transparent
        Me.Label161.ForeColor = System.Drawing.Color.Red
        Me.Label161.Name = "Label161"
        Me.PictureBox4.BackColor = System.Drawing.Color.DarkBlue
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        resources.ApplyResources(Me.Panel22, "Panel22")
        Me.Panel22.BackColor = System.Drawing.Color.Snow
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.Button14)
        Me.Panel22.Controls.Add(Me.TabControl1)
        Me.Panel22.Controls.Add(Me.MonthCalendar1)
        Me.Panel22.Controls.Add(Me.Panel18)
        Me.Panel22.Controls.Add(Me.Button11)
        Me.Panel22.Controls.Add(Me.Panel5)
        Me.Panel22.Controls.Add(Me.Panel11)
        Me.Panel22.Controls.Add(Me.Panel20)
        Me.Panel22.Controls.Add(Me.Panel9)
        Me.Panel22.Controls.Add(Me.Panel10)
        Me.Panel22.Controls.Add(Me.Panel2)
        Me.Panel22.Controls.Add(Me.Panel3)
        Me.Panel22.Controls.Add(Me.Panel6)
        Me.Panel22.Controls.Add(Me.Panel7)
        Me.Panel22.Controls.Add(Me.Panel4)
        Me.Panel22.Name = "Panel22"
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.Name = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Panel18, "Panel18")
        Me.Panel18.BackColor = System.Drawing.Color.Snow
        Me.Panel18.Controls.Add(Me.Label102)
        Me.Panel18.Controls.Add(Me.Label186)
        Me.Panel18.Controls.Add(Me.Label101)
        Me.Panel18.Name = "Panel18"
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.BackColor = System.Drawing.Color.Snow
        Me.Label102.ForeColor = System.Drawing.Color.Red
        Me.Label102.Name = "Label102"
        resources.ApplyResources(Me.Label186, "Label186")
        Me.Label186.BackColor = System.Drawing.Color.Snow
        Me.Label186.ForeColor = System.Drawing.Color.Red
        Me.Label186.Name = "Label186"
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.BackColor = System.Drawing.Color.Snow
        Me.Label101.ForeColor = System.Drawing.Color.Red
        Me.Label101.Name = "Label101"
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.Name = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.BackColor = System.Drawing.Color.Snow
        Me.Panel5.Controls.Add(Me.Label104)
        Me.Panel5.Controls.Add(Me.Label114)
        Me.Panel5.Controls.Add(Me.Label115)
        Me.Panel5.Name = "Panel5"
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.BackColor = System.Drawing.Color.Ivory
        Me.Label104.Name = "Label104"
        resources.ApplyResources(Me.Label114, "Label114")
        Me.Label114.BackColor = System.Drawing.Color.Ivory
        Me.Label114.Name = "Label114"
        resources.ApplyResources(Me.Label115, "Label115")
        Me.Label115.BackColor = System.Drawing.Color.Snow
        Me.Label115.ForeColor = System.Drawing.Color.Crimson
        Me.Label115.Name = "Label115"
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.BackColor = System.Drawing.Color.Snow
        Me.Panel11.Controls.Add(Me.Label34)
        Me.Panel11.Controls.Add(Me.Label214)
        Me.Panel11.Controls.Add(Me.Label50)
        Me.Panel11.Controls.Add(Me.Label56)
        Me.Panel11.Controls.Add(Me.Label58)
        Me.Panel11.Controls.Add(Me.Label57)
        Me.Panel11.Name = "Panel11"
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.Snow
        Me.Label34.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label34.Name = "Label34"
        resources.ApplyResources(Me.Label214, "Label214")
        Me.Label214.BackColor = System.Drawing.Color.Snow
        Me.Label214.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label214.ForeColor = System.Drawing.Color.Navy
        Me.Label214.Name = "Label214"
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.BackColor = System.Drawing.Color.Snow
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label50.ForeColor = System.Drawing.Color.Navy
        Me.Label50.Name = "Label50"
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.BackColor = System.Drawing.Color.Snow
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label56.ForeColor = System.Drawing.Color.Navy
        Me.Label56.Name = "Label56"
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.BackColor = System.Drawing.Color.Snow
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label58.ForeColor = System.Drawing.Color.Navy
        Me.Label58.Name = "Label58"
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.BackColor = System.Drawing.Color.Snow
        Me.Label57.Name = "Label57"
        resources.ApplyResources(Me.Panel20, "Panel20")
        Me.Panel20.BackColor = System.Drawing.Color.Snow
        Me.Panel20.Controls.Add(Me.Label191)
        Me.Panel20.Controls.Add(Me.Label192)
        Me.Panel20.Controls.Add(Me.Label190)
        Me.Panel20.Controls.Add(Me.Label188)
        Me.Panel20.Controls.Add(Me.Label187)
        Me.Panel20.Controls.Add(Me.DataGrid3)
        Me.Panel20.Name = "Panel20"
        resources.ApplyResources(Me.Label191, "Label191")
        Me.Label191.BackColor = System.Drawing.Color.Snow
        Me.Label191.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label191.Name = "Label191"
        resources.ApplyResources(Me.Label192, "Label192")
        Me.Label192.BackColor = System.Drawing.Color.Snow
        Me.Label192.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label192.Name = "Label192"
        Me.Label190.BackColor = System.Drawing.Color.Snow
        Me.Label190.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Label190, "Label190")
        Me.Label190.Name = "Label190"
        Me.Label188.BackColor = System.Drawing.Color.Snow
        Me.Label188.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Label188, "Label188")
        Me.Label188.Name = "Label188"
        resources.ApplyResources(Me.Label187, "Label187")
        Me.Label187.BackColor = System.Drawing.Color.Snow
        Me.Label187.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label187.Name = "Label187"
        resources.ApplyResources(Me.DataGrid3, "DataGrid3")
        Me.DataGrid3.BackColor = System.Drawing.Color.Snow
        Me.DataGrid3.BackgroundColor = System.Drawing.Color.Snow
        Me.DataGrid3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid3.CaptionVisible = False
        Me.DataGrid3.DataMember = ""
        Me.DataGrid3.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DataGrid3.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ParentRowsVisible = False
        Me.DataGrid3.PreferredRowHeight = 10
        Me.DataGrid3.ReadOnly = True
        Me.DataGrid3.RowHeadersVisible = False
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.BackColor = System.Drawing.Color.Snow
        Me.Panel9.Controls.Add(Me.Label37)
        Me.Panel9.Controls.Add(Me.Label197)
        Me.Panel9.Controls.Add(Me.Label54)
        Me.Panel9.Controls.Add(Me.Label52)
        Me.Panel9.Controls.Add(Me.Label137)
        Me.Panel9.Controls.Add(Me.Label51)
        Me.Panel9.Controls.Add(Me.Label53)
        Me.Panel9.Controls.Add(Me.Label69)
        Me.Panel9.Controls.Add(Me.Label61)
        Me.Panel9.Controls.Add(Me.Label60)
        Me.Panel9.Controls.Add(Me.Label72)
        Me.Panel9.Controls.Add(Me.Label36)
        Me.Panel9.Controls.Add(Me.Label55)
        Me.Panel9.Name = "Panel9"
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.Snow
        Me.Label37.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label37.Name = "Label37"
        resources.ApplyResources(Me.Label197, "Label197")
        Me.Label197.BackColor = System.Drawing.Color.Snow
        Me.Label197.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label197.ForeColor = System.Drawing.Color.Navy
        Me.Label197.Name = "Label197"
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.BackColor = System.Drawing.Color.Snow
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label54.ForeColor = System.Drawing.Color.Navy
        Me.Label54.Name = "Label54"
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.BackColor = System.Drawing.Color.Snow
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label52.ForeColor = System.Drawing.Color.Navy
        Me.Label52.Name = "Label52"
        resources.ApplyResources(Me.Label137, "Label137")
        Me.Label137.BackColor = System.Drawing.Color.Snow
        Me.Label137.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label137.ForeColor = System.Drawing.Color.Navy
        Me.Label137.Name = "Label137"
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.BackColor = System.Drawing.Color.Snow
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label51.ForeColor = System.Drawing.Color.Navy
        Me.Label51.Name = "Label51"
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.BackColor = System.Drawing.Color.Snow
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label53.ForeColor = System.Drawing.Color.Navy
        Me.Label53.Name = "Label53"
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.BackColor = System.Drawing.Color.Snow
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label69.ForeColor = System.Drawing.Color.Navy
        Me.Label69.Name = "Label69"
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.BackColor = System.Drawing.Color.Snow
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label61.ForeColor = System.Drawing.Color.Navy
        Me.Label61.Name = "Label61"
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.BackColor = System.Drawing.Color.Snow
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label60.ForeColor = System.Drawing.Color.Navy
        Me.Label60.Name = "Label60"
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.BackColor = System.Drawing.Color.Snow
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label72.ForeColor = System.Drawing.Color.Navy
        Me.Label72.Name = "Label72"
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.BackColor = System.Drawing.Color.Snow
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Name = "Label36"
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.BackColor = System.Drawing.Color.Snow
        Me.Label55.Name = "Label55"
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.BackColor = System.Drawing.Color.Snow
        Me.Panel10.Controls.Add(Me.Label14)
        Me.Panel10.Controls.Add(Me.Label35)
        Me.Panel10.Controls.Add(Me.Label67)
        Me.Panel10.Controls.Add(Me.Label64)
        Me.Panel10.Controls.Add(Me.Label62)
        Me.Panel10.Controls.Add(Me.Label138)
        Me.Panel10.Controls.Add(Me.Label166)
        Me.Panel10.Controls.Add(Me.Label71)
        Me.Panel10.Controls.Add(Me.Label66)
        Me.Panel10.Controls.Add(Me.Label65)
        Me.Panel10.Controls.Add(Me.Label70)
        Me.Panel10.Controls.Add(Me.Label63)
        Me.Panel10.Controls.Add(Me.Label139)
        Me.Panel10.Controls.Add(Me.Label216)
        Me.Panel10.Controls.Add(Me.Label68)
        Me.Panel10.Name = "Panel10"
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Snow
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Name = "Label14"
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.BackColor = System.Drawing.Color.Snow
        Me.Label35.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label35.Name = "Label35"
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.BackColor = System.Drawing.Color.Snow
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label67.ForeColor = System.Drawing.Color.Navy
        Me.Label67.Name = "Label67"
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.BackColor = System.Drawing.Color.Snow
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label64.ForeColor = System.Drawing.Color.Navy
        Me.Label64.Name = "Label64"
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.BackColor = System.Drawing.Color.Snow
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label62.ForeColor = System.Drawing.Color.Navy
        Me.Label62.Name = "Label62"
        resources.ApplyResources(Me.Label138, "Label138")
        Me.Label138.BackColor = System.Drawing.Color.Snow
        Me.Label138.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label138.ForeColor = System.Drawing.Color.Navy
        Me.Label138.Name = "Label138"
        resources.ApplyResources(Me.Label166, "Label166")
        Me.Label166.BackColor = System.Drawing.Color.Snow
        Me.Label166.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label166.ForeColor = System.Drawing.Color.Navy
        Me.Label166.Name = "Label166"
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.BackColor = System.Drawing.Color.Snow
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label71.ForeColor = System.Drawing.Color.Navy
        Me.Label71.Name = "Label71"
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.BackColor = System.Drawing.Color.Snow
        Me.Label66.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label66.ForeColor = System.Drawing.Color.Navy
        Me.Label66.Name = "Label66"
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.BackColor = System.Drawing.Color.Snow
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label65.ForeColor = System.Drawing.Color.Navy
        Me.Label65.Name = "Label65"
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.BackColor = System.Drawing.Color.Snow
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label70.ForeColor = System.Drawing.Color.Navy
        Me.Label70.Name = "Label70"
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.BackColor = System.Drawing.Color.Snow
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label63.ForeColor = System.Drawing.Color.Navy
        Me.Label63.Name = "Label63"
        resources.ApplyResources(Me.Label139, "Label139")
        Me.Label139.BackColor = System.Drawing.Color.Snow
        Me.Label139.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label139.ForeColor = System.Drawing.Color.Navy
        Me.Label139.Name = "Label139"
        resources.ApplyResources(Me.Label216, "Label216")
        Me.Label216.BackColor = System.Drawing.Color.Snow
        Me.Label216.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label216.ForeColor = System.Drawing.Color.Navy
        Me.Label216.Name = "Label216"
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.BackColor = System.Drawing.Color.Snow
        Me.Label68.Name = "Label68"
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.Snow
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label95)
        Me.Panel2.Controls.Add(Me.Label94)
        Me.Panel2.Controls.Add(Me.Label86)
        Me.Panel2.Controls.Add(Me.Label93)
        Me.Panel2.Controls.Add(Me.Label87)
        Me.Panel2.Controls.Add(Me.Label89)
        Me.Panel2.Controls.Add(Me.Label91)
        Me.Panel2.Controls.Add(Me.Label92)
        Me.Panel2.Controls.Add(Me.Label90)
        Me.Panel2.Controls.Add(Me.Label88)
        Me.Panel2.Controls.Add(Me.Label100)
        Me.Panel2.Controls.Add(Me.Label99)
        Me.Panel2.Controls.Add(Me.Label98)
        Me.Panel2.Controls.Add(Me.Label97)
        Me.Panel2.Controls.Add(Me.Label96)
        Me.Panel2.Controls.Add(Me.Label162)
        Me.Panel2.Name = "Panel2"
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Snow
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Name = "Label15"
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Snow
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Name = "Label16"
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.BackColor = System.Drawing.Color.Snow
        Me.Label95.ForeColor = System.Drawing.Color.Navy
        Me.Label95.Name = "Label95"
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.BackColor = System.Drawing.Color.Snow
        Me.Label94.ForeColor = System.Drawing.Color.Navy
        Me.Label94.Name = "Label94"
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.BackColor = System.Drawing.Color.Snow
        Me.Label86.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label86.Name = "Label86"
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.BackColor = System.Drawing.Color.Snow
        Me.Label93.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label93.ForeColor = System.Drawing.Color.Navy
        Me.Label93.Name = "Label93"
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.BackColor = System.Drawing.Color.Snow
        Me.Label87.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label87.ForeColor = System.Drawing.Color.Navy
        Me.Label87.Name = "Label87"
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.BackColor = System.Drawing.Color.Snow
        Me.Label89.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label89.ForeColor = System.Drawing.Color.Navy
        Me.Label89.Name = "Label89"
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.BackColor = System.Drawing.Color.Snow
        Me.Label91.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label91.ForeColor = System.Drawing.Color.Navy
        Me.Label91.Name = "Label91"
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.BackColor = System.Drawing.Color.Snow
        Me.Label92.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label92.ForeColor = System.Drawing.Color.Navy
        Me.Label92.Name = "Label92"
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.BackColor = System.Drawing.Color.Snow
        Me.Label90.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label90.ForeColor = System.Drawing.Color.Navy
        Me.Label90.Name = "Label90"
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.BackColor = System.Drawing.Color.Snow
        Me.Label88.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label88.ForeColor = System.Drawing.Color.Navy
        Me.Label88.Name = "Label88"
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.BackColor = System.Drawing.Color.Snow
        Me.Label100.ForeColor = System.Drawing.Color.Navy
        Me.Label100.Name = "Label100"
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.BackColor = System.Drawing.Color.Snow
        Me.Label99.ForeColor = System.Drawing.Color.Navy
        Me.Label99.Name = "Label99"
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.BackColor = System.Drawing.Color.Snow
        Me.Label98.ForeColor = System.Drawing.Color.Navy
        Me.Label98.Name = "Label98"
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.BackColor = System.Drawing.Color.Snow
        Me.Label97.ForeColor = System.Drawing.Color.Navy
        Me.Label97.Name = "Label97"
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.BackColor = System.Drawing.Color.Snow
        Me.Label96.ForeColor = System.Drawing.Color.Navy
        Me.Label96.Name = "Label96"
        resources.ApplyResources(Me.Label162, "Label162")
        Me.Label162.BackColor = System.Drawing.Color.Snow
        Me.Label162.Name = "Label162"
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackColor = System.Drawing.Color.Ivory
        Me.Panel3.Controls.Add(Me.PictureBox5)
        Me.Panel3.Name = "Panel3"
        Me.PictureBox5.BackColor = System.Drawing.Color.Ivory
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.BackColor = System.Drawing.Color.Snow
        Me.Panel6.Controls.Add(Me.Label40)
        Me.Panel6.Controls.Add(Me.Label39)
        Me.Panel6.Controls.Add(Me.Label42)
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.Label129)
        Me.Panel6.Controls.Add(Me.Label199)
        Me.Panel6.Controls.Add(Me.Label133)
        Me.Panel6.Controls.Add(Me.Label38)
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Name = "Panel6"
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.Color.Snow
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Name = "Label40"
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.Snow
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Name = "Label39"
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.BackColor = System.Drawing.Color.Snow
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Name = "Label42"
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.BackColor = System.Drawing.Color.Snow
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Name = "Label41"
        resources.ApplyResources(Me.Label129, "Label129")
        Me.Label129.BackColor = System.Drawing.Color.Snow
        Me.Label129.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label129.ForeColor = System.Drawing.Color.Navy
        Me.Label129.Name = "Label129"
        resources.ApplyResources(Me.Label199, "Label199")
        Me.Label199.BackColor = System.Drawing.Color.Snow
        Me.Label199.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label199.ForeColor = System.Drawing.Color.Navy
        Me.Label199.Name = "Label199"
        resources.ApplyResources(Me.Label133, "Label133")
        Me.Label133.BackColor = System.Drawing.Color.Snow
        Me.Label133.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label133.ForeColor = System.Drawing.Color.Navy
        Me.Label133.Name = "Label133"
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.Color.Snow
        Me.Label38.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label38.Name = "Label38"
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.BackColor = System.Drawing.Color.Snow
        Me.Label43.Name = "Label43"
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.BackColor = System.Drawing.Color.Snow
        Me.Panel7.Controls.Add(Me.Label167)
        Me.Panel7.Controls.Add(Me.Label24)
        Me.Panel7.Controls.Add(Me.Label222)
        Me.Panel7.Controls.Add(Me.Label81)
        Me.Panel7.Controls.Add(Me.Label108)
        Me.Panel7.Controls.Add(Me.Label107)
        Me.Panel7.Controls.Add(Me.Label106)
        Me.Panel7.Controls.Add(Me.Label105)
        Me.Panel7.Controls.Add(Me.Label84)
        Me.Panel7.Controls.Add(Me.Label195)
        Me.Panel7.Controls.Add(Me.Label217)
        Me.Panel7.Controls.Add(Me.Label109)
        Me.Panel7.Name = "Panel7"
        resources.ApplyResources(Me.Label167, "Label167")
        Me.Label167.BackColor = System.Drawing.Color.Snow
        Me.Label167.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label167.ForeColor = System.Drawing.Color.Navy
        Me.Label167.Name = "Label167"
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Snow
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Name = "Label24"
        resources.ApplyResources(Me.Label222, "Label222")
        Me.Label222.BackColor = System.Drawing.Color.Snow
        Me.Label222.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label222.ForeColor = System.Drawing.Color.Navy
        Me.Label222.Name = "Label222"
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.BackColor = System.Drawing.Color.Snow
        Me.Label81.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label81.Name = "Label81"
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.BackColor = System.Drawing.Color.Snow
        Me.Label108.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label108.ForeColor = System.Drawing.Color.Navy
        Me.Label108.Name = "Label108"
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.BackColor = System.Drawing.Color.Snow
        Me.Label107.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label107.ForeColor = System.Drawing.Color.Navy
        Me.Label107.Name = "Label107"
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.BackColor = System.Drawing.Color.Snow
        Me.Label106.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label106.ForeColor = System.Drawing.Color.Navy
        Me.Label106.Name = "Label106"
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.BackColor = System.Drawing.Color.Snow
        Me.Label105.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label105.ForeColor = System.Drawing.Color.Navy
        Me.Label105.Name = "Label105"
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.BackColor = System.Drawing.Color.Snow
        Me.Label84.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label84.ForeColor = System.Drawing.Color.Navy
        Me.Label84.Name = "Label84"
        resources.ApplyResources(Me.Label195, "Label195")
        Me.Label195.BackColor = System.Drawing.Color.Snow
        Me.Label195.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label195.ForeColor = System.Drawing.Color.Navy
        Me.Label195.Name = "Label195"
        resources.ApplyResources(Me.Label217, "Label217")
        Me.Label217.BackColor = System.Drawing.Color.Snow
        Me.Label217.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label217.ForeColor = System.Drawing.Color.Navy
        Me.Label217.Name = "Label217"
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.BackColor = System.Drawing.Color.Snow
        Me.Label109.Name = "Label109"
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackColor = System.Drawing.Color.Snow
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.Label59)
        Me.Panel4.Controls.Add(Me.Label44)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Name = "Panel4"
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.BackColor = System.Drawing.Color.Snow
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Name = "Label47"
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.BackColor = System.Drawing.Color.Snow
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Name = "Label46"
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.BackColor = System.Drawing.Color.Snow
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Name = "Label45"
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.BackColor = System.Drawing.Color.Snow
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label59.ForeColor = System.Drawing.Color.Navy
        Me.Label59.Name = "Label59"
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.BackColor = System.Drawing.Color.Snow
        Me.Label44.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label44.Name = "Label44"
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BackColor = System.Drawing.Color.Snow
        Me.Label49.Name = "Label49"
        resources.ApplyResources(Me.ToolStrip3, "ToolStrip3")
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton17, Me.ToolStripButton16, Me.ToolStripLabel2, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton11, Me.ToolStripButton10, Me.ToolStripButton9, Me.ToolStripButton8, Me.ToolStripButton12, Me.ToolStripButton14, Me.ToolStripButton18})
        Me.ToolStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip3.Name = "ToolStrip3"
        resources.ApplyResources(Me.ToolStripButton17, "ToolStripButton17")
        Me.ToolStripButton17.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton16, "ToolStripButton16")
        Me.ToolStripButton16.ForeColor = System.Drawing.Color.Red
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        resources.ApplyResources(Me.ToolStripButton5, "ToolStripButton5")
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton6, "ToolStripButton6")
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton7, "ToolStripButton7")
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton11, "ToolStripButton11")
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton10, "ToolStripButton10")
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton9, "ToolStripButton9")
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton8, "ToolStripButton8")
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton12, "ToolStripButton12")
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton14, "ToolStripButton14")
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        resources.ApplyResources(Me.ToolStripButton18, "ToolStripButton18")
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem100, Me.MenuItem107})
        Me.MenuItem100.Index = 0
        Me.MenuItem100.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem101, Me.MenuItem102, Me.MenuItem103, Me.MenuItem104, Me.MenuItem105, Me.MenuItem106})
        resources.ApplyResources(Me.MenuItem100, "MenuItem100")
        Me.MenuItem101.Index = 0
        resources.ApplyResources(Me.MenuItem101, "MenuItem101")
        Me.MenuItem102.Index = 1
        resources.ApplyResources(Me.MenuItem102, "MenuItem102")
        Me.MenuItem103.Index = 2
        resources.ApplyResources(Me.MenuItem103, "MenuItem103")
        Me.MenuItem104.Index = 3
        resources.ApplyResources(Me.MenuItem104, "MenuItem104")
        Me.MenuItem105.Index = 4
        resources.ApplyResources(Me.MenuItem105, "MenuItem105")
        Me.MenuItem106.Index = 5
        resources.ApplyResources(Me.MenuItem106, "MenuItem106")
        Me.MenuItem107.Index = 1
        resources.ApplyResources(Me.MenuItem107, "MenuItem107")
        Me.NotifyIcon1.ContextMenu = Me.ContextMenu1
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        Me.SaveFileDialog1.DereferenceLinks = False
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label73.Name = "Label73"
        Me.ToolTip1.SetToolTip(Me.Label73, resources.GetString("Label73.ToolTip"))
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.ToolTip1.SetToolTip(Me.TextBox3, resources.GetString("TextBox3.ToolTip"))
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label48.Name = "Label48"
        Me.ToolTip1.SetToolTip(Me.Label48, resources.GetString("Label48.ToolTip"))
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.ToolTip1.SetToolTip(Me.TextBox8, resources.GetString("TextBox8.ToolTip"))
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label30.Name = "Label30"
        Me.ToolTip1.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label74.Name = "Label74"
        Me.ToolTip1.SetToolTip(Me.Label74, resources.GetString("Label74.ToolTip"))
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label76.Name = "Label76"
        Me.ToolTip1.SetToolTip(Me.Label76, resources.GetString("Label76.ToolTip"))
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.ForeColor = System.Drawing.Color.Red
        Me.Label103.Name = "Label103"
        Me.ToolTip1.SetToolTip(Me.Label103, resources.GetString("Label103.ToolTip"))
        Me.TextBox20.BackColor = System.Drawing.Color.White
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.Name = "TextBox20"
        Me.ToolTip1.SetToolTip(Me.TextBox20, resources.GetString("TextBox20.ToolTip"))
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, resources.GetString("PictureBox3.ToolTip"))
        Me.Label122.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Label122, "Label122")
        Me.Label122.Name = "Label122"
        Me.ToolTip1.SetToolTip(Me.Label122, resources.GetString("Label122.ToolTip"))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel11, Me.ToolStripStatusLabel10, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel16, Me.ToolStripStatusLabel12, Me.ToolStripStatusLabel17, Me.ToolStripStatusLabel14, Me.ToolStripStatusLabel15, Me.ToolStripStatusLabel18, Me.ToolStripStatusLabel13})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        resources.ApplyResources(Me.ToolStripStatusLabel6, "ToolStripStatusLabel6")
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        resources.ApplyResources(Me.ToolStripStatusLabel5, "ToolStripStatusLabel5")
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        resources.ApplyResources(Me.ToolStripStatusLabel7, "ToolStripStatusLabel7")
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        resources.ApplyResources(Me.ToolStripStatusLabel11, "ToolStripStatusLabel11")
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        resources.ApplyResources(Me.ToolStripStatusLabel10, "ToolStripStatusLabel10")
    End Sub

End Class
