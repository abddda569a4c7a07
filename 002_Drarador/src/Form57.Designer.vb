<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form57
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form57))
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.RadioButton35 = New System.Windows.Forms.RadioButton()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.RadioButton29 = New System.Windows.Forms.RadioButton()
        Me.RadioButton28 = New System.Windows.Forms.RadioButton()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.RadioButton33 = New System.Windows.Forms.RadioButton()
        Me.RadioButton34 = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton30 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.Process1 = New System.Diagnostics.Process()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        'RadioButton4
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton4.Location = New System.Drawing.Point(268, 93)
        Me.RadioButton4.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton4.Size = New System.Drawing.Size(136, 22)
        Me.RadioButton4.TabIndex = 183
        Me.RadioButton4.Text = "استيراد دليل الموظفين"
        'RadioButton3
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton3.Location = New System.Drawing.Point(274, 70)
        Me.RadioButton3.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton3.Size = New System.Drawing.Size(130, 22)
        Me.RadioButton3.TabIndex = 182
        Me.RadioButton3.Text = "استيراد دليل العناوين"
        'RadioButton2
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton2.Location = New System.Drawing.Point(284, 47)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton2.Size = New System.Drawing.Size(120, 22)
        Me.RadioButton2.TabIndex = 181
        Me.RadioButton2.Text = "استيراد دليل المواد"
        'RadioButton1
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton1.Location = New System.Drawing.Point(267, 24)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton1.Size = New System.Drawing.Size(137, 22)
        Me.RadioButton1.TabIndex = 180
        Me.RadioButton1.Text = "استيراد دليل الحسابات"
        'ListView1
        Me.ListView1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(463, 126)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.RightToLeftLayout = True
        Me.ListView1.Size = New System.Drawing.Size(618, 384)
        Me.ListView1.TabIndex = 187
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        'ColumnHeader1
        Me.ColumnHeader1.Text = "اسم الملف"
        Me.ColumnHeader1.Width = 175
        'ColumnHeader2
        Me.ColumnHeader2.Text = "اسم الشركة"
        Me.ColumnHeader2.Width = 400
        'ProgressBar1
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 556)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(1099, 10)
        Me.ProgressBar1.TabIndex = 188
        'Button3
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(463, 8)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(620, 36)
        Me.Button3.TabIndex = 189
        Me.Button3.Text = "حدد الملف المصدر للبيانات"
        Me.Button3.UseVisualStyleBackColor = True
        'RadioButton5
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton5.Location = New System.Drawing.Point(230, 155)
        Me.RadioButton5.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton5.Size = New System.Drawing.Size(176, 22)
        Me.RadioButton5.TabIndex = 190
        Me.RadioButton5.Text = "استيراد فواتير بضاعة أول مدة"
        'RadioButton6
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton6.Location = New System.Drawing.Point(263, 176)
        Me.RadioButton6.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton6.Size = New System.Drawing.Size(143, 22)
        Me.RadioButton6.TabIndex = 191
        Me.RadioButton6.Text = "استيراد فواتير مشتريات"
        'RadioButton7
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton7.Location = New System.Drawing.Point(273, 197)
        Me.RadioButton7.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton7.Size = New System.Drawing.Size(133, 22)
        Me.RadioButton7.TabIndex = 192
        Me.RadioButton7.Text = "استيراد فواتير مبيعات"
        'RadioButton8
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton8.Location = New System.Drawing.Point(228, 239)
        Me.RadioButton8.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton8.Size = New System.Drawing.Size(178, 22)
        Me.RadioButton8.TabIndex = 193
        Me.RadioButton8.Text = "استيراد فواتير مرتجع مشتريات"
        'RadioButton9
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton9.Location = New System.Drawing.Point(238, 260)
        Me.RadioButton9.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton9.Size = New System.Drawing.Size(168, 22)
        Me.RadioButton9.TabIndex = 194
        Me.RadioButton9.Text = "استيراد فواتير مرتجع مبيعات"
        'RadioButton10
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton10.Location = New System.Drawing.Point(58, 341)
        Me.RadioButton10.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton10.Size = New System.Drawing.Size(144, 22)
        Me.RadioButton10.TabIndex = 199
        Me.RadioButton10.Text = "استيراد سندات الميزانية"
        'RadioButton11
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton11.Location = New System.Drawing.Point(65, 317)
        Me.RadioButton11.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton11.Size = New System.Drawing.Size(137, 22)
        Me.RadioButton11.TabIndex = 198
        Me.RadioButton11.Text = "استيراد سندات اليومية"
        'RadioButton12
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton12.Location = New System.Drawing.Point(75, 293)
        Me.RadioButton12.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton12.Size = New System.Drawing.Size(127, 22)
        Me.RadioButton12.TabIndex = 197
        Me.RadioButton12.Text = "استيراد سندات الدفع"
        'RadioButton13
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton13.Location = New System.Drawing.Point(67, 269)
        Me.RadioButton13.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton13.Size = New System.Drawing.Size(135, 22)
        Me.RadioButton13.TabIndex = 196
        Me.RadioButton13.Text = "استيراد سندات القبض"
        'RadioButton14
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton14.Location = New System.Drawing.Point(78, 245)
        Me.RadioButton14.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton14.Size = New System.Drawing.Size(124, 22)
        Me.RadioButton14.TabIndex = 195
        Me.RadioButton14.Text = "استيراد سندات القيد"
        'RadioButton15
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton15.Location = New System.Drawing.Point(25, 67)
        Me.RadioButton15.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton15.Size = New System.Drawing.Size(177, 20)
        Me.RadioButton15.TabIndex = 200
        Me.RadioButton15.Text = "استيراد المستخدمين والصلاحيات"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(316, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 18)
        Me.Label1.TabIndex = 201
        Me.Label1.Text = "الآدلة"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(316, 139)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 18)
        Me.Label2.TabIndex = 202
        Me.Label2.Text = "الفواتير"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(104, 199)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 18)
        Me.Label3.TabIndex = 203
        Me.Label3.Text = "السندات"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(84, 47)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 18)
        Me.Label4.TabIndex = 204
        Me.Label4.Text = "الافتراضيات"
        'RadioButton16
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton16.Location = New System.Drawing.Point(277, 281)
        Me.RadioButton16.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton16.Size = New System.Drawing.Size(129, 22)
        Me.RadioButton16.TabIndex = 205
        Me.RadioButton16.Text = "استيراد مناقلة المواد"
        'RadioButton17
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton17.Location = New System.Drawing.Point(42, 94)
        Me.RadioButton17.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton17.Size = New System.Drawing.Size(160, 20)
        Me.RadioButton17.TabIndex = 206
        Me.RadioButton17.Text = "استيراد قوالب الدوت ماتركس"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(142, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 18)
        Me.Label5.TabIndex = 204
        Me.Label5.Text = "حتى"
        'DateTimePicker2
        Me.DateTimePicker2.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker2.Enabled = False
        Me.DateTimePicker2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(9, 23)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DateTimePicker2.RightToLeftLayout = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(125, 26)
        Me.DateTimePicker2.TabIndex = 203
        'DateTimePicker1
        Me.DateTimePicker1.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(175, 23)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DateTimePicker1.RightToLeftLayout = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(125, 26)
        Me.DateTimePicker1.TabIndex = 202
        'RadioButton19
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton19.Location = New System.Drawing.Point(300, 26)
        Me.RadioButton19.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton19.Size = New System.Drawing.Size(106, 22)
        Me.RadioButton19.TabIndex = 201
        Me.RadioButton19.Text = "ضمن الفترة من "
        'RadioButton18
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Checked = True
        Me.RadioButton18.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton18.Location = New System.Drawing.Point(296, 2)
        Me.RadioButton18.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton18.Size = New System.Drawing.Size(110, 22)
        Me.RadioButton18.TabIndex = 200
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "استيراد كل الفترة"
        'PanelEx1
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.RadioButton35)
        Me.PanelEx1.Controls.Add(Me.RadioButton32)
        Me.PanelEx1.Controls.Add(Me.RadioButton29)
        Me.PanelEx1.Controls.Add(Me.RadioButton28)
        Me.PanelEx1.Controls.Add(Me.RadioButton27)
        Me.PanelEx1.Controls.Add(Me.RadioButton26)
        Me.PanelEx1.Controls.Add(Me.RadioButton25)
        Me.PanelEx1.Controls.Add(Me.RadioButton22)
        Me.PanelEx1.Controls.Add(Me.RadioButton21)
        Me.PanelEx1.Controls.Add(Me.RadioButton20)
        Me.PanelEx1.Controls.Add(Me.RadioButton1)
        Me.PanelEx1.Controls.Add(Me.RadioButton2)
        Me.PanelEx1.Controls.Add(Me.RadioButton17)
        Me.PanelEx1.Controls.Add(Me.RadioButton3)
        Me.PanelEx1.Controls.Add(Me.RadioButton16)
        Me.PanelEx1.Controls.Add(Me.RadioButton4)
        Me.PanelEx1.Controls.Add(Me.Label4)
        Me.PanelEx1.Controls.Add(Me.RadioButton5)
        Me.PanelEx1.Controls.Add(Me.Label3)
        Me.PanelEx1.Controls.Add(Me.RadioButton6)
        Me.PanelEx1.Controls.Add(Me.Label2)
        Me.PanelEx1.Controls.Add(Me.RadioButton7)
        Me.PanelEx1.Controls.Add(Me.Label1)
        Me.PanelEx1.Controls.Add(Me.RadioButton8)
        Me.PanelEx1.Controls.Add(Me.RadioButton15)
        Me.PanelEx1.Controls.Add(Me.RadioButton9)
        Me.PanelEx1.Controls.Add(Me.RadioButton10)
        Me.PanelEx1.Controls.Add(Me.RadioButton14)
        Me.PanelEx1.Controls.Add(Me.RadioButton11)
        Me.PanelEx1.Controls.Add(Me.RadioButton13)
        Me.PanelEx1.Controls.Add(Me.RadioButton12)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Location = New System.Drawing.Point(16, 8)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(429, 371)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 208
        'RadioButton35
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton35.Location = New System.Drawing.Point(47, 148)
        Me.RadioButton35.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton35.Size = New System.Drawing.Size(155, 20)
        Me.RadioButton35.TabIndex = 216
        Me.RadioButton35.Text = "استيراد بطاقات مدير العملاء"
        'RadioButton32
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton32.Location = New System.Drawing.Point(71, 23)
        Me.RadioButton32.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton32.Size = New System.Drawing.Size(131, 20)
        Me.RadioButton32.TabIndex = 215
        Me.RadioButton32.Text = "استيراد فواتير التصنيع"
        'RadioButton29
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton29.Location = New System.Drawing.Point(275, 344)
        Me.RadioButton29.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton29.Size = New System.Drawing.Size(131, 22)
        Me.RadioButton29.TabIndex = 214
        Me.RadioButton29.Text = "استيراد فواتير اخراج"
        'RadioButton28
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton28.Location = New System.Drawing.Point(278, 323)
        Me.RadioButton28.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton28.Size = New System.Drawing.Size(128, 22)
        Me.RadioButton28.TabIndex = 213
        Me.RadioButton28.Text = "استيراد فواتير ادخال"
        'RadioButton27
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton27.Location = New System.Drawing.Point(270, 302)
        Me.RadioButton27.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton27.Size = New System.Drawing.Size(136, 22)
        Me.RadioButton27.TabIndex = 212
        Me.RadioButton27.Text = "استيراد فواتير استيراد"
        'RadioButton26
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton26.Location = New System.Drawing.Point(258, 218)
        Me.RadioButton26.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton26.Size = New System.Drawing.Size(148, 22)
        Me.RadioButton26.TabIndex = 211
        Me.RadioButton26.Text = "استيراد فواتير نقاط البيع"
        'RadioButton25
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton25.Location = New System.Drawing.Point(38, 175)
        Me.RadioButton25.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton25.Size = New System.Drawing.Size(164, 20)
        Me.RadioButton25.TabIndex = 210
        Me.RadioButton25.Text = "استيراد فروع واقسام وطاولات"
        'RadioButton22
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton22.Location = New System.Drawing.Point(65, 221)
        Me.RadioButton22.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton22.Size = New System.Drawing.Size(137, 22)
        Me.RadioButton22.TabIndex = 209
        Me.RadioButton22.Text = "استيراد القيد الافتتاحي"
        'RadioButton21
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.RadioButton21.Location = New System.Drawing.Point(66, 121)
        Me.RadioButton21.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton21.Size = New System.Drawing.Size(136, 20)
        Me.RadioButton21.TabIndex = 208
        Me.RadioButton21.Text = "استيراد بطاقات العضوية"
        'RadioButton20
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RadioButton20.Location = New System.Drawing.Point(255, 116)
        Me.RadioButton20.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton20.Size = New System.Drawing.Size(149, 22)
        Me.RadioButton20.TabIndex = 207
        Me.RadioButton20.Text = "استيراد دليل مراكز الكلفة"
        'PanelEx2
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.Panel4)
        Me.PanelEx2.Controls.Add(Me.Panel3)
        Me.PanelEx2.Controls.Add(Me.Panel2)
        Me.PanelEx2.Controls.Add(Me.Panel1)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Location = New System.Drawing.Point(16, 383)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(429, 166)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 209
        'Panel4
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.TextBox2)
        Me.Panel4.Controls.Add(Me.RadioButton33)
        Me.Panel4.Controls.Add(Me.RadioButton34)
        Me.Panel4.Location = New System.Drawing.Point(3, 121)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(423, 47)
        Me.Panel4.TabIndex = 203
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(175, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(124, 18)
        Me.Label12.TabIndex = 236
        Me.Label12.Text = "خاص بسندات القيد فقط"
        'TextBox2
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(8, 1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(84, 25)
        Me.TextBox2.TabIndex = 235
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'RadioButton33
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Checked = True
        Me.RadioButton33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton33.Location = New System.Drawing.Point(323, 3)
        Me.RadioButton33.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton33.Size = New System.Drawing.Size(83, 22)
        Me.RadioButton33.TabIndex = 200
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Text = "استيراد عام"
        'RadioButton34
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton34.Location = New System.Drawing.Point(102, 4)
        Me.RadioButton34.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton34.Size = New System.Drawing.Size(213, 22)
        Me.RadioButton34.TabIndex = 201
        Me.RadioButton34.Text = "استيراد واعادة الترقيم ابتداء من الرقم"
        'Panel3
        Me.Panel3.Controls.Add(Me.ComboBox5)
        Me.Panel3.Controls.Add(Me.RadioButton31)
        Me.Panel3.Controls.Add(Me.RadioButton30)
        Me.Panel3.Location = New System.Drawing.Point(3, 59)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(423, 28)
        Me.Panel3.TabIndex = 206
        'ComboBox5
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Enabled = False
        Me.ComboBox5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBox5.Location = New System.Drawing.Point(3, 1)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox5.Size = New System.Drawing.Size(174, 26)
        Me.ComboBox5.TabIndex = 799
        'RadioButton31
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton31.Location = New System.Drawing.Point(183, 4)
        Me.RadioButton31.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton31.Size = New System.Drawing.Size(93, 22)
        Me.RadioButton31.TabIndex = 202
        Me.RadioButton31.Text = "استيراد الفرع"
        'RadioButton30
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Checked = True
        Me.RadioButton30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton30.Location = New System.Drawing.Point(290, 3)
        Me.RadioButton30.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton30.Size = New System.Drawing.Size(116, 22)
        Me.RadioButton30.TabIndex = 201
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Text = "استيراد كل الفروع"
        'Panel2
        Me.Panel2.Controls.Add(Me.RadioButton18)
        Me.Panel2.Controls.Add(Me.DateTimePicker1)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.RadioButton19)
        Me.Panel2.Controls.Add(Me.DateTimePicker2)
        Me.Panel2.Location = New System.Drawing.Point(3, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(423, 51)
        Me.Panel2.TabIndex = 205
        'Panel1
        Me.Panel1.Controls.Add(Me.RadioButton23)
        Me.Panel1.Controls.Add(Me.RadioButton24)
        Me.Panel1.Location = New System.Drawing.Point(3, 89)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(423, 29)
        Me.Panel1.TabIndex = 202
        'RadioButton23
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Checked = True
        Me.RadioButton23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton23.Location = New System.Drawing.Point(222, 3)
        Me.RadioButton23.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton23.Size = New System.Drawing.Size(184, 22)
        Me.RadioButton23.TabIndex = 200
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Text = "حذف الحالي واستيراد - استبدال"
        'RadioButton24
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RadioButton24.Location = New System.Drawing.Point(55, 4)
        Me.RadioButton24.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton24.Size = New System.Drawing.Size(140, 22)
        Me.RadioButton24.TabIndex = 201
        Me.RadioButton24.Text = "استيراد فقط بدون حذف"
        'ButtonX1
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonX1.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonX1.Location = New System.Drawing.Point(719, 514)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(20, 2, 2, 20)
        Me.ButtonX1.Size = New System.Drawing.Size(169, 37)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 210
        Me.ButtonX1.Text = "استيراد البيانات"
        'Process1
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        'Label6
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(463, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 22)
        Me.Label6.TabIndex = 223
        Me.Label6.Text = "اسم الملف المصدر"
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(463, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 22)
        Me.Label7.TabIndex = 224
        Me.Label7.Text = "اسم الشركة المصدر"
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(578, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(505, 22)
        Me.Label8.TabIndex = 225
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(578, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(505, 22)
        Me.Label9.TabIndex = 226
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(463, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 22)
        Me.Label10.TabIndex = 233
        Me.Label10.Text = "رمز العميل"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TextBox1
        Me.TextBox1.Location = New System.Drawing.Point(578, 99)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(141, 25)
        Me.TextBox1.TabIndex = 234
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label11
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(725, 101)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 22)
        Me.Label11.TabIndex = 235
        'Form57
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(1099, 566)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form57"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "استيراد معلومات ملف"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.PanelEx2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents Button3 As Button
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents RadioButton11 As RadioButton
    Friend WithEvents RadioButton12 As RadioButton
    Friend WithEvents RadioButton13 As RadioButton
    Friend WithEvents RadioButton15 As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents RadioButton16 As RadioButton
    Friend WithEvents RadioButton17 As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents RadioButton35 As RadioButton
    Friend WithEvents RadioButton32 As RadioButton
    Friend WithEvents RadioButton29 As RadioButton
    Friend WithEvents RadioButton28 As RadioButton
    Friend WithEvents RadioButton27 As RadioButton
    Friend WithEvents RadioButton26 As RadioButton
    Friend WithEvents RadioButton25 As RadioButton
    Friend WithEvents RadioButton21 As RadioButton
    Friend WithEvents RadioButton20 As RadioButton
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label12 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents RadioButton24 As RadioButton
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Process1 As System.Diagnostics.Process
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label

End Class
