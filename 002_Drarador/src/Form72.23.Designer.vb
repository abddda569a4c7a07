Partial Class Form72
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form72))
        Me.CheckBox212 = New System.Windows.Forms.CheckBox()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.ComboBox47 = New System.Windows.Forms.ComboBox()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.ComboBox39 = New System.Windows.Forms.ComboBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.ComboBox44 = New System.Windows.Forms.ComboBox()
        Me.ComboBox45 = New System.Windows.Forms.ComboBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.TextBox169 = New System.Windows.Forms.TextBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.ComboBox46 = New System.Windows.Forms.ComboBox()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.TextBox171 = New System.Windows.Forms.TextBox()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.TextBox173 = New System.Windows.Forms.TextBox()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.TextBox174 = New System.Windows.Forms.TextBox()
        Me.ComboBox48 = New System.Windows.Forms.ComboBox()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.ComboBox49 = New System.Windows.Forms.ComboBox()
        Me.TextBox175 = New System.Windows.Forms.TextBox()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.ListBox46 = New System.Windows.Forms.ListBox()
        Me.ListBox47 = New System.Windows.Forms.ListBox()
        Me.ListBox45 = New System.Windows.Forms.ListBox()
        Me.ListBox44 = New System.Windows.Forms.ListBox()
        Me.ListBox21 = New System.Windows.Forms.ListBox()
        Me.TabControl8 = New System.Windows.Forms.TabControl()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.CheckedListBox5 = New System.Windows.Forms.CheckedListBox()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.RadioButton78 = New System.Windows.Forms.RadioButton()
        Me.RadioButton79 = New System.Windows.Forms.RadioButton()
        Me.RadioButton80 = New System.Windows.Forms.RadioButton()
        Me.CheckBox220 = New System.Windows.Forms.CheckBox()
        Me.TextBox184 = New System.Windows.Forms.TextBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.TextBox188 = New System.Windows.Forms.TextBox()
        Me.TextBox192 = New System.Windows.Forms.TextBox()
        Me.CheckBox223 = New System.Windows.Forms.CheckBox()
        Me.CheckBox226 = New System.Windows.Forms.CheckBox()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.TextBox194 = New System.Windows.Forms.TextBox()
        Me.CheckBox241 = New System.Windows.Forms.CheckBox()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TextBox226 = New System.Windows.Forms.TextBox()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.ListBox27 = New System.Windows.Forms.ListBox()
        Me.TextBox182 = New System.Windows.Forms.TextBox()
        Me.Label233 = New System.Windows.Forms.Label()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Label232 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ComboBox50 = New System.Windows.Forms.ComboBox()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.ComboBox36 = New System.Windows.Forms.ComboBox()
        Me.Label245 = New System.Windows.Forms.Label()
        Me.TextBox202 = New System.Windows.Forms.TextBox()
        Me.ComboBox55 = New System.Windows.Forms.ComboBox()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.ComboBox56 = New System.Windows.Forms.ComboBox()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.TextBox210 = New System.Windows.Forms.TextBox()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.ListBox50 = New System.Windows.Forms.ListBox()
        Me.ListBox20 = New System.Windows.Forms.ListBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TabControl9 = New System.Windows.Forms.TabControl()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.TextBox250 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckedListBox6 = New System.Windows.Forms.CheckedListBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.TextBox172 = New System.Windows.Forms.TextBox()
        Me.TextBox176 = New System.Windows.Forms.TextBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.TextBox177 = New System.Windows.Forms.TextBox()
        Me.TextBox178 = New System.Windows.Forms.TextBox()
        Me.TextBox179 = New System.Windows.Forms.TextBox()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.TextBox180 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox181 = New System.Windows.Forms.TextBox()
        Me.TextBox183 = New System.Windows.Forms.TextBox()
        Me.TextBox185 = New System.Windows.Forms.TextBox()
        Me.TextBox187 = New System.Windows.Forms.TextBox()
        Me.TextBox189 = New System.Windows.Forms.TextBox()
        Me.TextBox190 = New System.Windows.Forms.TextBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.CheckBox64 = New System.Windows.Forms.CheckBox()
        Me.CheckBox65 = New System.Windows.Forms.CheckBox()
        Me.CheckBox106 = New System.Windows.Forms.CheckBox()
        Me.CheckBox215 = New System.Windows.Forms.CheckBox()
        Me.CheckBox216 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.RadioButton87 = New System.Windows.Forms.RadioButton()
        Me.RadioButton88 = New System.Windows.Forms.RadioButton()
        Me.CheckBox217 = New System.Windows.Forms.CheckBox()
        Me.CheckBox218 = New System.Windows.Forms.CheckBox()
        Me.CheckBox219 = New System.Windows.Forms.CheckBox()
        Me.CheckBox221 = New System.Windows.Forms.CheckBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.RadioButton92 = New System.Windows.Forms.RadioButton()
        Me.RadioButton93 = New System.Windows.Forms.RadioButton()
        Me.RadioButton97 = New System.Windows.Forms.RadioButton()
        Me.RadioButton98 = New System.Windows.Forms.RadioButton()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox193 = New System.Windows.Forms.TextBox()
        Me.CheckBox227 = New System.Windows.Forms.CheckBox()
        Me.CheckBox230 = New System.Windows.Forms.CheckBox()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.ComboBox63 = New System.Windows.Forms.ComboBox()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.TextBox252 = New System.Windows.Forms.TextBox()
        Me.ListBox34 = New System.Windows.Forms.ListBox()
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label227 = New System.Windows.Forms.Label()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.ComboBox53 = New System.Windows.Forms.ComboBox()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Panel47 = New System.Windows.Forms.Panel()
        Me.TabControl10 = New System.Windows.Forms.TabControl()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Panel52 = New System.Windows.Forms.Panel()
        Me.RadioButton111 = New System.Windows.Forms.RadioButton()
        Me.RadioButton112 = New System.Windows.Forms.RadioButton()
        Me.RadioButton113 = New System.Windows.Forms.RadioButton()
        Me.Label248 = New System.Windows.Forms.Label()
        Me.CheckedListBox7 = New System.Windows.Forms.CheckedListBox()
        Me.CheckBox235 = New System.Windows.Forms.CheckBox()
        Me.TextBox199 = New System.Windows.Forms.TextBox()
        Me.TextBox200 = New System.Windows.Forms.TextBox()
        Me.CheckBox236 = New System.Windows.Forms.CheckBox()
        Me.TextBox201 = New System.Windows.Forms.TextBox()
        Me.CheckBox237 = New System.Windows.Forms.CheckBox()
        Me.TextBox203 = New System.Windows.Forms.TextBox()
        Me.TextBox204 = New System.Windows.Forms.TextBox()
        Me.CheckBox239 = New System.Windows.Forms.CheckBox()
        Me.CheckBox240 = New System.Windows.Forms.CheckBox()
        Me.TextBox205 = New System.Windows.Forms.TextBox()
        Me.TextBox206 = New System.Windows.Forms.TextBox()
        Me.TextBox207 = New System.Windows.Forms.TextBox()
        Me.CheckBox243 = New System.Windows.Forms.CheckBox()
        Me.CheckBox244 = New System.Windows.Forms.CheckBox()
        Me.TextBox208 = New System.Windows.Forms.TextBox()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.TextBox209 = New System.Windows.Forms.TextBox()
        Me.TextBox211 = New System.Windows.Forms.TextBox()
        Me.TextBox212 = New System.Windows.Forms.TextBox()
        Me.TextBox213 = New System.Windows.Forms.TextBox()
        Me.TextBox214 = New System.Windows.Forms.TextBox()
        Me.CheckBox245 = New System.Windows.Forms.CheckBox()
        Me.CheckBox246 = New System.Windows.Forms.CheckBox()
        Me.CheckBox248 = New System.Windows.Forms.CheckBox()
        Me.CheckBox249 = New System.Windows.Forms.CheckBox()
        Me.CheckBox250 = New System.Windows.Forms.CheckBox()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Panel48 = New System.Windows.Forms.Panel()
        Me.RadioButton105 = New System.Windows.Forms.RadioButton()
        Me.RadioButton106 = New System.Windows.Forms.RadioButton()
        Me.CheckBox251 = New System.Windows.Forms.CheckBox()
        Me.CheckBox252 = New System.Windows.Forms.CheckBox()
        Me.CheckBox253 = New System.Windows.Forms.CheckBox()
        Me.CheckBox254 = New System.Windows.Forms.CheckBox()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.CheckBox255 = New System.Windows.Forms.CheckBox()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.RadioButton107 = New System.Windows.Forms.RadioButton()
        Me.RadioButton108 = New System.Windows.Forms.RadioButton()
        Me.RadioButton109 = New System.Windows.Forms.RadioButton()
        Me.RadioButton110 = New System.Windows.Forms.RadioButton()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.TextBox215 = New System.Windows.Forms.TextBox()
        Me.CheckBox256 = New System.Windows.Forms.CheckBox()
        Me.CheckBox258 = New System.Windows.Forms.CheckBox()
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.ListBox19 = New System.Windows.Forms.ListBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.ComboBox61 = New System.Windows.Forms.ComboBox()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.ComboBox62 = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Panel65 = New System.Windows.Forms.Panel()
        Me.RadioButton142 = New System.Windows.Forms.RadioButton()
        Me.RadioButton143 = New System.Windows.Forms.RadioButton()
        Me.Panel2.SuspendLayout()
        Me.TabControl11.SuspendLayout()
        Me.TabPage29.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel54.SuspendLayout()
        Me.TabPage30.SuspendLayout()
        Me.TabPage31.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabControl12.SuspendLayout()
        Me.TabPage32.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel62.SuspendLayout()
        Me.TabPage33.SuspendLayout()
        Me.TabPage34.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.Panel44.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel64.SuspendLayout()
        Me.Panel63.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel56.SuspendLayout()
        Me.Panel55.SuspendLayout()
        Me.Panel53.SuspendLayout()
        Me.Panel51.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.Panel46.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage35.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel30.SuspendLayout()
        Me.TabControl6.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel61.SuspendLayout()
        Me.Panel59.SuspendLayout()
        Me.Panel60.SuspendLayout()
        Me.Panel57.SuspendLayout()
        Me.Panel58.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.TabControl7.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.TabControl8.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControl9.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.TabPage24.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.TabPage25.SuspendLayout()
        Me.Panel47.SuspendLayout()
        Me.TabControl10.SuspendLayout()
        Me.TabPage26.SuspendLayout()
        Me.Panel52.SuspendLayout()
        Me.Panel48.SuspendLayout()
        Me.TabPage27.SuspendLayout()
        Me.Panel49.SuspendLayout()
        Me.TabPage28.SuspendLayout()
        Me.Panel65.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox1.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox1.ItemHeight = 19
        Me.ListBox1.Location = New System.Drawing.Point(850, 50)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox1.Size = New System.Drawing.Size(153, 553)
        Me.ListBox1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(126, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(418, 32)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "اسم المستخدم"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox6
        '
        Me.ListBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox6.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox6.ItemHeight = 19
        Me.ListBox6.Items.AddRange(New Object() {"فاتورة أول مدة", "فاتورة مشتريات", "فاتورة مرتجع مشتريات", "فاتورة طلبات الشراء", "فاتورة عرض سعر", "فاتورة نقطة بيع", "فاتورة مبيعات", "فاتورة مرتجع مبيعات", "فاتورة استيراد", "فاتورة ادخال", "فاتورة اخراج", "مناقلة مواد", "فاتورة تصنيع"})
        Me.ListBox6.Location = New System.Drawing.Point(691, 50)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox6.Size = New System.Drawing.Size(153, 553)
        Me.ListBox6.TabIndex = 59
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl11)
        Me.Panel2.Location = New System.Drawing.Point(5, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(680, 524)
        Me.Panel2.TabIndex = 62
        '
        'TabControl11
        '
        Me.TabControl11.Controls.Add(Me.TabPage29)
        Me.TabControl11.Controls.Add(Me.TabPage30)
        Me.TabControl11.Controls.Add(Me.TabPage31)
        Me.TabControl11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl11.Location = New System.Drawing.Point(4, 4)
        Me.TabControl11.Name = "TabControl11"
        Me.TabControl11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl11.RightToLeftLayout = True
        Me.TabControl11.SelectedIndex = 0
        Me.TabControl11.Size = New System.Drawing.Size(673, 516)
        Me.TabControl11.TabIndex = 234
        '
        'TabPage29
        '
        Me.TabPage29.Controls.Add(Me.TextBox274)
        Me.TabPage29.Controls.Add(Me.CheckBox286)
        Me.TabPage29.Controls.Add(Me.TextBox242)
        Me.TabPage29.Controls.Add(Me.TextBox238)
        Me.TabPage29.Controls.Add(Me.TextBox231)
        Me.TabPage29.Controls.Add(Me.TextBox233)
        Me.TabPage29.Controls.Add(Me.CheckBox242)
        Me.TabPage29.Controls.Add(Me.TextBox229)
        Me.TabPage29.Controls.Add(Me.TextBox230)
        Me.TabPage29.Controls.Add(Me.CheckBox238)
        Me.TabPage29.Controls.Add(Me.Label235)
        Me.TabPage29.Controls.Add(Me.Panel16)
        Me.TabPage29.Controls.Add(Me.CheckBox85)
        Me.TabPage29.Controls.Add(Me.Label25)
        Me.TabPage29.Controls.Add(Me.Panel54)
        Me.TabPage29.Controls.Add(Me.Label263)
        Me.TabPage29.Controls.Add(Me.CheckBox16)
        Me.TabPage29.Controls.Add(Me.CheckBox13)
        Me.TabPage29.Controls.Add(Me.CheckedListBox8)
        Me.TabPage29.Controls.Add(Me.CheckBox14)
        Me.TabPage29.Controls.Add(Me.CheckBox229)
        Me.TabPage29.Controls.Add(Me.TextBox227)
        Me.TabPage29.Controls.Add(Me.TextBox228)
        Me.TabPage29.Controls.Add(Me.CheckBox231)
        Me.TabPage29.Controls.Add(Me.CheckBox77)
        Me.TabPage29.Controls.Add(Me.TextBox232)
        Me.TabPage29.Controls.Add(Me.TextBox234)
        Me.TabPage29.Controls.Add(Me.CheckBox257)
        Me.TabPage29.Controls.Add(Me.CheckBox259)
        Me.TabPage29.Controls.Add(Me.TextBox235)
        Me.TabPage29.Controls.Add(Me.Label264)
        Me.TabPage29.Controls.Add(Me.TextBox236)
        Me.TabPage29.Controls.Add(Me.TextBox237)
        Me.TabPage29.Controls.Add(Me.TextBox239)
        Me.TabPage29.Controls.Add(Me.TextBox240)
        Me.TabPage29.Controls.Add(Me.CheckBox270)
        Me.TabPage29.Controls.Add(Me.CheckBox271)
        Me.TabPage29.Controls.Add(Me.CheckBox272)
        Me.TabPage29.Controls.Add(Me.CheckBox274)
        Me.TabPage29.Controls.Add(Me.Label265)
        Me.TabPage29.Controls.Add(Me.Label267)
        Me.TabPage29.Location = New System.Drawing.Point(4, 28)
        Me.TabPage29.Name = "TabPage29"
        Me.TabPage29.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage29.Size = New System.Drawing.Size(665, 484)
        Me.TabPage29.TabIndex = 1
        Me.TabPage29.Text = "خيارات الإظهار والعمل للفاتورة"
        Me.TabPage29.UseVisualStyleBackColor = True
        '
        'TextBox274
        '
        Me.TextBox274.Location = New System.Drawing.Point(404, 194)
        Me.TextBox274.Name = "TextBox274"
        Me.TextBox274.Size = New System.Drawing.Size(46, 26)
        Me.TextBox274.TabIndex = 241
        '
        'CheckBox286
        '
        Me.CheckBox286.AutoSize = True
        Me.CheckBox286.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox286.Location = New System.Drawing.Point(487, 195)
        Me.CheckBox286.Name = "CheckBox286"
        Me.CheckBox286.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox286.Size = New System.Drawing.Size(155, 22)
        Me.CheckBox286.TabIndex = 240
        Me.CheckBox286.Text = "إظهار عمود الجرد اليدوي"
        '
        'TextBox242
        '
        Me.TextBox242.Location = New System.Drawing.Point(454, 77)
        Me.TextBox242.Name = "TextBox242"
        Me.TextBox242.Size = New System.Drawing.Size(101, 26)
        Me.TextBox242.TabIndex = 239
        Me.TextBox242.Text = "اسم المادة"
        '
        'TextBox238
        '
        Me.TextBox238.Location = New System.Drawing.Point(454, 48)
        Me.TextBox238.Name = "TextBox238"
        Me.TextBox238.Size = New System.Drawing.Size(101, 26)
        Me.TextBox238.TabIndex = 238
        Me.TextBox238.Text = "رمز المادة"
        '
        'TextBox231
        '
        Me.TextBox231.Location = New System.Drawing.Point(454, 253)
        Me.TextBox231.Name = "TextBox231"
        Me.TextBox231.Size = New System.Drawing.Size(101, 26)
        Me.TextBox231.TabIndex = 237
        Me.TextBox231.Text = "رقم التشغيلة"
        '
        'TextBox233
        '
        Me.TextBox233.Location = New System.Drawing.Point(404, 253)
        Me.TextBox233.Name = "TextBox233"
        Me.TextBox233.Size = New System.Drawing.Size(46, 26)
        Me.TextBox233.TabIndex = 236
        '
        'CheckBox242
        '
        Me.CheckBox242.AutoSize = True
        Me.CheckBox242.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox242.Location = New System.Drawing.Point(553, 255)
        Me.CheckBox242.Name = "CheckBox242"
        Me.CheckBox242.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox242.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox242.TabIndex = 235
        Me.CheckBox242.Text = "إظهار عمود "
        '
        'TextBox229
        '
        Me.TextBox229.Location = New System.Drawing.Point(454, 136)
        Me.TextBox229.Name = "TextBox229"
        Me.TextBox229.Size = New System.Drawing.Size(101, 26)
        Me.TextBox229.TabIndex = 234
        Me.TextBox229.Text = "الرقم التسلسلي"
        '
        'TextBox230
        '
        Me.TextBox230.Location = New System.Drawing.Point(404, 136)
        Me.TextBox230.Name = "TextBox230"
        Me.TextBox230.Size = New System.Drawing.Size(46, 26)
        Me.TextBox230.TabIndex = 233
        '
        'CheckBox238
        '
        Me.CheckBox238.AutoSize = True
        Me.CheckBox238.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox238.Location = New System.Drawing.Point(557, 138)
        Me.CheckBox238.Name = "CheckBox238"
        Me.CheckBox238.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox238.Size = New System.Drawing.Size(86, 22)
        Me.CheckBox238.TabIndex = 232
        Me.CheckBox238.Text = "إظهار عمود"
        '
        'Label235
        '
        Me.Label235.AutoSize = True
        Me.Label235.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label235.ForeColor = System.Drawing.Color.Black
        Me.Label235.Location = New System.Drawing.Point(277, 426)
        Me.Label235.Name = "Label235"
        Me.Label235.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label235.Size = New System.Drawing.Size(57, 16)
        Me.Label235.TabIndex = 212
        Me.Label235.Text = "مركز الكلفة"
        Me.Label235.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.RadioButton24)
        Me.Panel16.Controls.Add(Me.RadioButton25)
        Me.Panel16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel16.Location = New System.Drawing.Point(32, 387)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(237, 29)
        Me.Panel16.TabIndex = 230
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton24.Location = New System.Drawing.Point(8, 4)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton24.Size = New System.Drawing.Size(97, 22)
        Me.RadioButton24.TabIndex = 142
        Me.RadioButton24.Text = "اللغة الأنكليزية"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Checked = True
        Me.RadioButton25.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton25.Location = New System.Drawing.Point(138, 4)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton25.Size = New System.Drawing.Size(86, 22)
        Me.RadioButton25.TabIndex = 141
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Text = "اللغة العربية"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'CheckBox85
        '
        Me.CheckBox85.AutoSize = True
        Me.CheckBox85.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox85.Location = New System.Drawing.Point(133, 148)
        Me.CheckBox85.Name = "CheckBox85"
        Me.CheckBox85.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox85.Size = New System.Drawing.Size(125, 22)
        Me.CheckBox85.TabIndex = 231
        Me.CheckBox85.Text = "تحديث سعر البونص"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(274, 394)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(87, 18)
        Me.Label25.TabIndex = 218
        Me.Label25.Text = "اللغة الأفتراضية"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel54
        '
        Me.Panel54.Controls.Add(Me.RadioButton118)
        Me.Panel54.Controls.Add(Me.RadioButton119)
        Me.Panel54.Controls.Add(Me.RadioButton120)
        Me.Panel54.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Panel54.Location = New System.Drawing.Point(31, 422)
        Me.Panel54.Name = "Panel54"
        Me.Panel54.Size = New System.Drawing.Size(238, 25)
        Me.Panel54.TabIndex = 213
        '
        'RadioButton118
        '
        Me.RadioButton118.AutoSize = True
        Me.RadioButton118.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton118.Location = New System.Drawing.Point(14, 2)
        Me.RadioButton118.Name = "RadioButton118"
        Me.RadioButton118.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton118.Size = New System.Drawing.Size(52, 20)
        Me.RadioButton118.TabIndex = 145
        Me.RadioButton118.Text = "كلاهما"
        Me.RadioButton118.UseVisualStyleBackColor = True
        '
        'RadioButton119
        '
        Me.RadioButton119.AutoSize = True
        Me.RadioButton119.Checked = True
        Me.RadioButton119.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton119.Location = New System.Drawing.Point(179, 2)
        Me.RadioButton119.Name = "RadioButton119"
        Me.RadioButton119.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton119.Size = New System.Drawing.Size(46, 20)
        Me.RadioButton119.TabIndex = 143
        Me.RadioButton119.TabStop = True
        Me.RadioButton119.Text = "مدين"
        Me.RadioButton119.UseVisualStyleBackColor = True
        '
        'RadioButton120
        '
        Me.RadioButton120.AutoSize = True
        Me.RadioButton120.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton120.Location = New System.Drawing.Point(99, 2)
        Me.RadioButton120.Name = "RadioButton120"
        Me.RadioButton120.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton120.Size = New System.Drawing.Size(44, 20)
        Me.RadioButton120.TabIndex = 144
        Me.RadioButton120.Text = "دائن"
        Me.RadioButton120.UseVisualStyleBackColor = True
        '
        'Label263
        '
        Me.Label263.BackColor = System.Drawing.Color.Lavender
        Me.Label263.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label263.ForeColor = System.Drawing.Color.Red
        Me.Label263.Location = New System.Drawing.Point(31, 206)
        Me.Label263.Name = "Label263"
        Me.Label263.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label263.Size = New System.Drawing.Size(241, 27)
        Me.Label263.TabIndex = 211
        Me.Label263.Text = "نافذة البحث"
        Me.Label263.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(134, 123)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox16.Size = New System.Drawing.Size(124, 22)
        Me.CheckBox16.TabIndex = 221
        Me.CheckBox16.Text = "إظهار رسائل التنبيه"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox13.Location = New System.Drawing.Point(101, 74)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox13.Size = New System.Drawing.Size(157, 22)
        Me.CheckBox13.TabIndex = 224
        Me.CheckBox13.Text = "حفظ رقم المستند مع البيان"
        '
        'CheckedListBox8
        '
        Me.CheckedListBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox8.FormattingEnabled = True
        Me.CheckedListBox8.Items.AddRange(New Object() {"اسم المادة", "اللون ", "المصدر ", "الاوصاف", "الوحدة", "باركود 2", "وحدة 2", "باركود 3", "وحدة 3", "الكمية الحالية "})
        Me.CheckedListBox8.Location = New System.Drawing.Point(37, 234)
        Me.CheckedListBox8.Name = "CheckedListBox8"
        Me.CheckedListBox8.Size = New System.Drawing.Size(231, 142)
        Me.CheckedListBox8.TabIndex = 210
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.Location = New System.Drawing.Point(108, 99)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox14.Size = New System.Drawing.Size(150, 22)
        Me.CheckBox14.TabIndex = 222
        Me.CheckBox14.Text = "طباعة الفاتورة مع الحفظ"
        '
        'CheckBox229
        '
        Me.CheckBox229.AutoSize = True
        Me.CheckBox229.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox229.Location = New System.Drawing.Point(525, 226)
        Me.CheckBox229.Name = "CheckBox229"
        Me.CheckBox229.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox229.Size = New System.Drawing.Size(118, 22)
        Me.CheckBox229.TabIndex = 207
        Me.CheckBox229.Text = "إظهار عمود السعر"
        '
        'TextBox227
        '
        Me.TextBox227.Location = New System.Drawing.Point(404, 224)
        Me.TextBox227.Name = "TextBox227"
        Me.TextBox227.Size = New System.Drawing.Size(46, 26)
        Me.TextBox227.TabIndex = 206
        '
        'TextBox228
        '
        Me.TextBox228.Location = New System.Drawing.Point(404, 339)
        Me.TextBox228.Name = "TextBox228"
        Me.TextBox228.Size = New System.Drawing.Size(46, 26)
        Me.TextBox228.TabIndex = 205
        '
        'CheckBox231
        '
        Me.CheckBox231.AutoSize = True
        Me.CheckBox231.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox231.Location = New System.Drawing.Point(520, 341)
        Me.CheckBox231.Name = "CheckBox231"
        Me.CheckBox231.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox231.Size = New System.Drawing.Size(123, 22)
        Me.CheckBox231.TabIndex = 204
        Me.CheckBox231.Text = "إظهار عمود الموقع"
        '
        'CheckBox77
        '
        Me.CheckBox77.AutoSize = True
        Me.CheckBox77.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox77.Location = New System.Drawing.Point(157, 49)
        Me.CheckBox77.Name = "CheckBox77"
        Me.CheckBox77.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox77.Size = New System.Drawing.Size(101, 22)
        Me.CheckBox77.TabIndex = 212
        Me.CheckBox77.Text = "استخدام باركود"
        '
        'TextBox232
        '
        Me.TextBox232.Location = New System.Drawing.Point(404, 282)
        Me.TextBox232.Name = "TextBox232"
        Me.TextBox232.Size = New System.Drawing.Size(46, 26)
        Me.TextBox232.TabIndex = 195
        '
        'TextBox234
        '
        Me.TextBox234.Location = New System.Drawing.Point(454, 106)
        Me.TextBox234.Name = "TextBox234"
        Me.TextBox234.Size = New System.Drawing.Size(101, 26)
        Me.TextBox234.TabIndex = 193
        Me.TextBox234.Text = "البيـان"
        '
        'CheckBox257
        '
        Me.CheckBox257.AutoSize = True
        Me.CheckBox257.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox257.Location = New System.Drawing.Point(507, 284)
        Me.CheckBox257.Name = "CheckBox257"
        Me.CheckBox257.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox257.Size = New System.Drawing.Size(136, 22)
        Me.CheckBox257.TabIndex = 192
        Me.CheckBox257.Text = "إظهار عمود الصلاحية"
        '
        'CheckBox259
        '
        Me.CheckBox259.AutoSize = True
        Me.CheckBox259.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox259.Location = New System.Drawing.Point(557, 81)
        Me.CheckBox259.Name = "CheckBox259"
        Me.CheckBox259.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox259.Size = New System.Drawing.Size(86, 22)
        Me.CheckBox259.TabIndex = 191
        Me.CheckBox259.Text = "إظهار عمود"
        '
        'TextBox235
        '
        Me.TextBox235.Location = New System.Drawing.Point(404, 77)
        Me.TextBox235.Name = "TextBox235"
        Me.TextBox235.Size = New System.Drawing.Size(46, 26)
        Me.TextBox235.TabIndex = 190
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.BackColor = System.Drawing.Color.Lavender
        Me.Label264.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label264.ForeColor = System.Drawing.Color.Black
        Me.Label264.Location = New System.Drawing.Point(395, 18)
        Me.Label264.Name = "Label264"
        Me.Label264.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label264.Size = New System.Drawing.Size(73, 18)
        Me.Label264.TabIndex = 189
        Me.Label264.Text = "عرض العمود"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox236
        '
        Me.TextBox236.Location = New System.Drawing.Point(404, 311)
        Me.TextBox236.Name = "TextBox236"
        Me.TextBox236.Size = New System.Drawing.Size(46, 26)
        Me.TextBox236.TabIndex = 188
        '
        'TextBox237
        '
        Me.TextBox237.Location = New System.Drawing.Point(404, 165)
        Me.TextBox237.Name = "TextBox237"
        Me.TextBox237.Size = New System.Drawing.Size(46, 26)
        Me.TextBox237.TabIndex = 185
        '
        'TextBox239
        '
        Me.TextBox239.Location = New System.Drawing.Point(404, 106)
        Me.TextBox239.Name = "TextBox239"
        Me.TextBox239.Size = New System.Drawing.Size(46, 26)
        Me.TextBox239.TabIndex = 182
        '
        'TextBox240
        '
        Me.TextBox240.Location = New System.Drawing.Point(404, 48)
        Me.TextBox240.Name = "TextBox240"
        Me.TextBox240.Size = New System.Drawing.Size(46, 26)
        Me.TextBox240.TabIndex = 181
        '
        'CheckBox270
        '
        Me.CheckBox270.AutoSize = True
        Me.CheckBox270.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox270.Location = New System.Drawing.Point(557, 52)
        Me.CheckBox270.Name = "CheckBox270"
        Me.CheckBox270.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox270.Size = New System.Drawing.Size(86, 22)
        Me.CheckBox270.TabIndex = 178
        Me.CheckBox270.Text = "إظهار عمود"
        '
        'CheckBox271
        '
        Me.CheckBox271.AutoSize = True
        Me.CheckBox271.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox271.Location = New System.Drawing.Point(506, 313)
        Me.CheckBox271.Name = "CheckBox271"
        Me.CheckBox271.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox271.Size = New System.Drawing.Size(137, 22)
        Me.CheckBox271.TabIndex = 177
        Me.CheckBox271.Text = "إظهار عمود المستودع"
        '
        'CheckBox272
        '
        Me.CheckBox272.AutoSize = True
        Me.CheckBox272.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox272.Location = New System.Drawing.Point(473, 167)
        Me.CheckBox272.Name = "CheckBox272"
        Me.CheckBox272.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox272.Size = New System.Drawing.Size(170, 22)
        Me.CheckBox272.TabIndex = 175
        Me.CheckBox272.Text = "إظهار عمود الوحدة الحسابية"
        '
        'CheckBox274
        '
        Me.CheckBox274.AutoSize = True
        Me.CheckBox274.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox274.Location = New System.Drawing.Point(553, 108)
        Me.CheckBox274.Name = "CheckBox274"
        Me.CheckBox274.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox274.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox274.TabIndex = 171
        Me.CheckBox274.Text = "إظهار عمود "
        '
        'Label265
        '
        Me.Label265.BackColor = System.Drawing.Color.Lavender
        Me.Label265.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label265.ForeColor = System.Drawing.Color.Red
        Me.Label265.Location = New System.Drawing.Point(31, 15)
        Me.Label265.Name = "Label265"
        Me.Label265.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label265.Size = New System.Drawing.Size(241, 27)
        Me.Label265.TabIndex = 170
        Me.Label265.Text = "خيارات العمل"
        Me.Label265.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label267
        '
        Me.Label267.BackColor = System.Drawing.Color.Lavender
        Me.Label267.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label267.ForeColor = System.Drawing.Color.Red
        Me.Label267.Location = New System.Drawing.Point(392, 14)
        Me.Label267.Name = "Label267"
        Me.Label267.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label267.Size = New System.Drawing.Size(255, 27)
        Me.Label267.TabIndex = 169
        Me.Label267.Text = "خيارات الإظهار"
        Me.Label267.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage30
        '
        Me.TabPage30.Controls.Add(Me.Label268)
        Me.TabPage30.Controls.Add(Me.CheckBox22)
        Me.TabPage30.Controls.Add(Me.TextBox241)
        Me.TabPage30.Controls.Add(Me.CheckBox31)
        Me.TabPage30.Controls.Add(Me.CheckBox74)
        Me.TabPage30.Location = New System.Drawing.Point(4, 28)
        Me.TabPage30.Name = "TabPage30"
        Me.TabPage30.Size = New System.Drawing.Size(665, 484)
        Me.TabPage30.TabIndex = 2
        Me.TabPage30.Text = "خيارات طباعة الفاتورة"
        Me.TabPage30.UseVisualStyleBackColor = True
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label268.ForeColor = System.Drawing.Color.Black
        Me.Label268.Location = New System.Drawing.Point(298, 38)
        Me.Label268.Name = "Label268"
        Me.Label268.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label268.Size = New System.Drawing.Size(69, 18)
        Me.Label268.TabIndex = 171
        Me.Label268.Text = "اسم الفاتورة"
        Me.Label268.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox22.Location = New System.Drawing.Point(259, 178)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox22.Size = New System.Drawing.Size(157, 22)
        Me.CheckBox22.TabIndex = 82
        Me.CheckBox22.Text = "إظهار عدد الأسطر والمواد"
        '
        'TextBox241
        '
        Me.TextBox241.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox241.Location = New System.Drawing.Point(249, 76)
        Me.TextBox241.Name = "TextBox241"
        Me.TextBox241.Size = New System.Drawing.Size(167, 25)
        Me.TextBox241.TabIndex = 86
        Me.TextBox241.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox31.Location = New System.Drawing.Point(289, 124)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox31.Size = New System.Drawing.Size(127, 22)
        Me.CheckBox31.TabIndex = 81
        Me.CheckBox31.Text = "إظهار اسم المستخدم"
        '
        'CheckBox74
        '
        Me.CheckBox74.AutoSize = True
        Me.CheckBox74.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CheckBox74.Location = New System.Drawing.Point(260, 151)
        Me.CheckBox74.Name = "CheckBox74"
        Me.CheckBox74.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox74.Size = New System.Drawing.Size(156, 22)
        Me.CheckBox74.TabIndex = 78
        Me.CheckBox74.Text = "إظهار الرصيد بعد الفاتورة"
        '
        'TabPage31
        '
        Me.TabPage31.Controls.Add(Me.Label71)
        Me.TabPage31.Controls.Add(Me.ComboBox13)
        Me.TabPage31.Controls.Add(Me.Label72)
        Me.TabPage31.Controls.Add(Me.Label47)
        Me.TabPage31.Controls.Add(Me.Label75)
        Me.TabPage31.Controls.Add(Me.ListBox10)
        Me.TabPage31.Controls.Add(Me.Label74)
        Me.TabPage31.Controls.Add(Me.ComboBox9)
        Me.TabPage31.Controls.Add(Me.TextBox23)
        Me.TabPage31.Controls.Add(Me.Label73)
        Me.TabPage31.Controls.Add(Me.TextBox22)
        Me.TabPage31.Controls.Add(Me.Label32)
        Me.TabPage31.Controls.Add(Me.ComboBox18)
        Me.TabPage31.Controls.Add(Me.ListBox26)
        Me.TabPage31.Location = New System.Drawing.Point(4, 28)
        Me.TabPage31.Name = "TabPage31"
        Me.TabPage31.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage31.Size = New System.Drawing.Size(665, 484)
        Me.TabPage31.TabIndex = 0
        Me.TabPage31.Text = "الحسابات الافتراضية للفاتورة"
        Me.TabPage31.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label71.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label71.Image = CType(resources.GetObject("Label71.Image"), System.Drawing.Image)
        Me.Label71.Location = New System.Drawing.Point(10, 14)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label71.Size = New System.Drawing.Size(32, 32)
        Me.Label71.TabIndex = 206
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(406, 19)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox13.Size = New System.Drawing.Size(137, 26)
        Me.ComboBox13.TabIndex = 233
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(302, 21)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label72.Size = New System.Drawing.Size(99, 18)
        Me.Label72.TabIndex = 205
        Me.Label72.Text = "حـ بضاعة أول مدة"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(547, 23)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label47.Size = New System.Drawing.Size(90, 18)
        Me.Label47.TabIndex = 232
        Me.Label47.Text = "الفرع الافتراضي"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(302, 55)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label75.Size = New System.Drawing.Size(91, 36)
        Me.Label75.TabIndex = 209
        Me.Label75.Text = "حـ دائن المخزون" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "الافتتاحي"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListBox10
        '
        Me.ListBox10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox10.ItemHeight = 18
        Me.ListBox10.Location = New System.Drawing.Point(12, 82)
        Me.ListBox10.Name = "ListBox10"
        Me.ListBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox10.Size = New System.Drawing.Size(288, 202)
        Me.ListBox10.TabIndex = 207
        Me.ListBox10.Visible = False
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(547, 58)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label74.Size = New System.Drawing.Size(110, 18)
        Me.Label74.TabIndex = 211
        Me.Label74.Text = "المستودع الأفتراضي"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(406, 54)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox9.Size = New System.Drawing.Size(136, 26)
        Me.ComboBox9.TabIndex = 223
        '
        'TextBox23
        '
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(43, 55)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox23.Size = New System.Drawing.Size(257, 25)
        Me.TextBox23.TabIndex = 208
        '
        'Label73
        '
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label73.Font = New System.Drawing.Font("Traditional Arabic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label73.Image = CType(resources.GetObject("Label73.Image"), System.Drawing.Image)
        Me.Label73.Location = New System.Drawing.Point(11, 50)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label73.Size = New System.Drawing.Size(32, 32)
        Me.Label73.TabIndex = 210
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox22
        '
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(43, 19)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox22.Size = New System.Drawing.Size(257, 25)
        Me.TextBox22.TabIndex = 204
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(547, 93)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(91, 18)
        Me.Label32.TabIndex = 216
        Me.Label32.Text = "السعر الأفتراضي"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox18
        '
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Items.AddRange(New Object() {"مستهلك", "مفرق", "تصدير", "موزع", "1/2جملة", "جملة", "آخر بيع", "السعر الوسطي", "آخر شراء", "سعرآخر بيع للزبون", "سعر البونص"})
        Me.ComboBox18.Location = New System.Drawing.Point(407, 89)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox18.Size = New System.Drawing.Size(136, 26)
        Me.ComboBox18.TabIndex = 217
        '
        'ListBox26
        '
        Me.ListBox26.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox26.ItemHeight = 18
        Me.ListBox26.Location = New System.Drawing.Point(13, 46)
        Me.ListBox26.Name = "ListBox26"
        Me.ListBox26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox26.Size = New System.Drawing.Size(286, 202)
        Me.ListBox26.TabIndex = 214
        Me.ListBox26.Visible = False
        '
        'ListBox7
        '
        Me.ListBox7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox7.ItemHeight = 18
        Me.ListBox7.Location = New System.Drawing.Point(9, 181)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListBox7.Size = New System.Drawing.Size(294, 166)
        Me.ListBox7.TabIndex = 232
        Me.ListBox7.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(47, 154)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox7.Size = New System.Drawing.Size(256, 25)
        Me.TextBox7.TabIndex = 233
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.RadioButton3)
        Me.Panel13.Controls.Add(Me.RadioButton4)
        Me.Panel13.Controls.Add(Me.RadioButton5)
        Me.Panel13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Panel13.Location = New System.Drawing.Point(31, 400)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(225, 26)
        Me.Panel13.TabIndex = 231
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(8, 2)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton3.Size = New System.Drawing.Size(53, 22)
        Me.RadioButton3.TabIndex = 145
        Me.RadioButton3.Text = "تقسيم"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(172, 2)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton4.Size = New System.Drawing.Size(47, 22)
        Me.RadioButton4.TabIndex = 143
        Me.RadioButton4.Text = "قيمة"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(88, 2)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RadioButton5.Size = New System.Drawing.Size(54, 22)
        Me.RadioButton5.TabIndex = 144
        Me.RadioButton5.Text = "ضرب"
    End Sub

End Class
