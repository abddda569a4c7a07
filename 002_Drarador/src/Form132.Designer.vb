Partial Class Form132
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form132))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mainmenu = New DevComponents.DotNetBar.Bar()
        Me.ButtonItem01 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem0101 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem0102 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem0103 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem0104 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem0105 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem0106 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem0107 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1501 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1502 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1503 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1504 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1506 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1507 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1401 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140101 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140102 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140103 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140104 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140105 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140106 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140107 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140108 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140109 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140110 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140111 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140112 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140113 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1402 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140201 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140204 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140202 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140203 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140205 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.CheckBoxItem1 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem2 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1701 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1702 = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.AxWebBrowser2 = New AxSHDocVw.AxWebBrowser()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.ComboBoxItem3 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.Bar5 = New DevComponents.DotNetBar.Bar()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem30 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.GroupBox2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TextBox8 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Button14 = New DevComponents.DotNetBar.ButtonX()
        Me.Button15 = New DevComponents.DotNetBar.ButtonX()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.ComboItem19 = New DevComponents.Editors.ComboItem()
        Me.ComboItem20 = New DevComponents.Editors.ComboItem()
        Me.ComboItem21 = New DevComponents.Editors.ComboItem()
        Me.ComboItem22 = New DevComponents.Editors.ComboItem()
        Me.ComboItem23 = New DevComponents.Editors.ComboItem()
        Me.ComboItem24 = New DevComponents.Editors.ComboItem()
        Me.ComboItem25 = New DevComponents.Editors.ComboItem()
        Me.ComboItem26 = New DevComponents.Editors.ComboItem()
        Me.ComboItem27 = New DevComponents.Editors.ComboItem()
        Me.ComboBox3 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboBox5 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem28 = New DevComponents.Editors.ComboItem()
        Me.ComboItem29 = New DevComponents.Editors.ComboItem()
        Me.ComboItem30 = New DevComponents.Editors.ComboItem()
        Me.ComboItem31 = New DevComponents.Editors.ComboItem()
        Me.ComboItem32 = New DevComponents.Editors.ComboItem()
        Me.ComboItem33 = New DevComponents.Editors.ComboItem()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox13 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ButtonX4 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.TextBox9 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TextBox10 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.AxWebBrowser3 = New AxSHDocVw.AxWebBrowser()
        Me.Bar2 = New DevComponents.DotNetBar.Bar()
        Me.ComboBoxItem2 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem()
        Me.Bar4 = New DevComponents.DotNetBar.Bar()
        Me.ButtonItem22 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem23 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem24 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem26 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem27 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem28 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem29 = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.axWebBrowser1 = New AxSHDocVw.AxWebBrowser()
        Me.barLocation = New DevComponents.DotNetBar.Bar()
        Me.bAddress = New DevComponents.DotNetBar.ComboBoxItem()
        Me.bGo = New DevComponents.DotNetBar.ButtonItem()
        Me.bar3 = New DevComponents.DotNetBar.Bar()
        Me.bBack = New DevComponents.DotNetBar.ButtonItem()
        Me.bForward = New DevComponents.DotNetBar.ButtonItem()
        Me.bStop = New DevComponents.DotNetBar.ButtonItem()
        Me.bRefresh = New DevComponents.DotNetBar.ButtonItem()
        Me.bSearch = New DevComponents.DotNetBar.ButtonItem()
        Me.bHome = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.GroupBox1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GroupBox16 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.Button17 = New DevComponents.DotNetBar.ButtonX()
        Me.button16 = New DevComponents.DotNetBar.ButtonX()
        Me.TextBox2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TextBox1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ComboBoxItem1 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.TextBox7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TextBox6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TextBoxX1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.buttonX11 = New DevComponents.DotNetBar.ButtonX()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX()
        Me.Groupbox7 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.superValidator1 = New DevComponents.DotNetBar.Validator.SuperValidator()
        Me.RequiredFieldValidator1 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator(resources.GetString("TextBox3.Validator1"))
        Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Highlighter2 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.mainmenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        CType(Me.AxWebBrowser2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.AxWebBrowser3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        CType(Me.axWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.Groupbox7.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.errorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Name = "Panel1"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Name = "Label34"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Name = "Label1"
        '
        'mainmenu
        '
        resources.ApplyResources(Me.mainmenu, "mainmenu")
        Me.mainmenu.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.mainmenu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem01, Me.ButtonItem15, Me.ButtonItem14, Me.ButtonItem16, Me.ButtonItem17})
        Me.mainmenu.MenuBar = True
        Me.mainmenu.Name = "mainmenu"
        Me.mainmenu.Stretch = True
        Me.mainmenu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.mainmenu.TabStop = False
        '
        'ButtonItem01
        '
        Me.ButtonItem01.FontBold = True
        Me.ButtonItem01.Name = "ButtonItem01"
        Me.ButtonItem01.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem01.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem0101, Me.ButtonItem0102, Me.ButtonItem0103, Me.ButtonItem0104, Me.ButtonItem0105, Me.ButtonItem0106, Me.ButtonItem0107, Me.ButtonItem1})
        resources.ApplyResources(Me.ButtonItem01, "ButtonItem01")
        '
        'ButtonItem0101
        '
        Me.ButtonItem0101.Image = CType(resources.GetObject("ButtonItem0101.Image"), System.Drawing.Image)
        Me.ButtonItem0101.Name = "ButtonItem0101"
        Me.ButtonItem0101.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0101.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlO)
        resources.ApplyResources(Me.ButtonItem0101, "ButtonItem0101")
        '
        'ButtonItem0102
        '
        Me.ButtonItem0102.Image = CType(resources.GetObject("ButtonItem0102.Image"), System.Drawing.Image)
        Me.ButtonItem0102.Name = "ButtonItem0102"
        Me.ButtonItem0102.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0102.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlN)
        resources.ApplyResources(Me.ButtonItem0102, "ButtonItem0102")
        '
        'ButtonItem0103
        '
        Me.ButtonItem0103.Image = CType(resources.GetObject("ButtonItem0103.Image"), System.Drawing.Image)
        Me.ButtonItem0103.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem0103.Name = "ButtonItem0103"
        Me.ButtonItem0103.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0103.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F11)
        resources.ApplyResources(Me.ButtonItem0103, "ButtonItem0103")
        '
        'ButtonItem0104
        '
        Me.ButtonItem0104.Image = CType(resources.GetObject("ButtonItem0104.Image"), System.Drawing.Image)
        Me.ButtonItem0104.Name = "ButtonItem0104"
        Me.ButtonItem0104.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0104.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlD)
        resources.ApplyResources(Me.ButtonItem0104, "ButtonItem0104")
        '
        'ButtonItem0105
        '
        Me.ButtonItem0105.BeginGroup = True
        Me.ButtonItem0105.Image = CType(resources.GetObject("ButtonItem0105.Image"), System.Drawing.Image)
        Me.ButtonItem0105.Name = "ButtonItem0105"
        Me.ButtonItem0105.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0105.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        resources.ApplyResources(Me.ButtonItem0105, "ButtonItem0105")
        '
        'ButtonItem0106
        '
        Me.ButtonItem0106.BeginGroup = True
        Me.ButtonItem0106.Image = CType(resources.GetObject("ButtonItem0106.Image"), System.Drawing.Image)
        Me.ButtonItem0106.Name = "ButtonItem0106"
        Me.ButtonItem0106.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0106.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F12)
        resources.ApplyResources(Me.ButtonItem0106, "ButtonItem0106")
        '
        'ButtonItem0107
        '
        Me.ButtonItem0107.Image = CType(resources.GetObject("ButtonItem0107.Image"), System.Drawing.Image)
        Me.ButtonItem0107.Name = "ButtonItem0107"
        Me.ButtonItem0107.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0107.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.AltF4)
        resources.ApplyResources(Me.ButtonItem0107, "ButtonItem0107")
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Image = CType(resources.GetObject("ButtonItem1.Image"), System.Drawing.Image)
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftF5)
        resources.ApplyResources(Me.ButtonItem1, "ButtonItem1")
        '
        'ButtonItem15
        '
        Me.ButtonItem15.FontBold = True
        Me.ButtonItem15.HotFontBold = True
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem15.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1501, Me.ButtonItem1502, Me.ButtonItem1503, Me.ButtonItem1504, Me.ButtonItem1506, Me.ButtonItem1507})
        resources.ApplyResources(Me.ButtonItem15, "ButtonItem15")
        '
        'ButtonItem1501
        '
        Me.ButtonItem1501.Image = CType(resources.GetObject("ButtonItem1501.Image"), System.Drawing.Image)
        Me.ButtonItem1501.Name = "ButtonItem1501"
        Me.ButtonItem1501.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1501, "ButtonItem1501")
        '
        'ButtonItem1502
        '
        Me.ButtonItem1502.Image = CType(resources.GetObject("ButtonItem1502.Image"), System.Drawing.Image)
        Me.ButtonItem1502.Name = "ButtonItem1502"
        Me.ButtonItem1502.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1502, "ButtonItem1502")
        '
        'ButtonItem1503
        '
        Me.ButtonItem1503.BeginGroup = True
        Me.ButtonItem1503.Image = CType(resources.GetObject("ButtonItem1503.Image"), System.Drawing.Image)
        Me.ButtonItem1503.Name = "ButtonItem1503"
        Me.ButtonItem1503.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1503, "ButtonItem1503")
        '
        'ButtonItem1504
        '
        Me.ButtonItem1504.BeginGroup = True
        Me.ButtonItem1504.Image = CType(resources.GetObject("ButtonItem1504.Image"), System.Drawing.Image)
        Me.ButtonItem1504.Name = "ButtonItem1504"
        Me.ButtonItem1504.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1504, "ButtonItem1504")
        '
        'ButtonItem1506
        '
        Me.ButtonItem1506.BeginGroup = True
        Me.ButtonItem1506.FontBold = True
        Me.ButtonItem1506.ForeColor = System.Drawing.Color.Red
        Me.ButtonItem1506.Image = CType(resources.GetObject("ButtonItem1506.Image"), System.Drawing.Image)
        Me.ButtonItem1506.Name = "ButtonItem1506"
        Me.ButtonItem1506.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1506, "ButtonItem1506")
        '
        'ButtonItem1507
        '
        Me.ButtonItem1507.FontBold = True
        Me.ButtonItem1507.ForeColor = System.Drawing.Color.Red
        Me.ButtonItem1507.Name = "ButtonItem1507"
        Me.ButtonItem1507.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1507, "ButtonItem1507")
        '
        'ButtonItem14
        '
        Me.ButtonItem14.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem14.FontBold = True
        Me.ButtonItem14.ForeColor = System.Drawing.Color.Red
        Me.ButtonItem14.Image = CType(resources.GetObject("ButtonItem14.Image"), System.Drawing.Image)
        Me.ButtonItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem14.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1401, Me.ButtonItem1402})
        resources.ApplyResources(Me.ButtonItem14, "ButtonItem14")
        '
        'ButtonItem1401
        '
        Me.ButtonItem1401.FontBold = True
        Me.ButtonItem1401.Name = "ButtonItem1401"
        Me.ButtonItem1401.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1401.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem140101, Me.ButtonItem140102, Me.ButtonItem140103, Me.ButtonItem140104, Me.ButtonItem140105, Me.ButtonItem140106, Me.ButtonItem140107, Me.ButtonItem140108, Me.ButtonItem140109, Me.ButtonItem140110, Me.ButtonItem140111, Me.ButtonItem140112, Me.ButtonItem140113})
        resources.ApplyResources(Me.ButtonItem1401, "ButtonItem1401")
        '
        'ButtonItem140101
        '
        Me.ButtonItem140101.FontBold = True
        Me.ButtonItem140101.ForeColor = System.Drawing.Color.Blue
        Me.ButtonItem140101.Name = "ButtonItem140101"
        Me.ButtonItem140101.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140101, "ButtonItem140101")
        '
        'ButtonItem140102
        '
        Me.ButtonItem140102.BeginGroup = True
        Me.ButtonItem140102.FontBold = True
        Me.ButtonItem140102.Name = "ButtonItem140102"
        Me.ButtonItem140102.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140102, "ButtonItem140102")
        '
        'ButtonItem140103
        '
        Me.ButtonItem140103.FontBold = True
        Me.ButtonItem140103.Name = "ButtonItem140103"
        Me.ButtonItem140103.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140103, "ButtonItem140103")
        '
        'ButtonItem140104
        '
        Me.ButtonItem140104.BeginGroup = True
        Me.ButtonItem140104.FontBold = True
        Me.ButtonItem140104.Name = "ButtonItem140104"
        Me.ButtonItem140104.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140104, "ButtonItem140104")
        '
        'ButtonItem140105
        '
        Me.ButtonItem140105.FontBold = True
        Me.ButtonItem140105.Name = "ButtonItem140105"
        Me.ButtonItem140105.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140105, "ButtonItem140105")
        '
        'ButtonItem140106
        '
        Me.ButtonItem140106.BeginGroup = True
        Me.ButtonItem140106.FontBold = True
        Me.ButtonItem140106.Name = "ButtonItem140106"
        Me.ButtonItem140106.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140106, "ButtonItem140106")
        '
        'ButtonItem140107
        '
        Me.ButtonItem140107.FontBold = True
        Me.ButtonItem140107.Name = "ButtonItem140107"
        Me.ButtonItem140107.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140107, "ButtonItem140107")
        '
        'ButtonItem140108
        '
        Me.ButtonItem140108.BeginGroup = True
        Me.ButtonItem140108.FontBold = True
        Me.ButtonItem140108.Name = "ButtonItem140108"
        Me.ButtonItem140108.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140108, "ButtonItem140108")
        '
        'ButtonItem140109
        '
        Me.ButtonItem140109.FontBold = True
        Me.ButtonItem140109.Name = "ButtonItem140109"
        Me.ButtonItem140109.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140109, "ButtonItem140109")
        '
        'ButtonItem140110
        '
        Me.ButtonItem140110.BeginGroup = True
        Me.ButtonItem140110.FontBold = True
        Me.ButtonItem140110.Name = "ButtonItem140110"
        Me.ButtonItem140110.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140110, "ButtonItem140110")
        '
        'ButtonItem140111
        '
        Me.ButtonItem140111.FontBold = True
        Me.ButtonItem140111.Name = "ButtonItem140111"
        Me.ButtonItem140111.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140111, "ButtonItem140111")
        '
        'ButtonItem140112
        '
        Me.ButtonItem140112.BeginGroup = True
        Me.ButtonItem140112.FontBold = True
        Me.ButtonItem140112.Name = "ButtonItem140112"
        Me.ButtonItem140112.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140112, "ButtonItem140112")
        '
        'ButtonItem140113
        '
        Me.ButtonItem140113.FontBold = True
        Me.ButtonItem140113.Name = "ButtonItem140113"
        Me.ButtonItem140113.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140113, "ButtonItem140113")
        '
        'ButtonItem1402
        '
        Me.ButtonItem1402.FontBold = True
        Me.ButtonItem1402.Name = "ButtonItem1402"
        Me.ButtonItem1402.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1402.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem140201, Me.ButtonItem140204, Me.ButtonItem2, Me.ButtonItem140202, Me.ButtonItem6, Me.ButtonItem7, Me.ButtonItem9, Me.ButtonItem140203, Me.ButtonItem140205, Me.ButtonItem18})
        resources.ApplyResources(Me.ButtonItem1402, "ButtonItem1402")
        '
        'ButtonItem140201
        '
        Me.ButtonItem140201.FontBold = True
        Me.ButtonItem140201.Name = "ButtonItem140201"
        Me.ButtonItem140201.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140201, "ButtonItem140201")
        '
        'ButtonItem140204
        '
        Me.ButtonItem140204.FontBold = True
        Me.ButtonItem140204.Name = "ButtonItem140204"
        Me.ButtonItem140204.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140204, "ButtonItem140204")
        '
        'ButtonItem2
        '
        Me.ButtonItem2.BeginGroup = True
        Me.ButtonItem2.FontBold = True
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem2, "ButtonItem2")
        '
        'ButtonItem140202
        '
        Me.ButtonItem140202.FontBold = True
        Me.ButtonItem140202.Name = "ButtonItem140202"
        Me.ButtonItem140202.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140202, "ButtonItem140202")
        '
        'ButtonItem6
        '
        Me.ButtonItem6.FontBold = True
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem6, "ButtonItem6")
        '
        'ButtonItem7
        '
        Me.ButtonItem7.BeginGroup = True
        Me.ButtonItem7.FontBold = True
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem7, "ButtonItem7")
        '
        'ButtonItem9
        '
        Me.ButtonItem9.FontBold = True
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem9, "ButtonItem9")
        '
        'ButtonItem140203
        '
        Me.ButtonItem140203.FontBold = True
        Me.ButtonItem140203.Name = "ButtonItem140203"
        Me.ButtonItem140203.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140203, "ButtonItem140203")
        '
        'ButtonItem140205
        '
        Me.ButtonItem140205.BeginGroup = True
        Me.ButtonItem140205.FontBold = True
        Me.ButtonItem140205.Name = "ButtonItem140205"
        Me.ButtonItem140205.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140205, "ButtonItem140205")
        '
        'ButtonItem18
        '
        Me.ButtonItem18.FontBold = True
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem18, "ButtonItem18")
        '
        'ButtonItem16
        '
        Me.ButtonItem16.FontBold = True
        Me.ButtonItem16.HotFontBold = True
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem16.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem1, Me.CheckBoxItem2})
        resources.ApplyResources(Me.ButtonItem16, "ButtonItem16")
        '
        'CheckBoxItem1
        '
        Me.CheckBoxItem1.Name = "CheckBoxItem1"
        resources.ApplyResources(Me.CheckBoxItem1, "CheckBoxItem1")
        '
        'CheckBoxItem2
        '
        Me.CheckBoxItem2.Name = "CheckBoxItem2"
        resources.ApplyResources(Me.CheckBoxItem2, "CheckBoxItem2")
        '
        'ButtonItem17
        '
        Me.ButtonItem17.FontBold = True
        Me.ButtonItem17.HotFontBold = True
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem17.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1701, Me.ButtonItem1702})
        resources.ApplyResources(Me.ButtonItem17, "ButtonItem17")
        Me.ButtonItem17.Visible = False
        '
        'ButtonItem1701
        '
        Me.ButtonItem1701.Name = "ButtonItem1701"
        Me.ButtonItem1701.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1701.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftF12)
        resources.ApplyResources(Me.ButtonItem1701, "ButtonItem1701")
        '
        'ButtonItem1702
        '
        Me.ButtonItem1702.Name = "ButtonItem1702"
        Me.ButtonItem1702.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1702.Shortcuts.Add(CType(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F12, DevComponents.DotNetBar.eShortcut))
        resources.ApplyResources(Me.ButtonItem1702, "ButtonItem1702")
        '
        'SuperTabControl1
        '
        resources.ApplyResources(Me.SuperTabControl1, "SuperTabControl1")
        Me.SuperTabControl1.BackColor = System.Drawing.Color.White
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel5)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl1.FixedTabSize = New System.Drawing.Size(150, 0)
        Me.SuperTabControl1.ForeColor = System.Drawing.Color.Black
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.SuperTabControl1.TabLayoutType = DevComponents.DotNetBar.eSuperTabLayoutType.MultiLineFit
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem3, Me.SuperTabItem4, Me.SuperTabItem5, Me.SuperTabItem2})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl1.TabVerticalSpacing = 3
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.AxWebBrowser2)
        Me.SuperTabControlPanel5.Controls.Add(Me.Bar1)
        Me.SuperTabControlPanel5.Controls.Add(Me.Bar5)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX8)
        resources.ApplyResources(Me.SuperTabControlPanel5, "SuperTabControlPanel5")
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        '
        'AxWebBrowser2
        '
        resources.ApplyResources(Me.AxWebBrowser2, "AxWebBrowser2")
        Me.AxWebBrowser2.OcxState = CType(resources.GetObject("AxWebBrowser2.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'Bar1
        '
        resources.ApplyResources(Me.Bar1, "Bar1")
        Me.Bar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar1.CanDockLeft = False
        Me.Bar1.CanDockRight = False
        Me.Bar1.DockLine = 2
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar1.GrabHandleStyle = CType(10, DevComponents.DotNetBar.eGrabHandleStyle)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ComboBoxItem3, Me.ButtonItem5})
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar1.TabStop = False
        '
        'ComboBoxItem3
        '
        Me.ComboBoxItem3.ComboWidth = 128
        Me.ComboBoxItem3.DropDownHeight = 106
        Me.ComboBoxItem3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.ComboBoxItem3.GlobalName = "bAddress"
        Me.ComboBoxItem3.ItemHeight = 17
        Me.ComboBoxItem3.Name = "ComboBoxItem3"
        Me.ComboBoxItem3.Stretch = True
        '
        'ButtonItem5
        '
        Me.ButtonItem5.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem5.GlobalName = "bGo"
        Me.ButtonItem5.Image = CType(resources.GetObject("ButtonItem5.Image"), System.Drawing.Image)
        Me.ButtonItem5.Name = "ButtonItem5"
        resources.ApplyResources(Me.ButtonItem5, "ButtonItem5")
        '
        'Bar5
        '
        resources.ApplyResources(Me.Bar5, "Bar5")
        Me.Bar5.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar5.DockLine = 1
        Me.Bar5.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar5.GrabHandleStyle = CType(10, DevComponents.DotNetBar.eGrabHandleStyle)
        Me.Bar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem8, Me.ButtonItem10, Me.ButtonItem11, Me.ButtonItem12, Me.ButtonItem13, Me.ButtonItem19, Me.ButtonItem20, Me.ButtonItem30})
        Me.Bar5.Name = "Bar5"
        Me.Bar5.Stretch = True
        Me.Bar5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar5.TabStop = False
        '
        'ButtonItem8
        '
        Me.ButtonItem8.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem8.GlobalName = "bBack"
        Me.ButtonItem8.Image = CType(resources.GetObject("ButtonItem8.Image"), System.Drawing.Image)
        Me.ButtonItem8.Name = "ButtonItem8"
        resources.ApplyResources(Me.ButtonItem8, "ButtonItem8")
        '
        'ButtonItem10
        '
        Me.ButtonItem10.GlobalName = "bForward"
        Me.ButtonItem10.Image = CType(resources.GetObject("ButtonItem10.Image"), System.Drawing.Image)
        Me.ButtonItem10.Name = "ButtonItem10"
        resources.ApplyResources(Me.ButtonItem10, "ButtonItem10")
        '
        'ButtonItem11
        '
        Me.ButtonItem11.GlobalName = "bStop"
        Me.ButtonItem11.Image = CType(resources.GetObject("ButtonItem11.Image"), System.Drawing.Image)
        Me.ButtonItem11.Name = "ButtonItem11"
        resources.ApplyResources(Me.ButtonItem11, "ButtonItem11")
        '
        'ButtonItem12
        '
        Me.ButtonItem12.GlobalName = "bRefresh"
        Me.ButtonItem12.Image = CType(resources.GetObject("ButtonItem12.Image"), System.Drawing.Image)
        Me.ButtonItem12.Name = "ButtonItem12"
        resources.ApplyResources(Me.ButtonItem12, "ButtonItem12")
        '
        'ButtonItem13
        '
        Me.ButtonItem13.BeginGroup = True
        Me.ButtonItem13.GlobalName = "bSearch"
        Me.ButtonItem13.Image = CType(resources.GetObject("ButtonItem13.Image"), System.Drawing.Image)
        Me.ButtonItem13.Name = "ButtonItem13"
        resources.ApplyResources(Me.ButtonItem13, "ButtonItem13")
        '
        'ButtonItem19
        '
        Me.ButtonItem19.GlobalName = "bHome"
        Me.ButtonItem19.Image = CType(resources.GetObject("ButtonItem19.Image"), System.Drawing.Image)
        Me.ButtonItem19.Name = "ButtonItem19"
        resources.ApplyResources(Me.ButtonItem19, "ButtonItem19")
        '
        'ButtonItem20
        '
        Me.ButtonItem20.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem20.GlobalName = "bFavorites"
        Me.ButtonItem20.Image = CType(resources.GetObject("ButtonItem20.Image"), System.Drawing.Image)
        Me.ButtonItem20.Name = "ButtonItem20"
        resources.ApplyResources(Me.ButtonItem20, "ButtonItem20")
        '
        'ButtonItem30
        '
        Me.ButtonItem30.BeginGroup = True
        Me.ButtonItem30.GlobalName = "bPrint"
        Me.ButtonItem30.Image = CType(resources.GetObject("ButtonItem30.Image"), System.Drawing.Image)
        Me.ButtonItem30.Name = "ButtonItem30"
        resources.ApplyResources(Me.ButtonItem30, "ButtonItem30")
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.LabelX8, "LabelX8")
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        resources.ApplyResources(Me.SuperTabItem5, "SuperTabItem5")
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.GroupBox2)
        Me.SuperTabControlPanel1.Controls.Add(Me.Label22)
        Me.SuperTabControlPanel1.Controls.Add(Me.Label24)
        Me.SuperTabControlPanel1.Controls.Add(Me.Label19)
        Me.SuperTabControlPanel1.Controls.Add(Me.Label17)
        Me.SuperTabControlPanel1.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel1.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.SuperTabControlPanel1, "SuperTabControlPanel1")
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.GroupBox2.Controls.Add(Me.ComboBox6)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.Button14)
        Me.GroupBox2.Controls.Add(Me.Button15)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.ComboBox7)
        Me.GroupBox2.Controls.Add(Me.ComboBox3)
        Me.GroupBox2.Controls.Add(Me.ComboBox5)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Style.BackColorGradientAngle = 90
        Me.GroupBox2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupBox2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox2.Style.BorderBottomWidth = 1
        Me.GroupBox2.Style.BorderColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupBox2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupBox2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox2.Style.BorderLeftWidth = 1
        Me.GroupBox2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox2.Style.BorderRightWidth = 1
        Me.GroupBox2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox2.Style.BorderTopWidth = 1
        Me.GroupBox2.Style.CornerDiameter = 4
        Me.GroupBox2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupBox2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupBox2.Style.TextColor = System.Drawing.Color.Orange
        Me.GroupBox2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupBox2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupBox2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox6, "ComboBox6")
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {resources.GetString("ComboBox6.Items"), resources.GetString("ComboBox6.Items1"), resources.GetString("ComboBox6.Items2")})
        Me.ComboBox6.Name = "ComboBox6"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Name = "Label23"
        '
        'DateTimePicker2
        '
        resources.ApplyResources(Me.DateTimePicker2, "DateTimePicker2")
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Value = New Date(2012, 11, 13, 0, 0, 0, 0)
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.Border.Class = "TextBoxBorder"
        Me.TextBox4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Name = "TextBox4"
        '
        'TextBox8
        '
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.Border.Class = "TextBoxBorder"
        Me.TextBox8.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Name = "TextBox8"
        '
        'Button14
        '
        Me.Button14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.Button14.Name = "Button14"
        Me.Button14.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        Me.Button14.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'Button15
        '
        Me.Button15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.Button15, "Button15")
        Me.Button15.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.Button15.Name = "Button15"
        Me.Button15.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        Me.Button15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label18.Name = "Label18"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label26.Name = "Label26"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label16.Name = "Label16"
        '
        'ComboBox7
        '
        resources.ApplyResources(Me.ComboBox7, "ComboBox7")
        Me.ComboBox7.DisplayMember = "Text"
        Me.ComboBox7.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {Me.ComboItem16, Me.ComboItem17, Me.ComboItem18, Me.ComboItem19, Me.ComboItem20, Me.ComboItem21, Me.ComboItem22, Me.ComboItem23, Me.ComboItem24, Me.ComboItem25, Me.ComboItem26, Me.ComboItem27})
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        '
        'ComboItem16
        '
        Me.ComboItem16.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem16, "ComboItem16")
        '
        'ComboItem17
        '
        Me.ComboItem17.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem17, "ComboItem17")
        '
        'ComboItem18
        '
        Me.ComboItem18.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem18, "ComboItem18")
        '
        'ComboItem19
        '
        Me.ComboItem19.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem19, "ComboItem19")
        '
        'ComboItem20
        '
        Me.ComboItem20.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem20, "ComboItem20")
        '
        'ComboItem21
        '
        Me.ComboItem21.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem21, "ComboItem21")
        '
        'ComboItem22
        '
        Me.ComboItem22.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem22, "ComboItem22")
        '
        'ComboItem23
        '
        Me.ComboItem23.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem23, "ComboItem23")
        '
        'ComboItem24
        '
        Me.ComboItem24.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem24, "ComboItem24")
        '
        'ComboItem25
        '
        Me.ComboItem25.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem25, "ComboItem25")
        '
        'ComboItem26
        '
        Me.ComboItem26.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem26, "ComboItem26")
        '
        'ComboItem27
        '
        Me.ComboItem27.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem27, "ComboItem27")
        '
        'ComboBox3
        '
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.DisplayMember = "Text"
        Me.ComboBox3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {Me.ComboItem4, Me.ComboItem5, Me.ComboItem6, Me.ComboItem7, Me.ComboItem8, Me.ComboItem9, Me.ComboItem10, Me.ComboItem11, Me.ComboItem12, Me.ComboItem13, Me.ComboItem14, Me.ComboItem15})
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        '
        'ComboItem4
        '
        Me.ComboItem4.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem4, "ComboItem4")
        '
        'ComboItem5
        '
        Me.ComboItem5.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem5, "ComboItem5")
        '
        'ComboItem6
        '
        Me.ComboItem6.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem6, "ComboItem6")
        '
        'ComboItem7
        '
        Me.ComboItem7.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem7, "ComboItem7")
        '
        'ComboItem8
        '
        Me.ComboItem8.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem8, "ComboItem8")
        '
        'ComboItem9
        '
        Me.ComboItem9.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem9, "ComboItem9")
        '
        'ComboItem10
        '
        Me.ComboItem10.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem10, "ComboItem10")
        '
        'ComboItem11
        '
        Me.ComboItem11.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem11, "ComboItem11")
        '
        'ComboItem12
        '
        Me.ComboItem12.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem12, "ComboItem12")
        '
        'ComboItem13
        '
        Me.ComboItem13.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem13, "ComboItem13")
        '
        'ComboItem14
        '
        Me.ComboItem14.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem14, "ComboItem14")
        '
        'ComboItem15
        '
        Me.ComboItem15.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem15, "ComboItem15")
        '
        'ComboBox5
        '
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.DisplayMember = "Text"
        Me.ComboBox5.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {Me.ComboItem28, Me.ComboItem29, Me.ComboItem30, Me.ComboItem31, Me.ComboItem32, Me.ComboItem33})
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        '
        'ComboItem28
        '
        Me.ComboItem28.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem28, "ComboItem28")
        '
        'ComboItem29
        '
        Me.ComboItem29.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem29, "ComboItem29")
        '
        'ComboItem30
        '
        Me.ComboItem30.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem30, "ComboItem30")
        '
        'ComboItem31
        '
        Me.ComboItem31.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem31, "ComboItem31")
        '
        'ComboItem32
        '
        Me.ComboItem32.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem32, "ComboItem32")
        '
        'ComboItem33
        '
        Me.ComboItem33.FontStyle = System.Drawing.FontStyle.Bold
        resources.ApplyResources(Me.ComboItem33, "ComboItem33")
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label14.Name = "Label14"
        '
        'TextBox13
        '
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.BackColor = System.Drawing.Color.White
        Me.TextBox13.Border.Class = "TextBoxBorder"
        Me.TextBox13.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBox13.ForeColor = System.Drawing.Color.Black
        Me.Highlighter2.SetHighlightOnFocus(Me.TextBox13, CType(resources.GetObject("TextBox13.HighlightOnFocus"), Boolean))
        Me.highlighter1.SetHighlightOnFocus(Me.TextBox13, CType(resources.GetObject("TextBox13.HighlightOnFocus1"), Boolean))
        Me.TextBox13.Name = "TextBox13"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label13.Name = "Label13"
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.Border.Class = "TextBoxBorder"
        Me.TextBox5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.Highlighter2.SetHighlightOnFocus(Me.TextBox5, CType(resources.GetObject("TextBox5.HighlightOnFocus"), Boolean))
        Me.highlighter1.SetHighlightOnFocus(Me.TextBox5, CType(resources.GetObject("TextBox5.HighlightOnFocus1"), Boolean))
        Me.TextBox5.Name = "TextBox5"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label9.Name = "Label9"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label12.Name = "Label12"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.Name = "Label8"
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.Border.Class = "TextBoxBorder"
        Me.TextBox3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.Highlighter2.SetHighlightColor(Me.TextBox3, CType(resources.GetObject("TextBox3.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.TextBox3.Name = "TextBox3"
        Me.superValidator1.SetValidator1(Me.TextBox3, Me.RequiredFieldValidator1)
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label10.Name = "Label10"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label22.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label22.Name = "Label22"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label24.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label24.Name = "Label24"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Name = "Label19"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label17.Name = "Label17"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Name = "Label3"
        '
        'DataGridView1
        '
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column15, Me.Column12, Me.Column13})
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Image = CType(resources.GetObject("SuperTabItem1.Image"), System.Drawing.Image)
        Me.SuperTabItem1.ImageAlignment = DevComponents.DotNetBar.ImageAlignment.MiddleCenter
        Me.SuperTabItem1.Name = "SuperTabItem1"
        resources.ApplyResources(Me.SuperTabItem1, "SuperTabItem1")
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.Label21)
        Me.SuperTabControlPanel3.Controls.Add(Me.Label4)
        Me.SuperTabControlPanel3.Controls.Add(Me.DataGridView2)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX2)
        Me.SuperTabControlPanel3.Controls.Add(Me.GroupBox4)
        resources.ApplyResources(Me.SuperTabControlPanel3, "SuperTabControlPanel3")
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Ivory
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label21.Name = "Label21"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Name = "Label4"
        '
        'DataGridView2
        '
        resources.ApplyResources(Me.DataGridView2, "DataGridView2")
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.Ivory
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.LabelX2, "LabelX2")
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.GroupBox4.Controls.Add(Me.ButtonX4)
        Me.GroupBox4.Controls.Add(Me.ButtonX2)
        Me.GroupBox4.Controls.Add(Me.TextBox9)
        Me.GroupBox4.Controls.Add(Me.TextBox10)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label210)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupBox4.Style.BackColorGradientAngle = 90
        Me.GroupBox4.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupBox4.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox4.Style.BorderBottomWidth = 1
        Me.GroupBox4.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupBox4.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox4.Style.BorderLeftWidth = 1
        Me.GroupBox4.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox4.Style.BorderRightWidth = 1
        Me.GroupBox4.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox4.Style.BorderTopWidth = 1
        Me.GroupBox4.Style.CornerDiameter = 4
        Me.GroupBox4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupBox4.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupBox4.Style.TextColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupBox4.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupBox4.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonX4
        '
        Me.ButtonX4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX4.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        resources.ApplyResources(Me.ButtonX4, "ButtonX4")
        Me.ButtonX4.Name = "ButtonX4"
        Me.ButtonX4.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        Me.ButtonX4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        resources.ApplyResources(Me.ButtonX2, "ButtonX2")
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.Border.Class = "TextBoxBorder"
        Me.TextBox9.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.Highlighter2.SetHighlightOnFocus(Me.TextBox9, CType(resources.GetObject("TextBox9.HighlightOnFocus"), Boolean))
        Me.highlighter1.SetHighlightOnFocus(Me.TextBox9, CType(resources.GetObject("TextBox9.HighlightOnFocus1"), Boolean))
        Me.TextBox9.Name = "TextBox9"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.Border.Class = "TextBoxBorder"
        Me.TextBox10.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.Highlighter2.SetHighlightOnFocus(Me.TextBox10, CType(resources.GetObject("TextBox10.HighlightOnFocus"), Boolean))
        Me.highlighter1.SetHighlightOnFocus(Me.TextBox10, CType(resources.GetObject("TextBox10.HighlightOnFocus1"), Boolean))
        Me.TextBox10.Name = "TextBox10"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Orange
        Me.Label20.Name = "Label20"
        '
        'Label210
        '
        resources.ApplyResources(Me.Label210, "Label210")
        Me.Label210.ForeColor = System.Drawing.Color.Orange
        Me.Label210.Name = "Label210"
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Image = CType(resources.GetObject("SuperTabItem3.Image"), System.Drawing.Image)
        Me.SuperTabItem3.ImageAlignment = DevComponents.DotNetBar.ImageAlignment.MiddleCenter
        Me.SuperTabItem3.Name = "SuperTabItem3"
        resources.ApplyResources(Me.SuperTabItem3, "SuperTabItem3")
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.AxWebBrowser3)
        Me.SuperTabControlPanel2.Controls.Add(Me.Bar2)
        Me.SuperTabControlPanel2.Controls.Add(Me.Bar4)
        resources.ApplyResources(Me.SuperTabControlPanel2, "SuperTabControlPanel2")
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'AxWebBrowser3
        '
        resources.ApplyResources(Me.AxWebBrowser3, "AxWebBrowser3")
        Me.AxWebBrowser3.OcxState = CType(resources.GetObject("AxWebBrowser3.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'Bar2
        '
        resources.ApplyResources(Me.Bar2, "Bar2")
        Me.Bar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar2.CanDockLeft = False
        Me.Bar2.CanDockRight = False
        Me.Bar2.DockLine = 2
        Me.Bar2.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar2.GrabHandleStyle = CType(10, DevComponents.DotNetBar.eGrabHandleStyle)
        Me.Bar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ComboBoxItem2, Me.ButtonItem21})
        Me.Bar2.Name = "Bar2"
        Me.Bar2.Stretch = True
        Me.Bar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar2.TabStop = False
        '
        'ComboBoxItem2
        '
        Me.ComboBoxItem2.ComboWidth = 128
        Me.ComboBoxItem2.DropDownHeight = 106
        Me.ComboBoxItem2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.ComboBoxItem2.GlobalName = "bAddress"
        Me.ComboBoxItem2.ItemHeight = 17
        Me.ComboBoxItem2.Name = "ComboBoxItem2"
        Me.ComboBoxItem2.Stretch = True
        '
        'ButtonItem21
        '
        Me.ButtonItem21.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem21.GlobalName = "bGo"
        Me.ButtonItem21.Image = CType(resources.GetObject("ButtonItem21.Image"), System.Drawing.Image)
        Me.ButtonItem21.Name = "ButtonItem21"
        resources.ApplyResources(Me.ButtonItem21, "ButtonItem21")
        '
        'Bar4
        '
        resources.ApplyResources(Me.Bar4, "Bar4")
        Me.Bar4.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar4.DockLine = 1
        Me.Bar4.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar4.GrabHandleStyle = CType(10, DevComponents.DotNetBar.eGrabHandleStyle)
        Me.Bar4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem22, Me.ButtonItem23, Me.ButtonItem24, Me.ButtonItem25, Me.ButtonItem26, Me.ButtonItem27, Me.ButtonItem28, Me.ButtonItem29})
        Me.Bar4.Name = "Bar4"
        Me.Bar4.Stretch = True
        Me.Bar4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar4.TabStop = False
        '
        'ButtonItem22
        '
        Me.ButtonItem22.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem22.GlobalName = "bBack"
        Me.ButtonItem22.Image = CType(resources.GetObject("ButtonItem22.Image"), System.Drawing.Image)
        Me.ButtonItem22.Name = "ButtonItem22"
        resources.ApplyResources(Me.ButtonItem22, "ButtonItem22")
        '
        'ButtonItem23
        '
        Me.ButtonItem23.GlobalName = "bForward"
        Me.ButtonItem23.Image = CType(resources.GetObject("ButtonItem23.Image"), System.Drawing.Image)
        Me.ButtonItem23.Name = "ButtonItem23"
        resources.ApplyResources(Me.ButtonItem23, "ButtonItem23")
        '
        'ButtonItem24
        '
        Me.ButtonItem24.GlobalName = "bStop"
        Me.ButtonItem24.Image = CType(resources.GetObject("ButtonItem24.Image"), System.Drawing.Image)
        Me.ButtonItem24.Name = "ButtonItem24"
        resources.ApplyResources(Me.ButtonItem24, "ButtonItem24")
        '
        'ButtonItem25
        '
        Me.ButtonItem25.GlobalName = "bRefresh"
        Me.ButtonItem25.Image = CType(resources.GetObject("ButtonItem25.Image"), System.Drawing.Image)
        Me.ButtonItem25.Name = "ButtonItem25"
        resources.ApplyResources(Me.ButtonItem25, "ButtonItem25")
        '
        'ButtonItem26
        '
        Me.ButtonItem26.BeginGroup = True
        Me.ButtonItem26.GlobalName = "bSearch"
        Me.ButtonItem26.Image = CType(resources.GetObject("ButtonItem26.Image"), System.Drawing.Image)
        Me.ButtonItem26.Name = "ButtonItem26"
        resources.ApplyResources(Me.ButtonItem26, "ButtonItem26")
        '
        'ButtonItem27
        '
        Me.ButtonItem27.GlobalName = "bHome"
        Me.ButtonItem27.Image = CType(resources.GetObject("ButtonItem27.Image"), System.Drawing.Image)
        Me.ButtonItem27.Name = "ButtonItem27"
        resources.ApplyResources(Me.ButtonItem27, "ButtonItem27")
        '
        'ButtonItem28
        '
        Me.ButtonItem28.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem28.GlobalName = "bFavorites"
        Me.ButtonItem28.Image = CType(resources.GetObject("ButtonItem28.Image"), System.Drawing.Image)
        Me.ButtonItem28.Name = "ButtonItem28"
        resources.ApplyResources(Me.ButtonItem28, "ButtonItem28")
        '
        'ButtonItem29
        '
        Me.ButtonItem29.BeginGroup = True
        Me.ButtonItem29.GlobalName = "bPrint"
        Me.ButtonItem29.Image = CType(resources.GetObject("ButtonItem29.Image"), System.Drawing.Image)
        Me.ButtonItem29.Name = "ButtonItem29"
        resources.ApplyResources(Me.ButtonItem29, "ButtonItem29")
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        resources.ApplyResources(Me.SuperTabItem2, "SuperTabItem2")
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.axWebBrowser1)
        Me.SuperTabControlPanel4.Controls.Add(Me.barLocation)
        Me.SuperTabControlPanel4.Controls.Add(Me.bar3)
        Me.SuperTabControlPanel4.Controls.Add(Me.LabelX7)
        resources.ApplyResources(Me.SuperTabControlPanel4, "SuperTabControlPanel4")
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        '
        'axWebBrowser1
        '
        resources.ApplyResources(Me.axWebBrowser1, "axWebBrowser1")
        Me.axWebBrowser1.OcxState = CType(resources.GetObject("axWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'barLocation
        '
        resources.ApplyResources(Me.barLocation, "barLocation")
        Me.barLocation.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.barLocation.CanDockLeft = False
        Me.barLocation.CanDockRight = False
        Me.barLocation.DockLine = 2
        Me.barLocation.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.barLocation.GrabHandleStyle = CType(10, DevComponents.DotNetBar.eGrabHandleStyle)
        Me.barLocation.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bAddress, Me.bGo})
        Me.barLocation.Name = "barLocation"
        Me.barLocation.Stretch = True
        Me.barLocation.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.barLocation.TabStop = False
        '
        'bAddress
        '
        Me.bAddress.ComboWidth = 128
        Me.bAddress.DropDownHeight = 106
        Me.bAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.bAddress.GlobalName = "bAddress"
        Me.bAddress.ItemHeight = 17
        Me.bAddress.Name = "bAddress"
        Me.bAddress.Stretch = True
        '
        'bGo
        '
        Me.bGo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bGo.GlobalName = "bGo"
        Me.bGo.Image = CType(resources.GetObject("bGo.Image"), System.Drawing.Image)
        Me.bGo.Name = "bGo"
        resources.ApplyResources(Me.bGo, "bGo")
        '
        'bar3
        '
        resources.ApplyResources(Me.bar3, "bar3")
        Me.bar3.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.bar3.DockLine = 1
        Me.bar3.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.bar3.GrabHandleStyle = CType(10, DevComponents.DotNetBar.eGrabHandleStyle)
        Me.bar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bBack, Me.bForward, Me.bStop, Me.bRefresh, Me.bSearch, Me.bHome, Me.ButtonItem3, Me.ButtonItem4})
        Me.bar3.Name = "bar3"
        Me.bar3.Stretch = True
        Me.bar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.bar3.TabStop = False
        '
        'bBack
        '
        Me.bBack.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bBack.GlobalName = "bBack"
        Me.bBack.Image = CType(resources.GetObject("bBack.Image"), System.Drawing.Image)
        Me.bBack.Name = "bBack"
        resources.ApplyResources(Me.bBack, "bBack")
        '
        'bForward
        '
        Me.bForward.GlobalName = "bForward"
        Me.bForward.Image = CType(resources.GetObject("bForward.Image"), System.Drawing.Image)
        Me.bForward.Name = "bForward"
        resources.ApplyResources(Me.bForward, "bForward")
        '
        'bStop
        '
        Me.bStop.GlobalName = "bStop"
        Me.bStop.Image = CType(resources.GetObject("bStop.Image"), System.Drawing.Image)
        Me.bStop.Name = "bStop"
        resources.ApplyResources(Me.bStop, "bStop")
        '
        'bRefresh
        '
        Me.bRefresh.GlobalName = "bRefresh"
        Me.bRefresh.Image = CType(resources.GetObject("bRefresh.Image"), System.Drawing.Image)
        Me.bRefresh.Name = "bRefresh"
        resources.ApplyResources(Me.bRefresh, "bRefresh")
        '
        'bSearch
        '
        Me.bSearch.BeginGroup = True
        Me.bSearch.GlobalName = "bSearch"
        Me.bSearch.Image = CType(resources.GetObject("bSearch.Image"), System.Drawing.Image)
        Me.bSearch.Name = "bSearch"
        resources.ApplyResources(Me.bSearch, "bSearch")
        '
        'bHome
        '
        Me.bHome.GlobalName = "bHome"
        Me.bHome.Image = CType(resources.GetObject("bHome.Image"), System.Drawing.Image)
        Me.bHome.Name = "bHome"
        resources.ApplyResources(Me.bHome, "bHome")
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.GlobalName = "bFavorites"
        Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
        Me.ButtonItem3.Name = "ButtonItem3"
        resources.ApplyResources(Me.ButtonItem3, "ButtonItem3")
        '
        'ButtonItem4
        '
        Me.ButtonItem4.BeginGroup = True
        Me.ButtonItem4.GlobalName = "bPrint"
        Me.ButtonItem4.Image = CType(resources.GetObject("ButtonItem4.Image"), System.Drawing.Image)
        Me.ButtonItem4.Name = "ButtonItem4"
        resources.ApplyResources(Me.ButtonItem4, "ButtonItem4")
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.LabelX7, "LabelX7")
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        resources.ApplyResources(Me.SuperTabItem4, "SuperTabItem4")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.GroupBox1.Controls.Add(Me.GroupBox16)
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Style.BackColorGradientAngle = 90
        Me.GroupBox1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupBox1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox1.Style.BorderBottomWidth = 1
        Me.GroupBox1.Style.BorderColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupBox1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupBox1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox1.Style.BorderLeftWidth = 1
        Me.GroupBox1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox1.Style.BorderRightWidth = 1
        Me.GroupBox1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox1.Style.BorderTopWidth = 1
        Me.GroupBox1.Style.CornerDiameter = 4
        Me.GroupBox1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupBox1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupBox1.Style.TextColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupBox1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupBox1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'GroupBox16
        '
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox16.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupBox16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.GroupBox16.Controls.Add(Me.Button17)
        Me.GroupBox16.Controls.Add(Me.button16)
        Me.GroupBox16.Controls.Add(Me.TextBox2)
        Me.GroupBox16.Controls.Add(Me.TextBox1)
        Me.GroupBox16.Controls.Add(Me.Label6)
        Me.GroupBox16.Controls.Add(Me.Label7)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupBox16.Style.BackColorGradientAngle = 90
        Me.GroupBox16.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupBox16.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox16.Style.BorderBottomWidth = 1
        Me.GroupBox16.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupBox16.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox16.Style.BorderLeftWidth = 1
        Me.GroupBox16.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox16.Style.BorderRightWidth = 1
        Me.GroupBox16.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupBox16.Style.BorderTopWidth = 1
        Me.GroupBox16.Style.CornerDiameter = 4
        Me.GroupBox16.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupBox16.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupBox16.Style.TextColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox16.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupBox16.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupBox16.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'Button17
        '
        Me.Button17.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Button17.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.Name = "Button17"
        Me.Button17.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        Me.Button17.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        '
        'button16
        '
        Me.button16.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.button16.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        resources.ApplyResources(Me.button16, "button16")
        Me.button16.Name = "button16"
        Me.button16.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        Me.button16.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Border.Class = "TextBoxBorder"
        Me.TextBox2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.Highlighter2.SetHighlightOnFocus(Me.TextBox2, CType(resources.GetObject("TextBox2.HighlightOnFocus"), Boolean))
        Me.highlighter1.SetHighlightOnFocus(Me.TextBox2, CType(resources.GetObject("TextBox2.HighlightOnFocus1"), Boolean))
        Me.TextBox2.Name = "TextBox2"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Border.Class = "TextBoxBorder"
        Me.TextBox1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.highlighter1.SetHighlightOnFocus(Me.TextBox1, CType(resources.GetObject("TextBox1.HighlightOnFocus"), Boolean))
        Me.Highlighter2.SetHighlightOnFocus(Me.TextBox1, CType(resources.GetObject("TextBox1.HighlightOnFocus1"), Boolean))
        Me.TextBox1.Name = "TextBox1"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Orange
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Orange
        Me.Label7.Name = "Label7"
        '
        'ComboBox4
        '
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {resources.GetString("ComboBox4.Items"), resources.GetString("ComboBox4.Items1")})
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Orange
        Me.Label5.Name = "Label5"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel11, Me.ToolStripStatusLabel10, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel13})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        resources.ApplyResources(Me.ToolStripStatusLabel6, "ToolStripStatusLabel6")
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        resources.ApplyResources(Me.ToolStripStatusLabel5, "ToolStripStatusLabel5")
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        resources.ApplyResources(Me.ToolStripStatusLabel7, "ToolStripStatusLabel7")
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        resources.ApplyResources(Me.ToolStripStatusLabel11, "ToolStripStatusLabel11")
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        resources.ApplyResources(Me.ToolStripStatusLabel10, "ToolStripStatusLabel10")
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        resources.ApplyResources(Me.ToolStripStatusLabel9, "ToolStripStatusLabel9")
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        resources.ApplyResources(Me.ToolStripStatusLabel8, "ToolStripStatusLabel8")
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        resources.ApplyResources(Me.ToolStripStatusLabel3, "ToolStripStatusLabel3")
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        resources.ApplyResources(Me.ToolStripStatusLabel4, "ToolStripStatusLabel4")
        '
        'ToolStripStatusLabel13
        '
        resources.ApplyResources(Me.ToolStripStatusLabel13, "ToolStripStatusLabel13")
        Me.ToolStripStatusLabel13.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        '
        'ComboBoxItem1
        '
        Me.ComboBoxItem1.ComboWidth = 128
        Me.ComboBoxItem1.DropDownHeight = 106
        Me.ComboBoxItem1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.ComboBoxItem1.GlobalName = "bAddress"
        Me.ComboBoxItem1.ItemHeight = 17
        Me.ComboBoxItem1.Name = "ComboBoxItem1"
        Me.ComboBoxItem1.Stretch = True
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me.GroupBox1
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Border.Class = "TextBoxBorder"
        Me.TextBox7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.Highlighter2.SetHighlightOnFocus(Me.TextBox7, CType(resources.GetObject("TextBox7.HighlightOnFocus"), Boolean))
        Me.highlighter1.SetHighlightOnFocus(Me.TextBox7, CType(resources.GetObject("TextBox7.HighlightOnFocus1"), Boolean))
        Me.TextBox7.Name = "TextBox7"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.Border.Class = "TextBoxBorder"
        Me.TextBox6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.Highlighter2.SetHighlightOnFocus(Me.TextBox6, CType(resources.GetObject("TextBox6.HighlightOnFocus"), Boolean))
        Me.highlighter1.SetHighlightOnFocus(Me.TextBox6, CType(resources.GetObject("TextBox6.HighlightOnFocus1"), Boolean))
        Me.TextBox6.Name = "TextBox6"
        '
        'TextBoxX1
        '
        resources.ApplyResources(Me.TextBoxX1, "TextBoxX1")
        Me.TextBoxX1.BackColor = System.Drawing.Color.White
        Me.TextBoxX1.Border.Class = "TextBoxBorder"
        Me.TextBoxX1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX1.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX1.Name = "TextBoxX1"
        '
        'GroupBox10
        '
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox10.Controls.Add(Me.Button8)
        Me.GroupBox10.Controls.Add(Me.Label221)
        Me.GroupBox10.Controls.Add(Me.Label220)
        Me.GroupBox10.Controls.Add(Me.Label219)
        Me.GroupBox10.Controls.Add(Me.Label211)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.Button8.Tag = ""
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label221
        '
        resources.ApplyResources(Me.Label221, "Label221")
        Me.Label221.Name = "Label221"
        '
        'Label220
        '
        resources.ApplyResources(Me.Label220, "Label220")
        Me.Label220.Name = "Label220"
        '
        'Label219
        '
        resources.ApplyResources(Me.Label219, "Label219")
        Me.Label219.Name = "Label219"
        '
        'Label211
        '
        resources.ApplyResources(Me.Label211, "Label211")
        Me.Label211.ForeColor = System.Drawing.Color.Red
        Me.Label211.Name = "Label211"
        '
        'GroupBox12
        '
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox12.Controls.Add(Me.Button20)
        Me.GroupBox12.Controls.Add(Me.Label11)
        Me.GroupBox12.ForeColor = System.Drawing.Color.Red
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabStop = False
        '
        'Button20
        '
        resources.ApplyResources(Me.Button20, "Button20")
        Me.Button20.ForeColor = System.Drawing.Color.Black
        Me.Button20.Name = "Button20"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        '
        'GroupPanel1
        '
        resources.ApplyResources(Me.GroupPanel1, "GroupPanel1")
        Me.GroupPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.GroupPanel1.Controls.Add(Me.TextBoxX1)
        Me.GroupPanel1.Controls.Add(Me.ButtonX1)
        Me.GroupPanel1.Controls.Add(Me.Label28)
        Me.GroupPanel1.Controls.Add(Me.buttonX11)
        Me.GroupPanel1.Controls.Add(Me.Label25)
        Me.GroupPanel1.Controls.Add(Me.ButtonX3)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColor = System.Drawing.Color.Red
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.ButtonX1.FocusCuesEnabled = False
        resources.ApplyResources(Me.ButtonX1, "ButtonX1")
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.TextColor = System.Drawing.Color.White
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Name = "Label28"
        '
        'buttonX11
        '
        Me.buttonX11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.buttonX11.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.buttonX11.FocusCuesEnabled = False
        resources.ApplyResources(Me.buttonX11, "buttonX11")
        Me.buttonX11.Name = "buttonX11"
        Me.buttonX11.TextColor = System.Drawing.Color.White
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Name = "Label25"
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.ButtonX3.FocusCuesEnabled = False
        resources.ApplyResources(Me.ButtonX3, "ButtonX3")
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.TextColor = System.Drawing.Color.White
        '
        'Groupbox7
        '
        resources.ApplyResources(Me.Groupbox7, "Groupbox7")
        Me.Groupbox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Groupbox7.CanvasColor = System.Drawing.SystemColors.Control
        Me.Groupbox7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Groupbox7.Controls.Add(Me.GroupPanel3)
        Me.Groupbox7.Controls.Add(Me.ComboBox1)
        Me.Groupbox7.Controls.Add(Me.Label29)
        Me.Groupbox7.Name = "Groupbox7"
        Me.Groupbox7.Style.BackColorGradientAngle = 90
        Me.Groupbox7.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Groupbox7.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Groupbox7.Style.BorderBottomWidth = 1
        Me.Groupbox7.Style.BorderColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.Groupbox7.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Groupbox7.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Groupbox7.Style.BorderLeftWidth = 1
        Me.Groupbox7.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Groupbox7.Style.BorderRightWidth = 1
        Me.Groupbox7.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Groupbox7.Style.BorderTopWidth = 1
        Me.Groupbox7.Style.CornerDiameter = 4
        Me.Groupbox7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.Groupbox7.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Groupbox7.Style.TextColor = System.Drawing.Color.Red
        Me.Groupbox7.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.Groupbox7.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Groupbox7.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'GroupPanel3
        '
        resources.ApplyResources(Me.GroupPanel3, "GroupPanel3")
        Me.GroupPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.GroupPanel3.Controls.Add(Me.ButtonX5)
        Me.GroupPanel3.Controls.Add(Me.ButtonX6)
        Me.GroupPanel3.Controls.Add(Me.TextBox7)
        Me.GroupPanel3.Controls.Add(Me.TextBox6)
        Me.GroupPanel3.Controls.Add(Me.Label27)
        Me.GroupPanel3.Controls.Add(Me.Label30)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel3.Style.BackColorGradientAngle = 90
        Me.GroupPanel3.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderBottomWidth = 1
        Me.GroupPanel3.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderLeftWidth = 1
        Me.GroupPanel3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderRightWidth = 1
        Me.GroupPanel3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderTopWidth = 1
        Me.GroupPanel3.Style.CornerDiameter = 4
        Me.GroupPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel3.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel3.Style.TextColor = System.Drawing.SystemColors.HotTrack
        Me.GroupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        resources.ApplyResources(Me.ButtonX5, "ButtonX5")
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        Me.ButtonX5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        resources.ApplyResources(Me.ButtonX6, "ButtonX6")
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        Me.ButtonX6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.Orange
        Me.Label27.Name = "Label27"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.Orange
        Me.Label30.Name = "Label30"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1")})
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Name = "Label29"
        '
        'GroupBox11
        '
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox11.Controls.Add(Me.Label171)
        Me.GroupBox11.Controls.Add(Me.Label168)
        Me.GroupBox11.Controls.Add(Me.Label169)
        Me.GroupBox11.Controls.Add(Me.Label170)
        Me.GroupBox11.Controls.Add(Me.Button9)
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'Label171
        '
        resources.ApplyResources(Me.Label171, "Label171")
        Me.Label171.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label171.Name = "Label171"
        '
        'Label168
        '
        Me.Label168.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Label168, "Label168")
        Me.Label168.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label168.Name = "Label168"
        '
        'Label169
        '
        resources.ApplyResources(Me.Label169, "Label169")
        Me.Label169.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label169.Name = "Label169"
        '
        'Label170
        '
        resources.ApplyResources(Me.Label170, "Label170")
        Me.Label170.Name = "Label170"
        '
        'Button9
        '
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Name = "Button9"
        '
        'superValidator1
        '
        Me.superValidator1.ContainerControl = Me.GroupBox2
        Me.superValidator1.ErrorProvider = Me.errorProvider1
        Me.superValidator1.Highlighter = Me.Highlighter2
        Me.superValidator1.SteppedValidation = True
        Me.superValidator1.ValidationType = DevComponents.DotNetBar.Validator.eValidationType.ValidatingEventPerControl
        '
        'RequiredFieldValidator1
        '
        resources.ApplyResources(Me.RequiredFieldValidator1, "RequiredFieldValidator1")
        Me.RequiredFieldValidator1.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'errorProvider1
        '
        Me.errorProvider1.ContainerControl = Me
        resources.ApplyResources(Me.errorProvider1, "errorProvider1")
        '
        'Highlighter2
        '
        Me.Highlighter2.ContainerControl = Me.GroupBox2
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DereferenceLinks = False
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        'DataGridViewTextBoxColumn1
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn10
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column1
        '
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column15
        '
        resources.ApplyResources(Me.Column15, "Column15")
        Me.Column15.Name = "Column15"
        '
        'Column12
        '
        resources.ApplyResources(Me.Column12, "Column12")
        Me.Column12.Name = "Column12"
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column13
        '
        resources.ApplyResources(Me.Column13, "Column13")
        Me.Column13.Name = "Column13"
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column7
        '
        resources.ApplyResources(Me.Column7, "Column7")
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column8
        '
        resources.ApplyResources(Me.Column8, "Column8")
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        resources.ApplyResources(Me.Column9, "Column9")
        Me.Column9.Name = "Column9"
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column10
        '
        resources.ApplyResources(Me.Column10, "Column10")
        Me.Column10.Name = "Column10"
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Form132
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.mainmenu)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.Groupbox7)
        Me.Controls.Add(Me.GroupBox11)
        Me.Name = "Form132"
        Me.Panel1.ResumeLayout(False)
        CType(Me.mainmenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        CType(Me.AxWebBrowser2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.SuperTabControlPanel3.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.AxWebBrowser3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        CType(Me.axWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.Groupbox7.ResumeLayout(False)
        Me.Groupbox7.PerformLayout()
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel3.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.errorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
