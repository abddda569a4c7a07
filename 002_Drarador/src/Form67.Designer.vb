Partial Class Form67
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrintDocument10 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents Label42 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents PrintDocument11 As Printing.PrintDocument
    Friend WithEvents Button31 As Button
    Friend WithEvents Process2 As Process
    Friend WithEvents Label5 As Label
    Friend WithEvents ToolStripLabel7 As ToolStripLabel
    Friend WithEvents ToolStripComboBox4 As ToolStripComboBox
    Friend WithEvents ToolStripComboBox5 As ToolStripComboBox
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripLabel10 As ToolStripLabel
    Friend WithEvents ToolStripComboBox6 As ToolStripComboBox
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents Label54 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label51 As Label
    Private WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Private WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Private WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Private WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents Process3 As Process
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label60 As Label
    Friend WithEvents DataGridViewTextBoxColumn24 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.SwitchButton1 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.SwitchButton2 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.TabControl3 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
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
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox3 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripMenuItem88 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox4 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripComboBox5 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel10 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox6 = New System.Windows.Forms.ToolStripComboBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.أوامرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.styleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument4 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument5 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument6 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument7 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument8 = New System.Drawing.Printing.PrintDocument()
        Me.Process1 = New System.Diagnostics.Process()
        Me.PrintDocument9 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument10 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument11 = New System.Drawing.Printing.PrintDocument()
        Me.Process2 = New System.Diagnostics.Process()
        Me.Process3 = New System.Diagnostics.Process()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox23.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl3.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(134, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(260, 58)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(386, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(512, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(638, 58)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 5
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(794, 58)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 85)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(134, 85)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(260, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(386, 85)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(512, 85)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(618, 85)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 26)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(724, 85)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(830, 85)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = "4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 117)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 15
        Me.Button5.Text = "5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(114, 117)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 26)
        Me.Button6.TabIndex = 16
        Me.Button6.Text = "6"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(220, 117)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 17
        Me.Button7.Text = "7"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(326, 117)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 26)
        Me.Button8.TabIndex = 18
        Me.Button8.Text = "8"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(432, 117)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 26)
        Me.Button9.TabIndex = 19
        Me.Button9.Text = "9"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(538, 117)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 26)
        Me.Button11.TabIndex = 20
        Me.Button11.Text = "فتح درج النقود"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(644, 117)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(100, 26)
        Me.Button12.TabIndex = 21
        Me.Button12.Text = "0"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(750, 117)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.TabIndex = 22
        Me.Label25.Text = ""
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(876, 117)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(100, 26)
        Me.Button10.TabIndex = 23
        Me.Button10.Text = "مسح"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(8, 149)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 26)
        Me.Button13.TabIndex = 24
        Me.Button13.Text = "عرض المبلغ على شاشة الزبون"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(114, 149)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 25
        Me.Label28.Text = ""
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Button52)
        Me.GroupBox23.Controls.Add(Me.Button51)
        Me.GroupBox23.Controls.Add(Me.Label218)
        Me.GroupBox23.Controls.Add(Me.Label186)
        Me.GroupBox23.Controls.Add(Me.Label185)
        Me.GroupBox23.Controls.Add(Me.Label191)
        Me.GroupBox23.Controls.Add(Me.Label34)
        Me.GroupBox23.Location = New System.Drawing.Point(8, 58)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(600, 80)
        Me.GroupBox23.TabIndex = 26
        Me.GroupBox23.Text = "النسخة التجريبية"
        Me.GroupBox23.Visible = False
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(8, 20)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(100, 26)
        Me.Button52.TabIndex = 0
        Me.Button52.Text = ""
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(114, 20)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(100, 26)
        Me.Button51.TabIndex = 1
        Me.Button51.Text = ""
        '
        'Label218
        '
        Me.Label218.Location = New System.Drawing.Point(220, 20)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(120, 20)
        Me.Label218.TabIndex = 2
        Me.Label218.Text = ""
        '
        'Label186
        '
        Me.Label186.Location = New System.Drawing.Point(346, 20)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(120, 20)
        Me.Label186.TabIndex = 3
        Me.Label186.Text = ""
        '
        'Label185
        '
        Me.Label185.Location = New System.Drawing.Point(472, 20)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(120, 20)
        Me.Label185.TabIndex = 4
        Me.Label185.Text = ""
        '
        'Label191
        '
        Me.Label191.Location = New System.Drawing.Point(8, 52)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(120, 20)
        Me.Label191.TabIndex = 5
        Me.Label191.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(134, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "حفظ"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(240, 149)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 27
        Me.Label29.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(366, 149)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(492, 149)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 20)
        Me.Label38.TabIndex = 29
        Me.Label38.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(618, 149)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 30
        Me.Label39.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(744, 149)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 31
        Me.Label40.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 181)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 20)
        Me.Label41.TabIndex = 32
        Me.Label41.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(134, 181)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 20)
        Me.Label43.TabIndex = 33
        Me.Label43.Text = ""
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(260, 181)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(100, 26)
        Me.Button14.TabIndex = 34
        Me.Button14.Text = "حذف السطر"
        '
        'Label163
        '
        Me.Label163.Location = New System.Drawing.Point(366, 181)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(120, 20)
        Me.Label163.TabIndex = 35
        Me.Label163.Text = ""
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(492, 181)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 36
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(648, 181)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 37
        Me.Label30.Text = ""
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(774, 181)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(100, 26)
        Me.Button15.TabIndex = 38
        Me.Button15.Text = "زيادة الكمية"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(880, 181)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(100, 26)
        Me.Button16.TabIndex = 39
        Me.Button16.Text = "إنقاص الكمية"
        '
        'SwitchButton1
        '
        Me.SwitchButton1.Location = New System.Drawing.Point(8, 213)
        Me.SwitchButton1.Name = "SwitchButton1"
        Me.SwitchButton1.Size = New System.Drawing.Size(100, 22)
        Me.SwitchButton1.TabIndex = 40
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(260, 1077)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(450, 150)
        Me.ListView1.TabIndex = 41
        Me.ListView1.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "الرقم"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "الاسم"
        Me.ColumnHeader2.Width = 100
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(114, 213)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 26)
        Me.Button17.TabIndex = 42
        Me.Button17.Text = "."
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(220, 213)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(100, 26)
        Me.Button18.TabIndex = 43
        Me.Button18.Text = "00"
        '
        'SwitchButton2
        '
        Me.SwitchButton2.Location = New System.Drawing.Point(326, 213)
        Me.SwitchButton2.Name = "SwitchButton2"
        Me.SwitchButton2.Size = New System.Drawing.Size(100, 22)
        Me.SwitchButton2.TabIndex = 44
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(432, 213)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(100, 26)
        Me.Button19.TabIndex = 45
        Me.Button19.Text = "بحث عن مادة"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(538, 213)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(100, 26)
        Me.Button20.TabIndex = 46
        Me.Button20.Text = "الدفع"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(644, 213)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(770, 213)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(8, 245)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 49
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(164, 245)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(100, 26)
        Me.Button21.TabIndex = 50
        Me.Button21.Text = "بطاقة عضوية"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(270, 245)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 51
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(426, 245)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 52
        Me.Label44.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(552, 245)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(150, 20)
        Me.TextBox8.TabIndex = 53
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(708, 245)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 54
        Me.Label45.Text = ""
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(834, 245)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 55
        Me.Label47.Text = ""
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 277)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 20)
        Me.Label48.TabIndex = 56
        Me.Label48.Text = ""
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(134, 277)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(100, 26)
        Me.Button22.TabIndex = 57
        Me.Button22.Text = "+5"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(240, 277)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(100, 26)
        Me.Button23.TabIndex = 58
        Me.Button23.Text = "+10"
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(346, 277)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(100, 26)
        Me.Button24.TabIndex = 59
        Me.Button24.Text = "+20"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(452, 277)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(100, 26)
        Me.Button25.TabIndex = 60
        Me.Button25.Text = "+50"
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(558, 277)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(100, 26)
        Me.Button26.TabIndex = 61
        Me.Button26.Text = "+100"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(664, 277)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(100, 26)
        Me.Button27.TabIndex = 62
        Me.Button27.Text = "+200"
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(770, 277)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(100, 26)
        Me.Button28.TabIndex = 63
        Me.Button28.Text = "+500"
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(876, 277)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(100, 26)
        Me.Button29.TabIndex = 64
        Me.Button29.Text = "+1000"
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(8, 309)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(100, 26)
        Me.Button30.TabIndex = 65
        Me.Button30.Text = "+1"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(114, 309)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 20)
        Me.Label50.TabIndex = 66
        Me.Label50.Text = "نسبة الخصم %"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(240, 309)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(150, 20)
        Me.TextBox10.TabIndex = 67
        '
        'PanelEx1
        '
        Me.PanelEx1.Location = New System.Drawing.Point(396, 309)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(200, 40)
        Me.PanelEx1.TabIndex = 68
        '
        'PanelEx2
        '
        Me.PanelEx2.Location = New System.Drawing.Point(602, 309)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(200, 40)
        Me.PanelEx2.TabIndex = 69
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(808, 309)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 20)
        Me.Label35.TabIndex = 70
        Me.Label35.Text = "فاتورة جديدة"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 355)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 20)
        Me.Label37.TabIndex = 71
        Me.Label37.Text = "طباعة"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(134, 355)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 72
        Me.Label36.Text = "حذف"
        '
        'PanelEx3
        '
        Me.PanelEx3.Location = New System.Drawing.Point(260, 355)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(200, 40)
        Me.PanelEx3.TabIndex = 73
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.PictureBox7)
        Me.Panel1.Location = New System.Drawing.Point(466, 355)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(324, 178)
        Me.Panel1.TabIndex = 74
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox3.TabIndex = 0
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(112, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox4.TabIndex = 1
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(218, 6)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox5.TabIndex = 2
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(6, 92)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox6.TabIndex = 3
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(112, 92)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox7.TabIndex = 4
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabControlPanel3)
        Me.TabControl3.Controls.Add(Me.TabControlPanel4)
        Me.TabControl3.Controls.Add(Me.TabControlPanel1)
        Me.TabControl3.Location = New System.Drawing.Point(8, 539)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.Size = New System.Drawing.Size(962, 328)
        Me.TabControl3.TabIndex = 75
        Me.TabControl3.SelectedTabIndex = 0
        Me.TabControl3.Tabs.Add(Me.TabItem3)
        Me.TabControl3.Tabs.Add(Me.TabItem4)
        Me.TabControl3.Tabs.Add(Me.TabItem1)
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.DataGridView1)
        Me.TabControlPanel3.Controls.Add(Me.RadioButton3)
        Me.TabControlPanel3.Controls.Add(Me.RadioButton4)
        Me.TabControlPanel3.Controls.Add(Me.RadioButton1)
        Me.TabControlPanel3.Controls.Add(Me.Label33)
        Me.TabControlPanel3.Controls.Add(Me.Label46)
        Me.TabControlPanel3.Controls.Add(Me.PictureBox2)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column15, Me.Column13, Me.Column21, Me.Column3, Me.Column4, Me.Column19, Me.Column7, Me.Column8, Me.Column9, Me.Column16, Me.Column18, Me.Column10, Me.Column12, Me.Column17, Me.Column5, Me.Column6, Me.Column11, Me.Column14, Me.Column20, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25})
        Me.DataGridView1.Location = New System.Drawing.Point(6, 6)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(760, 200)
        Me.DataGridView1.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = ""
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = ""
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = ""
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = ""
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = ""
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = ""
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = ""
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = ""
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = ""
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = ""
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = ""
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = ""
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = ""
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = ""
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = ""
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = ""
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = ""
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = ""
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = ""
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = ""
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = ""
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = ""
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = ""
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = ""
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = ""
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        '
        'Column1
        '
        Me.Column1.HeaderText = "رقم المادة"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "اسم المادة"
        Me.Column2.Name = "Column2"
        '
        'Column15
        '
        Me.Column15.HeaderText = "اسم المادة"
        Me.Column15.Name = "Column15"
        '
        'Column13
        '
        Me.Column13.HeaderText = "المستودع"
        Me.Column13.Name = "Column13"
        '
        'Column21
        '
        Me.Column21.HeaderText = "الرقم التسلسلي"
        Me.Column21.Name = "Column21"
        '
        'Column3
        '
        Me.Column3.HeaderText = "الكمية"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "الوحدة"
        Me.Column4.Name = "Column4"
        '
        'Column19
        '
        Me.Column19.HeaderText = "الوحدة"
        Me.Column19.Name = "Column19"
        '
        'Column7
        '
        Me.Column7.HeaderText = "سعر المستهلك"
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.HeaderText = "الخصم"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "السعر بعد التخفيض"
        Me.Column9.Name = "Column9"
        '
        'Column16
        '
        Me.Column16.HeaderText = "نسبة الضريبة"
        Me.Column16.Name = "Column16"
        '
        'Column18
        '
        Me.Column18.HeaderText = "قيمة الضريبة"
        Me.Column18.Name = "Column18"
        '
        'Column10
        '
        Me.Column10.HeaderText = "الإجمالي"
        Me.Column10.Name = "Column10"
        '
        'Column12
        '
        Me.Column12.HeaderText = "الإجمالي قبل التخفيض"
        Me.Column12.Name = "Column12"
        '
        'Column17
        '
        Me.Column17.HeaderText = "التكلفة"
        Me.Column17.Name = "Column17"
        '
        'Column5
        '
        Me.Column5.HeaderText = "رقم القسم"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "القسم"
        Me.Column6.Name = "Column6"
        '
        'Column11
        '
        Me.Column11.HeaderText = "طابعة القسم"
        Me.Column11.Name = "Column11"
        '
        'Column14
        '
        Me.Column14.HeaderText = "رصيد المستودع"
        Me.Column14.Name = "Column14"
        '
        'Column20
        '
        Me.Column20.HeaderText = "سعر الوحدة شامل التخفيض"
        Me.Column20.Name = "Column20"
        '
        'Column22
        '
        Me.Column22.HeaderText = "الإجمالي شامل الضريبة"
        Me.Column22.Name = "Column22"
        '
        'Column23
        '
        Me.Column23.HeaderText = "نوع الضريبة"
        Me.Column23.Name = "Column23"
        '
        'Column24
        '
        Me.Column24.HeaderText = "أدنى سعر بيع"
        Me.Column24.Name = "Column24"
        '
        'Column25
        '
        Me.Column25.HeaderText = "سعر المستهلك"
        Me.Column25.Name = "Column25"
        '
        'Column26
        '
        Me.Column26.HeaderText = "سعر الشراء"
        Me.Column26.Name = "Column26"
        '
        'Column27
        '
        Me.Column27.HeaderText = "إجمالي التكلفة"
        Me.Column27.Name = "Column27"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(772, 6)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.Text = ""
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(6, 212)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton4.TabIndex = 2
        Me.RadioButton4.Text = ""
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(152, 212)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton1.TabIndex = 3
        Me.RadioButton1.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(298, 212)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = ""
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(424, 212)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 20)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(550, 212)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox2.TabIndex = 6
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "الدفع"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.ComboBox12)
        Me.TabControlPanel4.Controls.Add(Me.TextBox9)
        Me.TabControlPanel4.Controls.Add(Me.Label93)
        Me.TabControlPanel4.Controls.Add(Me.Label92)
        Me.TabControlPanel4.Controls.Add(Me.Label91)
        Me.TabControlPanel4.Controls.Add(Me.Label77)
        Me.TabControlPanel4.Controls.Add(Me.Label76)
        Me.TabControlPanel4.Controls.Add(Me.Label75)
        Me.TabControlPanel4.Controls.Add(Me.TextBox29)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox18)
        Me.TabControlPanel4.Controls.Add(Me.TextBox26)
        Me.TabControlPanel4.Controls.Add(Me.Label73)
        Me.TabControlPanel4.Controls.Add(Me.TextBox27)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox17)
        Me.TabControlPanel4.Controls.Add(Me.TextBox24)
        Me.TabControlPanel4.Controls.Add(Me.Label72)
        Me.TabControlPanel4.Controls.Add(Me.TextBox25)
        Me.TabControlPanel4.Controls.Add(Me.ComboBox16)
        Me.TabControlPanel4.Controls.Add(Me.Label71)
        Me.TabControlPanel4.Controls.Add(Me.Label70)
        Me.TabControlPanel4.Controls.Add(Me.Label69)
        Me.TabControlPanel4.Controls.Add(Me.Label68)
        Me.TabControlPanel4.Controls.Add(Me.TextBox22)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel4.TabItem = Me.TabItem4
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(6, 6)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox12.TabIndex = 0
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(162, 6)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(150, 20)
        Me.TextBox9.TabIndex = 1
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(318, 6)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(120, 20)
        Me.Label93.TabIndex = 2
        Me.Label93.Text = "رقم التفويض"
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(444, 6)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(120, 20)
        Me.Label92.TabIndex = 3
        Me.Label92.Text = ""
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(570, 6)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(120, 20)
        Me.Label91.TabIndex = 4
        Me.Label91.Text = ""
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(696, 6)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(120, 20)
        Me.Label77.TabIndex = 5
        Me.Label77.Text = ""
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(822, 6)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(120, 20)
        Me.Label76.TabIndex = 6
        Me.Label76.Text = ""
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(6, 33)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(120, 20)
        Me.Label75.TabIndex = 7
        Me.Label75.Text = ""
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(132, 33)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(150, 20)
        Me.TextBox29.TabIndex = 8
        '
        'ComboBox18
        '
        Me.ComboBox18.Location = New System.Drawing.Point(288, 33)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox18.TabIndex = 9
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(444, 33)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(150, 20)
        Me.TextBox26.TabIndex = 10
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(600, 33)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(120, 20)
        Me.Label73.TabIndex = 11
        Me.Label73.Text = ""
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(726, 33)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(150, 20)
        Me.TextBox27.TabIndex = 12
        '
        'ComboBox17
        '
        Me.ComboBox17.Location = New System.Drawing.Point(6, 60)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox17.TabIndex = 13
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(162, 60)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(150, 20)
        Me.TextBox24.TabIndex = 14
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(318, 60)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 20)
        Me.Label72.TabIndex = 15
        Me.Label72.Text = ""
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(444, 60)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(150, 20)
        Me.TextBox25.TabIndex = 16
        '
        'ComboBox16
        '
        Me.ComboBox16.Location = New System.Drawing.Point(600, 60)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox16.TabIndex = 17
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(756, 60)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(120, 20)
        Me.Label71.TabIndex = 18
        Me.Label71.Text = ""
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(6, 87)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(120, 20)
        Me.Label70.TabIndex = 19
        Me.Label70.Text = ""
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(132, 87)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(120, 20)
        Me.Label69.TabIndex = 20
        Me.Label69.Text = ""
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(258, 87)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 20)
        Me.Label68.TabIndex = 21
        Me.Label68.Text = ""
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(384, 87)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(150, 20)
        Me.TextBox22.TabIndex = 22
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "البطاقات"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.ListView2)
        Me.TabControlPanel1.Controls.Add(Me.PictureBox1)
        Me.TabControlPanel1.Controls.Add(Me.TextBox11)
        Me.TabControlPanel1.Controls.Add(Me.TextBox12)
        Me.TabControlPanel1.Controls.Add(Me.PictureBox9)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Size = New System.Drawing.Size(0, 0)
        Me.TabControlPanel1.TabItem = Me.TabItem1
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox1.TabIndex = 0
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(112, 6)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(150, 20)
        Me.TextBox11.TabIndex = 1
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(268, 6)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(150, 20)
        Me.TextBox12.TabIndex = 2
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(112, 26)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(450, 150)
        Me.ListView2.TabIndex = 3
        Me.ListView2.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "رقم البطاقة"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "الجوال"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "اسم العميل"
        Me.ColumnHeader5.Width = 100
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(424, 6)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox9.TabIndex = 4
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "الفاتورة"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripLabel1, Me.ToolStripComboBox1, Me.ToolStripComboBox2, Me.ToolStripLabel2, Me.ToolStripLabel3, Me.ToolStripLabel4, Me.ToolStripComboBox3, Me.ToolStripLabel5, Me.ToolStripLabel6, Me.ToolStripMenuItem88, Me.ToolStripLabel8, Me.ToolStripLabel9, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.ToolStripSeparator1, Me.ToolStripSeparator2, Me.ToolStripLabel7, Me.ToolStripComboBox4, Me.ToolStripComboBox5, Me.ToolStripSeparator5, Me.ToolStripLabel10, Me.ToolStripComboBox6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 76
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "طباعة"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = ""
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "فاتورة جديدة"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "الفرع"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "المستخدم"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = ""
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Text = ""
        '
        'ToolStripComboBox3
        '
        Me.ToolStripComboBox3.Name = "ToolStripComboBox3"
        Me.ToolStripComboBox3.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Text = "عدد المواد"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Text = ""
        '
        'ToolStripMenuItem88
        '
        Me.ToolStripMenuItem88.Name = "ToolStripMenuItem88"
        Me.ToolStripMenuItem88.Text = "خيارات"
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Text = "المعدل"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Text = ""
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Text = "المستودع"
        '
        'ToolStripComboBox4
        '
        Me.ToolStripComboBox4.Name = "ToolStripComboBox4"
        Me.ToolStripComboBox4.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripComboBox5
        '
        Me.ToolStripComboBox5.Name = "ToolStripComboBox5"
        Me.ToolStripComboBox5.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel10
        '
        Me.ToolStripLabel10.Name = "ToolStripLabel10"
        Me.ToolStripLabel10.Text = "الصندوق"
        '
        'ToolStripComboBox6
        '
        Me.ToolStripComboBox6.Name = "ToolStripComboBox6"
        Me.ToolStripComboBox6.Size = New System.Drawing.Size(100, 25)
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(8, 873)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox8.TabIndex = 77
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(114, 873)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 20)
        Me.Label42.TabIndex = 78
        Me.Label42.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(240, 873)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 79
        Me.Label31.Text = "الضريبة"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(366, 873)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(100, 26)
        Me.Button31.TabIndex = 80
        Me.Button31.Text = "تقريب"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(472, 873)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(598, 873)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 82
        Me.Label54.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(724, 873)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 83
        Me.Label27.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(850, 873)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 20)
        Me.Label56.TabIndex = 84
        Me.Label56.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 959)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 85
        Me.Label26.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(134, 959)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 20)
        Me.Label51.TabIndex = 86
        Me.Label51.Text = ""
        '
        'GroupPanel2
        '
        Me.GroupPanel2.Controls.Add(Me.TextBox13)
        Me.GroupPanel2.Controls.Add(Me.ButtonX1)
        Me.GroupPanel2.Controls.Add(Me.PictureBox10)
        Me.GroupPanel2.Location = New System.Drawing.Point(614, 58)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(268, 148)
        Me.GroupPanel2.TabIndex = 87
        Me.GroupPanel2.Text = ""
        Me.GroupPanel2.Visible = False
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(6, 6)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(150, 20)
        Me.TextBox13.TabIndex = 0
        '
        'ButtonX1
        '
        Me.ButtonX1.Location = New System.Drawing.Point(162, 6)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(100, 26)
        Me.ButtonX1.TabIndex = 1
        Me.ButtonX1.Text = "إغلاق"
        '
        'PictureBox10
        '
        Me.PictureBox10.Location = New System.Drawing.Point(6, 38)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox10.TabIndex = 2
        '
        'PanelEx4
        '
        Me.PanelEx4.Location = New System.Drawing.Point(260, 959)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(200, 40)
        Me.PanelEx4.TabIndex = 88
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(466, 959)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 20)
        Me.Label49.TabIndex = 89
        Me.Label49.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(592, 959)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 90
        Me.Label19.Text = ""
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(718, 959)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 20)
        Me.Label52.TabIndex = 91
        Me.Label52.Text = ""
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(844, 959)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 20)
        Me.Label53.TabIndex = 92
        Me.Label53.Text = ""
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(8, 1005)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 20)
        Me.Label55.TabIndex = 93
        Me.Label55.Text = ""
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(134, 1005)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 20)
        Me.Label67.TabIndex = 94
        Me.Label67.Text = ""
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(260, 1005)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(150, 20)
        Me.TextBox32.TabIndex = 95
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(416, 1005)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 96
        Me.Label59.Text = ""
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(542, 1005)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(120, 20)
        Me.Label65.TabIndex = 97
        Me.Label65.Text = ""
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(668, 1005)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(150, 20)
        Me.TextBox31.TabIndex = 98
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(824, 1005)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(150, 20)
        Me.TextBox14.TabIndex = 99
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.Label79)
        Me.GroupPanel1.Controls.Add(Me.ButtonX2)
        Me.GroupPanel1.Controls.Add(Me.TextBox16)
        Me.GroupPanel1.Controls.Add(Me.TextBox15)
        Me.GroupPanel1.Controls.Add(Me.RadioButton5)
        Me.GroupPanel1.Controls.Add(Me.RadioButton2)
        Me.GroupPanel1.Controls.Add(Me.ComboBox1)
        Me.GroupPanel1.Location = New System.Drawing.Point(8, 58)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(550, 89)
        Me.GroupPanel1.TabIndex = 100
        Me.GroupPanel1.Text = ""
        Me.GroupPanel1.Visible = False
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(6, 6)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 20)
        Me.Label79.TabIndex = 0
        Me.Label79.Text = ""
        '
        'ButtonX2
        '
        Me.ButtonX2.Location = New System.Drawing.Point(132, 6)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(100, 26)
        Me.ButtonX2.TabIndex = 1
        Me.ButtonX2.Text = "عرض"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(238, 6)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(150, 20)
        Me.TextBox16.TabIndex = 2
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(394, 6)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(150, 20)
        Me.TextBox15.TabIndex = 3
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(6, 38)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "حسب الأرقام"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(152, 38)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton2.TabIndex = 5
        Me.RadioButton2.Text = "حسب الفرع"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(298, 38)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 6
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(8, 1031)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 20)
        Me.Label57.TabIndex = 101
        Me.Label57.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(134, 1031)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.TabIndex = 102
        Me.Label60.Text = ""
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(260, 1031)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(150, 20)
        Me.TextBox17.TabIndex = 103
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(416, 1031)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(150, 20)
        Me.TextBox18.TabIndex = 104
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(572, 1031)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(698, 1031)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 106
        Me.Label10.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(824, 1031)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 107
        Me.Label11.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 1057)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.TabIndex = 108
        Me.Label12.Text = ""
        '
        'Label209
        '
        Me.Label209.Location = New System.Drawing.Point(134, 1057)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(120, 20)
        Me.Label209.TabIndex = 109
        Me.Label209.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(260, 1057)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 110
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(416, 1057)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(542, 1057)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(668, 1057)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(794, 1057)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 1083)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 115
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(164, 1083)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 116
        Me.Label2.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(290, 1083)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(416, 1083)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.TabIndex = 118
        Me.Label58.Text = "السابقة"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(542, 1083)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 20)
        Me.Label61.TabIndex = 119
        Me.Label61.Text = "الأخيرة"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(668, 1083)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 120
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(824, 1083)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 20)
        Me.Label62.TabIndex = 121
        Me.Label62.Text = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(8, 1109)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(150, 20)
        Me.TextBox5.TabIndex = 122
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(164, 1109)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 123
        Me.Label15.Text = ""
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.أوامرToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(990, 25)
        Me.MenuStrip1.TabIndex = 124
        '
        'أوامرToolStripMenuItem
        '
        Me.أوامرToolStripMenuItem.Name = "أوامرToolStripMenuItem"
        Me.أوامرToolStripMenuItem.Text = "أوامر"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "الدفع"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "حفظ"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "حذف"
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'styleManager1
        '
        '
        'PrintDocument2
        '
        '
        'PrintDocument3
        '
        '
        'PrintDocument4
        '
        '
        'PrintDocument5
        '
        '
        'PrintDocument6
        '
        '
        'PrintDocument7
        '
        '
        'PrintDocument8
        '
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'PrintDocument9
        '
        '
        'PrintDocument10
        '
        '
        'PrintDocument11
        '
        '
        'Process2
        '
        Me.Process2.StartInfo.Domain = ""
        Me.Process2.StartInfo.LoadUserProfile = False
        Me.Process2.StartInfo.Password = Nothing
        Me.Process2.StartInfo.StandardErrorEncoding = Nothing
        Me.Process2.StartInfo.StandardOutputEncoding = Nothing
        Me.Process2.StartInfo.UserName = ""
        Me.Process2.SynchronizingObject = Me
        '
        'Process3
        '
        Me.Process3.StartInfo.Domain = ""
        Me.Process3.StartInfo.LoadUserProfile = False
        Me.Process3.StartInfo.Password = Nothing
        Me.Process3.StartInfo.StandardErrorEncoding = Nothing
        Me.Process3.StartInfo.StandardOutputEncoding = Nothing
        Me.Process3.StartInfo.UserName = ""
        Me.Process3.SynchronizingObject = Me
        '
        'ToolTip1
        '
        '
        'Timer1
        '
        '
        'Form67
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 720)
        Me.Controls.Add(Me.GroupBox23)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.GroupPanel2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Label163)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.SwitchButton1)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.SwitchButton2)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl3)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.PanelEx4)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label209)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form67"
        Me.Text = "نقطة بيع"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx4.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.TabControlPanel1.PerformLayout()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.TabControlPanel4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.TabControlPanel3.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
