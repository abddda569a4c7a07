Partial Class Form56
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents Label100 As System.Windows.Forms.Label

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.DataGrid6 = New System.Windows.Forms.DataGrid()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.DataGrid3 = New System.Windows.Forms.DataGrid()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.ListBox11 = New System.Windows.Forms.ListBox()
        Me.ListBox12 = New System.Windows.Forms.ListBox()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.ListBox10 = New System.Windows.Forms.ListBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DomainUpDown1 = New System.Windows.Forms.DomainUpDown()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGrid2 = New System.Windows.Forms.DataGrid()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.DataGrid5 = New System.Windows.Forms.DataGrid()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.DataGrid4 = New System.Windows.Forms.DataGrid()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataGrid6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(8, 8)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(100, 26)
        Me.Button10.TabIndex = 0
        Me.Button10.Text = "عرض الحسابات"
        '
        'DataGrid6
        '
        Me.DataGrid6.Location = New System.Drawing.Point(114, 8)
        Me.DataGrid6.Name = "DataGrid6"
        Me.DataGrid6.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid6.TabIndex = 1
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(8, 214)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(120, 20)
        Me.Label101.TabIndex = 2
        Me.Label101.Text = ""
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(134, 214)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(120, 20)
        Me.Label102.TabIndex = 3
        Me.Label102.Text = ""
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(260, 214)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(120, 20)
        Me.Label99.TabIndex = 4
        Me.Label99.Text = ""
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(386, 214)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(120, 20)
        Me.Label103.TabIndex = 5
        Me.Label103.Text = ""
        '
        'GroupBox11
        '
        Me.GroupBox11.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox11.TabIndex = 6
        Me.GroupBox11.Text = ""
        Me.GroupBox11.Visible = False
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(512, 214)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(120, 20)
        Me.Label108.TabIndex = 7
        Me.Label108.Text = ""
        '
        'DataGrid3
        '
        Me.DataGrid3.Location = New System.Drawing.Point(8, 240)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid3.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(774, 240)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = ""
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(8, 446)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(120, 20)
        Me.Label106.TabIndex = 10
        Me.Label106.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(134, 446)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(260, 446)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = ""
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(386, 446)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(120, 20)
        Me.Label109.TabIndex = 13
        Me.Label109.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(512, 446)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(638, 446)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = ""
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(764, 446)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(120, 20)
        Me.Label105.TabIndex = 16
        Me.Label105.Text = ""
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(8, 472)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(120, 20)
        Me.Label107.TabIndex = 17
        Me.Label107.Text = ""
        '
        'GroupBox13
        '
        Me.GroupBox13.Location = New System.Drawing.Point(214, 8)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox13.TabIndex = 18
        Me.GroupBox13.Text = ""
        Me.GroupBox13.Visible = False
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(134, 472)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(120, 20)
        Me.Label110.TabIndex = 19
        Me.Label110.Text = ""
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(260, 472)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(120, 20)
        Me.Label111.TabIndex = 20
        Me.Label111.Text = ""
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(386, 472)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(120, 20)
        Me.Label112.TabIndex = 21
        Me.Label112.Text = ""
        '
        'Label113
        '
        Me.Label113.Location = New System.Drawing.Point(512, 472)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(120, 20)
        Me.Label113.TabIndex = 22
        Me.Label113.Text = ""
        '
        'Label114
        '
        Me.Label114.Location = New System.Drawing.Point(638, 472)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(120, 20)
        Me.Label114.TabIndex = 23
        Me.Label114.Text = ""
        '
        'Label115
        '
        Me.Label115.Location = New System.Drawing.Point(764, 472)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(120, 20)
        Me.Label115.TabIndex = 24
        Me.Label115.Text = ""
        '
        'Label116
        '
        Me.Label116.Location = New System.Drawing.Point(8, 498)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(120, 20)
        Me.Label116.TabIndex = 25
        Me.Label116.Text = ""
        '
        'Label117
        '
        Me.Label117.Location = New System.Drawing.Point(134, 498)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(120, 20)
        Me.Label117.TabIndex = 26
        Me.Label117.Text = ""
        '
        'Label118
        '
        Me.Label118.Location = New System.Drawing.Point(260, 498)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(120, 20)
        Me.Label118.TabIndex = 27
        Me.Label118.Text = ""
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.ListBox7)
        Me.GroupBox14.Controls.Add(Me.TextBox11)
        Me.GroupBox14.Location = New System.Drawing.Point(420, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(166, 48)
        Me.GroupBox14.TabIndex = 28
        Me.GroupBox14.Text = "بحث عن مادة منتجة"
        Me.GroupBox14.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(8, 20)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(150, 20)
        Me.TextBox11.TabIndex = 0
        '
        'ListBox7
        '
        Me.ListBox7.Location = New System.Drawing.Point(8, 20)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(200, 95)
        Me.ListBox7.TabIndex = 1
        Me.ListBox7.Visible = False
        '
        'Label119
        '
        Me.Label119.Location = New System.Drawing.Point(386, 498)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(120, 20)
        Me.Label119.TabIndex = 29
        Me.Label119.Text = "إغلاق"
        '
        'Label120
        '
        Me.Label120.Location = New System.Drawing.Point(512, 498)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(120, 20)
        Me.Label120.TabIndex = 30
        Me.Label120.Text = "اختيار"
        '
        'Label121
        '
        Me.Label121.Location = New System.Drawing.Point(638, 498)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(120, 20)
        Me.Label121.TabIndex = 31
        Me.Label121.Text = ""
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(764, 498)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 26)
        Me.Button11.TabIndex = 32
        Me.Button11.Text = ""
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(870, 498)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(100, 26)
        Me.Button12.TabIndex = 33
        Me.Button12.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(8, 530)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 34
        '
        'ListBox8
        '
        Me.ListBox8.Location = New System.Drawing.Point(164, 530)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(200, 95)
        Me.ListBox8.TabIndex = 35
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(370, 530)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox2.TabIndex = 36
        Me.CheckBox2.Text = "السعر نسبة من التكلفة"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ListBox3)
        Me.GroupBox8.Controls.Add(Me.TextBox10)
        Me.GroupBox8.Location = New System.Drawing.Point(592, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(166, 48)
        Me.GroupBox8.TabIndex = 37
        Me.GroupBox8.Text = "بحث عن مادة أولية"
        Me.GroupBox8.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(8, 20)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(150, 20)
        Me.TextBox10.TabIndex = 0
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(8, 40)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(250, 120)
        Me.ListBox3.TabIndex = 1
        Me.ListBox3.Visible = False
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(516, 530)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(120, 20)
        Me.Label81.TabIndex = 38
        Me.Label81.Text = "إغلاق"
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(642, 530)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(120, 20)
        Me.Label84.TabIndex = 39
        Me.Label84.Text = "اختيار"
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(768, 530)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(120, 20)
        Me.Label85.TabIndex = 40
        Me.Label85.Text = ""
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 631)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 26)
        Me.Button2.TabIndex = 41
        Me.Button2.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(114, 631)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 42
        Me.Button1.Text = ""
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(220, 631)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.TabIndex = 43
        '
        'ListBox9
        '
        Me.ListBox9.Location = New System.Drawing.Point(376, 631)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(200, 95)
        Me.ListBox9.TabIndex = 44
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(582, 631)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(120, 20)
        Me.Label104.TabIndex = 45
        Me.Label104.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(708, 631)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = ""
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(8, 732)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid1.TabIndex = 47
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(774, 732)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 938)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = ""
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(764, 8)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox12.TabIndex = 50
        Me.GroupBox12.Text = ""
        Me.GroupBox12.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(134, 938)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 51
        '
        'Label125
        '
        Me.Label125.Location = New System.Drawing.Point(290, 938)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(120, 20)
        Me.Label125.TabIndex = 52
        Me.Label125.Text = ""
        '
        'GroupBox16
        '
        Me.GroupBox16.Location = New System.Drawing.Point(416, 938)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox16.TabIndex = 53
        Me.GroupBox16.Text = ""
        '
        'Label128
        '
        Me.Label128.Location = New System.Drawing.Point(622, 938)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(120, 20)
        Me.Label128.TabIndex = 54
        Me.Label128.Text = ""
        '
        'Label129
        '
        Me.Label129.Location = New System.Drawing.Point(748, 938)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(120, 20)
        Me.Label129.TabIndex = 55
        Me.Label129.Text = ""
        '
        'Label130
        '
        Me.Label130.Location = New System.Drawing.Point(8, 1004)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(120, 20)
        Me.Label130.TabIndex = 56
        Me.Label130.Text = ""
        '
        'Label131
        '
        Me.Label131.Location = New System.Drawing.Point(134, 1004)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(120, 20)
        Me.Label131.TabIndex = 57
        Me.Label131.Text = ""
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(260, 1004)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(120, 20)
        Me.Label132.TabIndex = 58
        Me.Label132.Text = ""
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(386, 1004)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(150, 20)
        Me.TextBox13.TabIndex = 59
        '
        'Label133
        '
        Me.Label133.Location = New System.Drawing.Point(542, 1004)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(120, 20)
        Me.Label133.TabIndex = 60
        Me.Label133.Text = ""
        '
        'Label136
        '
        Me.Label136.Location = New System.Drawing.Point(668, 1004)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(120, 20)
        Me.Label136.TabIndex = 61
        Me.Label136.Text = ""
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(794, 1004)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(150, 20)
        Me.TextBox14.TabIndex = 62
        '
        'Label137
        '
        Me.Label137.Location = New System.Drawing.Point(8, 1030)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(120, 20)
        Me.Label137.TabIndex = 63
        Me.Label137.Text = ""
        '
        'Label138
        '
        Me.Label138.Location = New System.Drawing.Point(134, 1030)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(120, 20)
        Me.Label138.TabIndex = 64
        Me.Label138.Text = ""
        '
        'ListBox11
        '
        Me.ListBox11.Location = New System.Drawing.Point(386, 1024)
        Me.ListBox11.Name = "ListBox11"
        Me.ListBox11.Size = New System.Drawing.Size(250, 120)
        Me.ListBox11.TabIndex = 65
        Me.ListBox11.Visible = False
        '
        'ListBox12
        '
        Me.ListBox12.Location = New System.Drawing.Point(794, 1024)
        Me.ListBox12.Name = "ListBox12"
        Me.ListBox12.Size = New System.Drawing.Size(250, 120)
        Me.ListBox12.TabIndex = 66
        Me.ListBox12.Visible = False
        '
        'Label140
        '
        Me.Label140.Location = New System.Drawing.Point(260, 1030)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(120, 20)
        Me.Label140.TabIndex = 67
        Me.Label140.Text = "جديد"
        '
        'GroupBox17
        '
        Me.GroupBox17.Location = New System.Drawing.Point(386, 1030)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox17.TabIndex = 68
        Me.GroupBox17.Text = ""
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(592, 1030)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 20)
        Me.Label68.TabIndex = 69
        Me.Label68.Text = ""
        '
        'Label141
        '
        Me.Label141.Location = New System.Drawing.Point(718, 1030)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(120, 20)
        Me.Label141.TabIndex = 70
        Me.Label141.Text = ""
        '
        'Label143
        '
        Me.Label143.Location = New System.Drawing.Point(844, 1030)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(120, 20)
        Me.Label143.TabIndex = 71
        Me.Label143.Text = ""
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.ListBox10)
        Me.GroupBox15.Controls.Add(Me.Label122)
        Me.GroupBox15.Controls.Add(Me.TextBox12)
        Me.GroupBox15.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(342, 149)
        Me.GroupBox15.TabIndex = 72
        Me.GroupBox15.Text = "بحث عن حساب"
        Me.GroupBox15.Visible = False
        '
        'ListBox10
        '
        Me.ListBox10.Location = New System.Drawing.Point(8, 20)
        Me.ListBox10.Name = "ListBox10"
        Me.ListBox10.Size = New System.Drawing.Size(200, 95)
        Me.ListBox10.TabIndex = 0
        '
        'Label122
        '
        Me.Label122.Location = New System.Drawing.Point(214, 20)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(120, 20)
        Me.Label122.TabIndex = 1
        Me.Label122.Text = "إغلاق"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(8, 121)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(150, 20)
        Me.TextBox12.TabIndex = 2
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(8, 1096)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(120, 20)
        Me.Label123.TabIndex = 73
        Me.Label123.Text = "اختيار"
        '
        'Label124
        '
        Me.Label124.Location = New System.Drawing.Point(134, 1096)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(120, 20)
        Me.Label124.TabIndex = 74
        Me.Label124.Text = ""
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(260, 1096)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 26)
        Me.Button13.TabIndex = 75
        Me.Button13.Text = ""
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(366, 1096)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(100, 26)
        Me.Button14.TabIndex = 76
        Me.Button14.Text = ""
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(472, 1096)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(120, 20)
        Me.Label144.TabIndex = 77
        Me.Label144.Text = ""
        '
        'Label145
        '
        Me.Label145.Location = New System.Drawing.Point(598, 1096)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(120, 20)
        Me.Label145.TabIndex = 78
        Me.Label145.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label71)
        Me.GroupBox4.Location = New System.Drawing.Point(356, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(136, 48)
        Me.GroupBox4.TabIndex = 79
        Me.GroupBox4.Text = "تأكيد"
        Me.GroupBox4.Visible = False
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(8, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(120, 20)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = ""
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(724, 1096)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(120, 20)
        Me.Label69.TabIndex = 80
        Me.Label69.Text = "إلغاء"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(850, 1096)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(120, 20)
        Me.Label70.TabIndex = 81
        Me.Label70.Text = "موافق"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(8, 1128)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 20)
        Me.Label72.TabIndex = 82
        Me.Label72.Text = ""
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(134, 1128)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 26)
        Me.Button6.TabIndex = 83
        Me.Button6.Text = "موافق"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(240, 1128)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 84
        Me.Button5.Text = "موافق"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label79)
        Me.GroupBox5.Controls.Add(Me.Button9)
        Me.GroupBox5.Location = New System.Drawing.Point(498, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(242, 54)
        Me.GroupBox5.TabIndex = 85
        Me.GroupBox5.Text = "تنبيه"
        Me.GroupBox5.Visible = False
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(8, 20)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 20)
        Me.Label79.TabIndex = 0
        Me.Label79.Text = ""
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(134, 20)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 26)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "إغلاق"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(346, 1128)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 20)
        Me.Label78.TabIndex = 86
        Me.Label78.Text = "إغلاق"
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(472, 1128)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(120, 20)
        Me.Label80.TabIndex = 87
        Me.Label80.Text = ""
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(598, 1128)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 88
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label82)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(258, 32)
        Me.Panel1.TabIndex = 89
        Me.Panel1.Visible = False
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(6, 6)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(120, 20)
        Me.Label82.TabIndex = 0
        Me.Label82.Text = "إضافة"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(132, 6)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.TabIndex = 1
        Me.Label58.Text = "إضافة"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(754, 1128)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.TabIndex = 90
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(8, 1160)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.TabIndex = 91
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(272, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox6.TabIndex = 92
        Me.GroupBox6.Text = ""
        Me.GroupBox6.Visible = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox8)
        Me.GroupBox9.Controls.Add(Me.ListBox4)
        Me.GroupBox9.Location = New System.Drawing.Point(478, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(216, 149)
        Me.GroupBox9.TabIndex = 93
        Me.GroupBox9.Text = "بحث عن حساب"
        Me.GroupBox9.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(8, 20)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(150, 20)
        Me.TextBox8.TabIndex = 0
        '
        'ListBox4
        '
        Me.ListBox4.Location = New System.Drawing.Point(8, 46)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(200, 95)
        Me.ListBox4.TabIndex = 1
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(164, 1160)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(120, 20)
        Me.Label83.TabIndex = 94
        Me.Label83.Text = "إغلاق"
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(290, 1160)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(120, 20)
        Me.Label90.TabIndex = 95
        Me.Label90.Text = "اختيار"
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(416, 1160)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(120, 20)
        Me.Label91.TabIndex = 96
        Me.Label91.Text = ""
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(542, 1160)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 26)
        Me.Button4.TabIndex = 97
        Me.Button4.Text = ""
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(648, 1160)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.TabIndex = 98
        Me.Button3.Text = ""
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.Items.AddRange(New Object() {"1"})
        Me.DomainUpDown1.Location = New System.Drawing.Point(754, 1160)
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.Size = New System.Drawing.Size(120, 20)
        Me.DomainUpDown1.TabIndex = 99
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(8, 1192)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(120, 20)
        Me.Label94.TabIndex = 100
        Me.Label94.Text = ""
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(134, 1192)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(120, 20)
        Me.Label92.TabIndex = 101
        Me.Label92.Text = ""
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(260, 1192)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(120, 20)
        Me.Label93.TabIndex = 102
        Me.Label93.Text = ""
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(386, 1192)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.TabIndex = 103
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label97)
        Me.GroupBox10.Controls.Add(Me.Button7)
        Me.GroupBox10.Location = New System.Drawing.Point(700, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(242, 54)
        Me.GroupBox10.TabIndex = 104
        Me.GroupBox10.Text = "تأكيد"
        Me.GroupBox10.Visible = False
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(8, 20)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(120, 20)
        Me.Label97.TabIndex = 0
        Me.Label97.Text = ""
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(134, 20)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "موافق"
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(542, 1192)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(120, 20)
        Me.Label95.TabIndex = 105
        Me.Label95.Text = "موافق"
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(668, 1192)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(120, 20)
        Me.Label96.TabIndex = 106
        Me.Label96.Text = "إلغاء"
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(794, 1192)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(120, 20)
        Me.Label98.TabIndex = 107
        Me.Label98.Text = ""
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 1218)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 26)
        Me.Button8.TabIndex = 108
        Me.Button8.Text = "إلغاء"
        '
        'ListBox5
        '
        Me.ListBox5.Location = New System.Drawing.Point(114, 1218)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(200, 95)
        Me.ListBox5.TabIndex = 109
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(320, 1218)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(150, 20)
        Me.TextBox9.TabIndex = 110
        '
        'ListBox6
        '
        Me.ListBox6.Location = New System.Drawing.Point(320, 1238)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(250, 120)
        Me.ListBox6.TabIndex = 111
        Me.ListBox6.Visible = False
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(476, 1218)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(120, 20)
        Me.Label100.TabIndex = 112
        Me.Label100.Text = ""
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(602, 1218)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(120, 20)
        Me.Label77.TabIndex = 113
        Me.Label77.Text = ""
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(728, 1218)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(120, 20)
        Me.Label75.TabIndex = 114
        Me.Label75.Text = "إخفاء القائمة"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(854, 1218)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(120, 20)
        Me.Label73.TabIndex = 115
        Me.Label73.Text = "إخفاء القائمة"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 1319)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox1.TabIndex = 116
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(114, 1319)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(120, 20)
        Me.Label74.TabIndex = 117
        Me.Label74.Text = "إخفاء القائمة"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(240, 1319)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox2.TabIndex = 118
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(346, 1319)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 20)
        Me.Label37.TabIndex = 119
        Me.Label37.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(472, 1319)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 20)
        Me.Label38.TabIndex = 120
        Me.Label38.Text = ""
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(598, 1319)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(120, 20)
        Me.Label76.TabIndex = 121
        Me.Label76.Text = "إخفاء القائمة"
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(724, 1319)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(250, 250)
        Me.TreeView1.TabIndex = 122
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 1575)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 123
        Me.Label31.Text = "تعديل"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(134, 1575)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 124
        Me.Label30.Text = "حذف"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(260, 1575)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 125
        Me.Label29.Text = "حفظ"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(386, 1575)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 126
        Me.Label32.Text = "جديد"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(512, 1575)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 127
        Me.Label33.Text = "إغلاق"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(638, 1575)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 20)
        Me.Label53.TabIndex = 128
        Me.Label53.Text = ""
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(764, 1575)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 20)
        Me.Label50.TabIndex = 129
        Me.Label50.Text = "المجموعة"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(8, 1601)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 20)
        Me.Label51.TabIndex = 130
        Me.Label51.Text = "بيانات النموذج"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(134, 1601)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 20)
        Me.Label52.TabIndex = 131
        Me.Label52.Text = "تحديث"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(260, 1601)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 132
        Me.Label47.Text = "أوامر التصنيع"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(386, 1601)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 20)
        Me.Label49.TabIndex = 133
        Me.Label49.Text = "إخفاء القائمة"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(512, 1601)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 134
        Me.Label34.Text = "إخفاء القائمة"
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox7.TabIndex = 135
        Me.GroupBox7.Text = ""
        Me.GroupBox7.Visible = False
        '
        'Label127
        '
        Me.Label127.Location = New System.Drawing.Point(638, 1601)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(120, 20)
        Me.Label127.TabIndex = 136
        Me.Label127.Text = "إخفاء القائمة"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(764, 1601)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 137
        Me.Label22.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 1627)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 138
        Me.Label5.Text = "المجموعة الرئيسية"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(134, 1627)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 139
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(290, 1627)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 140
        Me.Label3.Text = "إخفاء القائمة"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(416, 1627)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 141
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(572, 1627)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 142
        Me.Label2.Text = "إخفاء القائمة"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(698, 1627)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 143
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(854, 1627)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 144
        Me.Label1.Text = "إخفاء القائمة"
        '
        'Label134
        '
        Me.Label134.Location = New System.Drawing.Point(8, 1653)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(120, 20)
        Me.Label134.TabIndex = 145
        Me.Label134.Text = "إخفاء القائمة"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(134, 1647)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(250, 120)
        Me.ListBox1.TabIndex = 146
        Me.ListBox1.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(638, 1673)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(250, 120)
        Me.ListBox2.TabIndex = 147
        Me.ListBox2.Visible = False
        '
        'Label139
        '
        Me.Label139.Location = New System.Drawing.Point(134, 1653)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(120, 20)
        Me.Label139.TabIndex = 148
        Me.Label139.Text = ""
        '
        'Label126
        '
        Me.Label126.Location = New System.Drawing.Point(260, 1653)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(120, 20)
        Me.Label126.TabIndex = 149
        Me.Label126.Text = "إخفاء القائمة"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(386, 1653)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(120, 20)
        Me.Label89.TabIndex = 150
        Me.Label89.Text = "إخفاء القائمة"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(512, 1653)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = ""
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(638, 1653)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(150, 20)
        Me.TextBox16.TabIndex = 152
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(794, 1653)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(120, 20)
        Me.Label86.TabIndex = 153
        Me.Label86.Text = "إخفاء القائمة"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(8, 1679)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(150, 20)
        Me.TextBox18.TabIndex = 154
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(164, 1679)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(120, 20)
        Me.Label87.TabIndex = 155
        Me.Label87.Text = "إخفاء القائمة"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(290, 1679)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(150, 20)
        Me.TextBox19.TabIndex = 156
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(446, 1679)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(120, 20)
        Me.Label88.TabIndex = 157
        Me.Label88.Text = "إخفاء القائمة"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(572, 1679)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(150, 20)
        Me.TextBox24.TabIndex = 158
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(728, 1679)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 159
        Me.Label14.Text = "المجموعة الرئيسية"
        '
        'Label135
        '
        Me.Label135.Location = New System.Drawing.Point(854, 1679)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(120, 20)
        Me.Label135.TabIndex = 160
        Me.Label135.Text = "إخفاء القائمة"
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(8, 1705)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(120, 20)
        Me.Label142.TabIndex = 161
        Me.Label142.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(134, 1705)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 162
        Me.Label6.Text = "إخفاء القائمة"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(260, 1705)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 20)
        Me.ProgressBar1.TabIndex = 163
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(416, 1705)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(150, 20)
        Me.TextBox21.TabIndex = 164
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(572, 1705)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.TabIndex = 165
        Me.Label25.Text = "المستوى الرابع"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(698, 1705)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 166
        Me.Label24.Text = "المستوى الثالث"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(824, 1705)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 167
        Me.Label15.Text = "المستوى الأول"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 1731)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 168
        Me.Label26.Text = "توسيع / طي الكل"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(134, 1731)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 20)
        Me.Label61.TabIndex = 169
        Me.Label61.Text = "المستوى الثاني"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(260, 1731)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 170
        Me.Label28.Text = "إخفاء القائمة"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(214, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox1.TabIndex = 171
        Me.GroupBox1.Text = ""
        Me.GroupBox1.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(386, 1731)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = ""
        '
        'DataGrid2
        '
        Me.DataGrid2.Location = New System.Drawing.Point(8, 1757)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid2.TabIndex = 173
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(774, 1757)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 174
        Me.Label11.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 1963)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.TabIndex = 175
        Me.Label12.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(134, 1963)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.TabIndex = 176
        Me.Label13.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(420, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox2.TabIndex = 177
        Me.GroupBox2.Text = ""
        Me.GroupBox2.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(260, 1963)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 178
        Me.Label21.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(386, 1963)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 179
        Me.Label23.Text = ""
        '
        'DataGrid5
        '
        Me.DataGrid5.Location = New System.Drawing.Point(8, 1989)
        Me.DataGrid5.Name = "DataGrid5"
        Me.DataGrid5.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid5.TabIndex = 180
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(774, 1989)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 20)
        Me.Label35.TabIndex = 181
        Me.Label35.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 2195)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 182
        Me.Label36.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(134, 2195)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 183
        Me.Label39.Text = "إخفاء القائمة"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(260, 2195)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 184
        Me.Label40.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(386, 2195)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 20)
        Me.Label41.TabIndex = 185
        Me.Label41.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(512, 2195)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 20)
        Me.Label42.TabIndex = 186
        Me.Label42.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(638, 2195)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 187
        Me.Label44.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(764, 2195)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 188
        Me.Label45.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 2221)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 189
        Me.Label27.Text = ""
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(134, 2221)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 20)
        Me.Label46.TabIndex = 190
        Me.Label46.Text = ""
        '
        'DataGrid4
        '
        Me.DataGrid4.Location = New System.Drawing.Point(8, 2247)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.Size = New System.Drawing.Size(760, 200)
        Me.DataGrid4.TabIndex = 191
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(626, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 60)
        Me.GroupBox3.TabIndex = 192
        Me.GroupBox3.Text = ""
        Me.GroupBox3.Visible = False
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(774, 2247)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 193
        Me.Label59.Text = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(8, 2453)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(150, 20)
        Me.TextBox5.TabIndex = 194
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(164, 2453)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 20)
        Me.Label43.TabIndex = 195
        Me.Label43.Text = ""
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(290, 2453)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 20)
        Me.Label48.TabIndex = 196
        Me.Label48.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(416, 2453)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 197
        Me.Label54.Text = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(542, 2453)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 198
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(698, 2453)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 20)
        Me.Label55.TabIndex = 199
        Me.Label55.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(824, 2453)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 20)
        Me.Label56.TabIndex = 200
        Me.Label56.Text = ""
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(8, 2479)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 20)
        Me.Label57.TabIndex = 201
        Me.Label57.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(134, 2479)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.TabIndex = 202
        Me.Label60.Text = "إكمال التصنيع"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(260, 2479)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 20)
        Me.Label62.TabIndex = 203
        Me.Label62.Text = "حذف"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(386, 2479)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(120, 20)
        Me.Label63.TabIndex = 204
        Me.Label63.Text = "حفظ"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(512, 2479)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 20)
        Me.Label64.TabIndex = 205
        Me.Label64.Text = "الأخير"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(638, 2479)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(120, 20)
        Me.Label65.TabIndex = 206
        Me.Label65.Text = "التالي"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(764, 2479)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(120, 20)
        Me.Label66.TabIndex = 207
        Me.Label66.Text = "السابق"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(8, 2505)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 20)
        Me.Label67.TabIndex = 208
        Me.Label67.Text = "الأول"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(134, 2505)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton1.TabIndex = 209
        Me.RadioButton1.Text = "تصنيع الآن"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(280, 2505)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton2.TabIndex = 210
        Me.RadioButton2.Text = "أمر تحت التصنيع"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem1})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "حفظ"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "حذف"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "تعديل"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "جديد"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "إغلاق"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = ""
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolTip1
        '
        '
        'Form56
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 720)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.ListBox11)
        Me.Controls.Add(Me.ListBox12)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.ListBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.DataGrid6)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.Label103)
        Me.Controls.Add(Me.Label108)
        Me.Controls.Add(Me.DataGrid3)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label106)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label109)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label105)
        Me.Controls.Add(Me.Label107)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.Label111)
        Me.Controls.Add(Me.Label112)
        Me.Controls.Add(Me.Label113)
        Me.Controls.Add(Me.Label114)
        Me.Controls.Add(Me.Label115)
        Me.Controls.Add(Me.Label116)
        Me.Controls.Add(Me.Label117)
        Me.Controls.Add(Me.Label118)
        Me.Controls.Add(Me.Label119)
        Me.Controls.Add(Me.Label120)
        Me.Controls.Add(Me.Label121)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ListBox8)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ListBox9)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label125)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.Label128)
        Me.Controls.Add(Me.Label129)
        Me.Controls.Add(Me.Label130)
        Me.Controls.Add(Me.Label131)
        Me.Controls.Add(Me.Label132)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label133)
        Me.Controls.Add(Me.Label136)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label137)
        Me.Controls.Add(Me.Label138)
        Me.Controls.Add(Me.Label140)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Label141)
        Me.Controls.Add(Me.Label143)
        Me.Controls.Add(Me.Label123)
        Me.Controls.Add(Me.Label124)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Label144)
        Me.Controls.Add(Me.Label145)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DomainUpDown1)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label127)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label134)
        Me.Controls.Add(Me.Label139)
        Me.Controls.Add(Me.Label126)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label135)
        Me.Controls.Add(Me.Label142)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DataGrid2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.DataGrid5)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.DataGrid4)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form56"
        Me.Text = "النموذج الصناعي"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.DataGrid6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
