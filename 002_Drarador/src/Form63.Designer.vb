<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form63
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form63))
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox12.Controls.Add(Me.ComboBox1)
        Me.GroupBox12.Controls.Add(Me.Label3)
        Me.GroupBox12.Controls.Add(Me.TextBox1)
        Me.GroupBox12.Controls.Add(Me.Label2)
        Me.GroupBox12.Controls.Add(Me.ProgressBar1)
        Me.GroupBox12.Controls.Add(Me.Label211)
        Me.GroupBox12.Controls.Add(Me.ComboBox3)
        Me.GroupBox12.Controls.Add(Me.TextBox29)
        Me.GroupBox12.Controls.Add(Me.TextBox28)
        Me.GroupBox12.Controls.Add(Me.TextBox27)
        Me.GroupBox12.Controls.Add(Me.TextBox26)
        Me.GroupBox12.Controls.Add(Me.TextBox25)
        Me.GroupBox12.Controls.Add(Me.Label187)
        Me.GroupBox12.Controls.Add(Me.Label188)
        Me.GroupBox12.Controls.Add(Me.Label196)
        Me.GroupBox12.Controls.Add(Me.CheckBox1)
        Me.GroupBox12.Controls.Add(Me.Label184)
        Me.GroupBox12.Controls.Add(Me.Label185)
        Me.GroupBox12.Controls.Add(Me.Label186)
        Me.GroupBox12.Controls.Add(Me.Label183)
        Me.GroupBox12.Controls.Add(Me.Label182)
        Me.GroupBox12.Controls.Add(Me.Label173)
        Me.GroupBox12.Controls.Add(Me.TextBox17)
        Me.GroupBox12.Controls.Add(Me.TextBox20)
        Me.GroupBox12.Controls.Add(Me.Label174)
        Me.GroupBox12.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox12.Controls.Add(Me.TextBox24)
        Me.GroupBox12.Controls.Add(Me.TextBox23)
        Me.GroupBox12.Controls.Add(Me.TextBox22)
        Me.GroupBox12.Controls.Add(Me.TextBox21)
        Me.GroupBox12.Controls.Add(Me.TextBox19)
        Me.GroupBox12.Controls.Add(Me.TextBox18)
        Me.GroupBox12.Controls.Add(Me.Label175)
        Me.GroupBox12.Controls.Add(Me.Label176)
        Me.GroupBox12.Controls.Add(Me.Label177)
        Me.GroupBox12.Controls.Add(Me.Label178)
        Me.GroupBox12.Controls.Add(Me.Label179)
        Me.GroupBox12.Controls.Add(Me.Label180)
        Me.GroupBox12.Controls.Add(Me.Label181)
        Me.GroupBox12.Controls.Add(Me.Label212)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox12.Size = New System.Drawing.Size(412, 492)
        Me.GroupBox12.TabIndex = 618
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "بطاقة ترخيص البرنامج"
        Me.GroupBox12.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox1.Items.AddRange(New Object() {"سيرفر شبكة - رئيسي", "نسخة شبكة - فرعي"})
        Me.ComboBox1.Location = New System.Drawing.Point(80, 324)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox1.Size = New System.Drawing.Size(184, 26)
        Me.ComboBox1.TabIndex = 664
        Me.ComboBox1.Text = "سيرفر شبكة - رئيسي"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(308, 328)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 18)
        Me.Label3.TabIndex = 663
        Me.Label3.Text = "نوع المخدم"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(44, 260)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(256, 25)
        Me.TextBox1.TabIndex = 661
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(308, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 18)
        Me.Label2.TabIndex = 662
        Me.Label2.Text = "البريد الالكتروني"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 364)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(316, 16)
        Me.ProgressBar1.TabIndex = 300
        Me.ProgressBar1.Visible = False
        '
        'Label211
        '
        Me.Label211.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label211.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label211.Image = CType(resources.GetObject("Label211.Image"), System.Drawing.Image)
        Me.Label211.Location = New System.Drawing.Point(5, 391)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(16, 16)
        Me.Label211.TabIndex = 446
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label211.Visible = False
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ComboBox3.Items.AddRange(New Object() {"محاسبة بسيطة", "محاسبة ومستودعات", "تكاليف صناعية", "محاسبة صناعية بسيطة"})
        Me.ComboBox3.Location = New System.Drawing.Point(80, 292)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox3.Size = New System.Drawing.Size(184, 26)
        Me.ComboBox3.TabIndex = 447
        Me.ComboBox3.Text = "محاسبة ومستودعات"
        '
        'TextBox29
        '
        Me.TextBox29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(24, 396)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(58, 25)
        Me.TextBox29.TabIndex = 9
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox28
        '
        Me.TextBox28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(84, 396)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(58, 25)
        Me.TextBox28.TabIndex = 10
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox27
        '
        Me.TextBox27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(144, 396)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(58, 25)
        Me.TextBox27.TabIndex = 11
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox26
        '
        Me.TextBox26.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(204, 396)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(58, 25)
        Me.TextBox26.TabIndex = 12
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox25
        '
        Me.TextBox25.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(264, 396)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(58, 25)
        Me.TextBox25.TabIndex = 13
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label187
        '
        Me.Label187.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label187.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label187.Location = New System.Drawing.Point(25, 360)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(99, 24)
        Me.Label187.TabIndex = 297
        Me.Label187.Text = "إظهار رقم النسخة"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label188
        '
        Me.Label188.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label188.Location = New System.Drawing.Point(15, 348)
        Me.Label188.Name = "Label188"
        Me.Label188.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label188.Size = New System.Drawing.Size(117, 48)
        Me.Label188.TabIndex = 298
        '
        'Label196
        '
        Me.Label196.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label196.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label196.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label196.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label196.Image = CType(resources.GetObject("Label196.Image"), System.Drawing.Image)
        Me.Label196.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label196.Location = New System.Drawing.Point(171, 448)
        Me.Label196.Name = "Label196"
        Me.Label196.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label196.Size = New System.Drawing.Size(83, 32)
        Me.Label196.TabIndex = 445
        Me.Label196.Text = "معاينة"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(5, 407)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(16, 16)
        Me.CheckBox1.TabIndex = 299
        '
        'Label184
        '
        Me.Label184.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label184.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label184.Image = CType(resources.GetObject("Label184.Image"), System.Drawing.Image)
        Me.Label184.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label184.Location = New System.Drawing.Point(307, 448)
        Me.Label184.Name = "Label184"
        Me.Label184.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label184.Size = New System.Drawing.Size(83, 32)
        Me.Label184.TabIndex = 296
        Me.Label184.Text = "ترخيص"
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label185
        '
        Me.Label185.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label185.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label185.Image = CType(resources.GetObject("Label185.Image"), System.Drawing.Image)
        Me.Label185.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label185.Location = New System.Drawing.Point(23, 448)
        Me.Label185.Name = "Label185"
        Me.Label185.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label185.Size = New System.Drawing.Size(104, 32)
        Me.Label185.TabIndex = 295
        Me.Label185.Text = "إلغاء الأمر"
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label186
        '
        Me.Label186.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label186.Location = New System.Drawing.Point(6, 440)
        Me.Label186.Name = "Label186"
        Me.Label186.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label186.Size = New System.Drawing.Size(400, 48)
        Me.Label186.TabIndex = 294
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label183.Location = New System.Drawing.Point(328, 400)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(74, 18)
        Me.Label183.TabIndex = 293
        Me.Label183.Text = "رقم الترخيص"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label182
        '
        Me.Label182.Font = New System.Drawing.Font("Traditional Arabic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label182.Location = New System.Drawing.Point(20, 360)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(308, 24)
        Me.Label182.TabIndex = 292
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label173.Location = New System.Drawing.Point(328, 360)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(63, 18)
        Me.Label173.TabIndex = 291
        Me.Label173.Text = "رقم النسخة"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(44, 32)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(256, 25)
        Me.TextBox17.TabIndex = 0
        '
        'TextBox20
        '
        Me.TextBox20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(180, 144)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(120, 25)
        Me.TextBox20.TabIndex = 3
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label174.Location = New System.Drawing.Point(308, 148)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(53, 18)
        Me.Label174.TabIndex = 290
        Me.Label174.Text = "المحافظة"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker3.Location = New System.Drawing.Point(44, 232)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(120, 25)
        Me.DateTimePicker3.TabIndex = 8
        '
        'TextBox24
        '
        Me.TextBox24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(180, 232)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox24.Size = New System.Drawing.Size(120, 25)
        Me.TextBox24.TabIndex = 7
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(180, 204)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox23.Size = New System.Drawing.Size(120, 25)
        Me.TextBox23.TabIndex = 6
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox22
        '
        Me.TextBox22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(44, 174)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox22.Size = New System.Drawing.Size(120, 25)
        Me.TextBox22.TabIndex = 5
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox21
        '
        Me.TextBox21.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(180, 174)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox21.Size = New System.Drawing.Size(120, 25)
        Me.TextBox21.TabIndex = 4
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox19
        '
        Me.TextBox19.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(44, 112)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(256, 25)
        Me.TextBox19.TabIndex = 2
        '
        'TextBox18
        '
        Me.TextBox18.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(44, 72)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(256, 25)
        Me.TextBox18.TabIndex = 1
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label175.Location = New System.Drawing.Point(60, 208)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(84, 18)
        Me.Label175.TabIndex = 288
        Me.Label175.Text = "تاريخ الترخيص"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label176.Location = New System.Drawing.Point(308, 232)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(63, 18)
        Me.Label176.TabIndex = 287
        Me.Label176.Text = "رقم الفاكس"
        Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label177.Location = New System.Drawing.Point(308, 204)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(68, 18)
        Me.Label177.TabIndex = 284
        Me.Label177.Text = "رقم الموبايل"
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label178.Location = New System.Drawing.Point(308, 174)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(62, 18)
        Me.Label178.TabIndex = 280
        Me.Label178.Text = "رقم الهاتف"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label179.Location = New System.Drawing.Point(308, 116)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(63, 18)
        Me.Label179.TabIndex = 277
        Me.Label179.Text = "مجال العمل"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label180.Location = New System.Drawing.Point(308, 76)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(64, 18)
        Me.Label180.TabIndex = 274
        Me.Label180.Text = "اسم الشركة"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label181.Location = New System.Drawing.Point(308, 36)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(79, 18)
        Me.Label181.TabIndex = 273
        Me.Label181.Text = "الاسم والشهرة"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label212.Location = New System.Drawing.Point(308, 296)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(66, 18)
        Me.Label212.TabIndex = 288
        Me.Label212.Text = "نوع النسخة"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.Lavender
        Me.GroupBox14.Controls.Add(Me.Label190)
        Me.GroupBox14.Controls.Add(Me.Label191)
        Me.GroupBox14.Controls.Add(Me.Label192)
        Me.GroupBox14.Controls.Add(Me.Button11)
        Me.GroupBox14.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox14.Location = New System.Drawing.Point(96, 150)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox14.Size = New System.Drawing.Size(200, 119)
        Me.GroupBox14.TabIndex = 620
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "تهانينا"
        Me.GroupBox14.Visible = False
        '
        'Label190
        '
        Me.Label190.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label190.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label190.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label190.Image = CType(resources.GetObject("Label190.Image"), System.Drawing.Image)
        Me.Label190.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label190.Location = New System.Drawing.Point(61, 78)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(72, 32)
        Me.Label190.TabIndex = 3
        Me.Label190.Text = "موافق"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label191
        '
        Me.Label191.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label191.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label191.Location = New System.Drawing.Point(10, 24)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(176, 49)
        Me.Label191.TabIndex = 0
        Me.Label191.Text = "لقد تم ترخيص نسخة البرنامج"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label192
        '
        Me.Label192.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label192.Location = New System.Drawing.Point(4, 78)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(184, 38)
        Me.Label192.TabIndex = 1
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(28, 94)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(16, 16)
        Me.Button11.TabIndex = 6
        Me.Button11.Text = "Button4"
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox16.BackColor = System.Drawing.Color.Lavender
        Me.GroupBox16.Controls.Add(Me.Label1)
        Me.GroupBox16.Controls.Add(Me.Label218)
        Me.GroupBox16.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(56, 136)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox16.Size = New System.Drawing.Size(268, 128)
        Me.GroupBox16.TabIndex = 658
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "تنبيه"
        Me.GroupBox16.Visible = False
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Traditional Arabic", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(100, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(72, 32)
        Me.Label1.TabIndex = 297
        Me.Label1.Text = "موافق"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label218
        '
        Me.Label218.Font = New System.Drawing.Font("Traditional Arabic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label218.Location = New System.Drawing.Point(8, 24)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(256, 56)
        Me.Label218.TabIndex = 0
        Me.Label218.Text = "سيتم الأن إغلاق البرنامج لتفعيل الترخيص"
        Me.Label218.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form63
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(416, 494)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox14)
        Me.Name = "Form63"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "بطاقة ترخيص البرنامج"
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
