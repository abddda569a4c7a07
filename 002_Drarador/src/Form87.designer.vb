Partial Class Form87
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents RadioButton57 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton58 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton59 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton60 As System.Windows.Forms.RadioButton
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents RadioButton61 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.TextBox96 = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.TextBox97 = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.TextBox98 = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.TextBox99 = New System.Windows.Forms.TextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.TextBox91 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.TextBox104 = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.RadioButton57 = New System.Windows.Forms.RadioButton()
        Me.RadioButton58 = New System.Windows.Forms.RadioButton()
        Me.RadioButton61 = New System.Windows.Forms.RadioButton()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.RadioButton33 = New System.Windows.Forms.RadioButton()
        Me.RadioButton34 = New System.Windows.Forms.RadioButton()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.RadioButton35 = New System.Windows.Forms.RadioButton()
        Me.RadioButton36 = New System.Windows.Forms.RadioButton()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.RadioButton37 = New System.Windows.Forms.RadioButton()
        Me.RadioButton38 = New System.Windows.Forms.RadioButton()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.RadioButton39 = New System.Windows.Forms.RadioButton()
        Me.RadioButton40 = New System.Windows.Forms.RadioButton()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.RadioButton59 = New System.Windows.Forms.RadioButton()
        Me.RadioButton60 = New System.Windows.Forms.RadioButton()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.RadioButton42 = New System.Windows.Forms.RadioButton()
        Me.RadioButton41 = New System.Windows.Forms.RadioButton()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.RadioButton28 = New System.Windows.Forms.RadioButton()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.RadioButton29 = New System.Windows.Forms.RadioButton()
        Me.RadioButton30 = New System.Windows.Forms.RadioButton()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TextBox86)
        Me.Panel4.Controls.Add(Me.TextBox85)
        Me.Panel4.Controls.Add(Me.TextBox87)
        Me.Panel4.Controls.Add(Me.TextBox88)
        Me.Panel4.Controls.Add(Me.TextBox89)
        Me.Panel4.Location = New System.Drawing.Point(8, 109)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(318, 84)
        Me.Panel4.TabIndex = 0
        '
        'TextBox86
        '
        Me.TextBox86.Location = New System.Drawing.Point(6, 6)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(150, 20)
        Me.TextBox86.TabIndex = 0
        '
        'TextBox85
        '
        Me.TextBox85.Location = New System.Drawing.Point(162, 6)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(150, 20)
        Me.TextBox85.TabIndex = 1
        '
        'TextBox87
        '
        Me.TextBox87.Location = New System.Drawing.Point(6, 32)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(150, 20)
        Me.TextBox87.TabIndex = 2
        '
        'TextBox88
        '
        Me.TextBox88.Location = New System.Drawing.Point(162, 32)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(150, 20)
        Me.TextBox88.TabIndex = 3
        '
        'TextBox89
        '
        Me.TextBox89.Location = New System.Drawing.Point(6, 58)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(150, 20)
        Me.TextBox89.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(332, 109)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = ""
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(458, 109)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(120, 20)
        Me.Label93.TabIndex = 2
        Me.Label93.Text = ""
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(584, 109)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(150, 20)
        Me.TextBox14.TabIndex = 3
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(740, 109)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(120, 20)
        Me.Label97.TabIndex = 4
        Me.Label97.Text = ""
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(8, 199)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(150, 20)
        Me.TextBox15.TabIndex = 5
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(164, 199)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(120, 20)
        Me.Label98.TabIndex = 6
        Me.Label98.Text = ""
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(290, 199)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(120, 20)
        Me.Label99.TabIndex = 7
        Me.Label99.Text = ""
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(416, 199)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(120, 20)
        Me.Label100.TabIndex = 8
        Me.Label100.Text = ""
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(542, 199)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(150, 20)
        Me.TextBox74.TabIndex = 9
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(698, 199)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(120, 20)
        Me.Label101.TabIndex = 10
        Me.Label101.Text = ""
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(824, 199)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(150, 20)
        Me.TextBox75.TabIndex = 11
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(8, 225)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(120, 20)
        Me.Label102.TabIndex = 12
        Me.Label102.Text = ""
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(134, 225)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(150, 20)
        Me.TextBox76.TabIndex = 13
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(290, 225)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(120, 20)
        Me.Label103.TabIndex = 14
        Me.Label103.Text = ""
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(416, 225)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(150, 20)
        Me.TextBox77.TabIndex = 15
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(572, 225)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(120, 20)
        Me.Label104.TabIndex = 16
        Me.Label104.Text = ""
        '
        'TextBox78
        '
        Me.TextBox78.Location = New System.Drawing.Point(698, 225)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(150, 20)
        Me.TextBox78.TabIndex = 17
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(854, 225)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(120, 20)
        Me.Label105.TabIndex = 18
        Me.Label105.Text = ""
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(8, 251)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(150, 20)
        Me.TextBox9.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(164, 251)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = ""
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(290, 251)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(150, 20)
        Me.TextBox12.TabIndex = 21
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(446, 251)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = ""
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(572, 251)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(150, 20)
        Me.TextBox13.TabIndex = 23
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(728, 251)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = ""
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(8, 277)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(150, 20)
        Me.TextBox10.TabIndex = 25
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(164, 277)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(290, 277)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(150, 20)
        Me.TextBox11.TabIndex = 27
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(446, 277)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(572, 277)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = ""
        '
        'TextBox84
        '
        Me.TextBox84.Location = New System.Drawing.Point(698, 277)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(150, 20)
        Me.TextBox84.TabIndex = 30
        '
        'TextBox83
        '
        Me.TextBox83.Location = New System.Drawing.Point(8, 303)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(150, 20)
        Me.TextBox83.TabIndex = 31
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(164, 303)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(120, 20)
        Me.Label106.TabIndex = 32
        Me.Label106.Text = ""
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(290, 303)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(120, 20)
        Me.Label94.TabIndex = 33
        Me.Label94.Text = ""
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(416, 303)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(120, 20)
        Me.Label95.TabIndex = 34
        Me.Label95.Text = ""
        '
        'TextBox82
        '
        Me.TextBox82.Location = New System.Drawing.Point(542, 303)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(150, 20)
        Me.TextBox82.TabIndex = 35
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(698, 303)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(120, 20)
        Me.Label96.TabIndex = 36
        Me.Label96.Text = ""
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadioButton1)
        Me.Panel5.Controls.Add(Me.RadioButton2)
        Me.Panel5.Location = New System.Drawing.Point(8, 329)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(298, 32)
        Me.Panel5.TabIndex = 37
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = ""
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = ""
        '
        'Label120
        '
        Me.Label120.Location = New System.Drawing.Point(312, 329)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(120, 20)
        Me.Label120.TabIndex = 38
        Me.Label120.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(438, 329)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(564, 329)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(690, 329)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = ""
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.RadioButton8)
        Me.Panel6.Controls.Add(Me.RadioButton7)
        Me.Panel6.Location = New System.Drawing.Point(8, 367)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(298, 32)
        Me.Panel6.TabIndex = 42
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.Text = ""
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.Text = ""
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.TextBox73)
        Me.Panel10.Controls.Add(Me.Label107)
        Me.Panel10.Controls.Add(Me.Label111)
        Me.Panel10.Controls.Add(Me.Label112)
        Me.Panel10.Controls.Add(Me.Label118)
        Me.Panel10.Controls.Add(Me.TextBox96)
        Me.Panel10.Controls.Add(Me.Label121)
        Me.Panel10.Controls.Add(Me.TextBox97)
        Me.Panel10.Controls.Add(Me.Label122)
        Me.Panel10.Controls.Add(Me.TextBox98)
        Me.Panel10.Controls.Add(Me.Label123)
        Me.Panel10.Controls.Add(Me.TextBox99)
        Me.Panel10.Controls.Add(Me.Label124)
        Me.Panel10.Controls.Add(Me.Label125)
        Me.Panel10.Controls.Add(Me.Label56)
        Me.Panel10.Controls.Add(Me.Label55)
        Me.Panel10.Location = New System.Drawing.Point(8, 405)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(948, 84)
        Me.Panel10.TabIndex = 43
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(6, 6)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(150, 20)
        Me.TextBox73.TabIndex = 0
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(162, 6)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(120, 20)
        Me.Label107.TabIndex = 1
        Me.Label107.Text = ""
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(288, 6)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(120, 20)
        Me.Label111.TabIndex = 2
        Me.Label111.Text = ""
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(414, 6)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(120, 20)
        Me.Label112.TabIndex = 3
        Me.Label112.Text = ""
        '
        'Label118
        '
        Me.Label118.Location = New System.Drawing.Point(540, 6)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(120, 20)
        Me.Label118.TabIndex = 4
        Me.Label118.Text = ""
        '
        'TextBox96
        '
        Me.TextBox96.Location = New System.Drawing.Point(666, 6)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(150, 20)
        Me.TextBox96.TabIndex = 5
        '
        'Label121
        '
        Me.Label121.Location = New System.Drawing.Point(822, 6)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(120, 20)
        Me.Label121.TabIndex = 6
        Me.Label121.Text = "جهة التقسيط"
        '
        'TextBox97
        '
        Me.TextBox97.Location = New System.Drawing.Point(6, 32)
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(150, 20)
        Me.TextBox97.TabIndex = 7
        '
        'Label122
        '
        Me.Label122.Location = New System.Drawing.Point(162, 32)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(120, 20)
        Me.Label122.TabIndex = 8
        Me.Label122.Text = "القسط الشهري"
        '
        'TextBox98
        '
        Me.TextBox98.Location = New System.Drawing.Point(288, 32)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(150, 20)
        Me.TextBox98.TabIndex = 9
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(444, 32)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(120, 20)
        Me.Label123.TabIndex = 10
        Me.Label123.Text = "عدد الأشهر"
        '
        'TextBox99
        '
        Me.TextBox99.Location = New System.Drawing.Point(570, 32)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(150, 20)
        Me.TextBox99.TabIndex = 11
        '
        'Label124
        '
        Me.Label124.Location = New System.Drawing.Point(726, 32)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(120, 20)
        Me.Label124.TabIndex = 12
        Me.Label124.Text = "الدفعة الأولى"
        '
        'Label125
        '
        Me.Label125.Location = New System.Drawing.Point(6, 58)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(120, 20)
        Me.Label125.TabIndex = 13
        Me.Label125.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(132, 58)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 20)
        Me.Label56.TabIndex = 14
        Me.Label56.Text = ""
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(258, 58)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 20)
        Me.Label55.TabIndex = 15
        Me.Label55.Text = ""
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(8, 495)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton5.TabIndex = 44
        Me.RadioButton5.Text = ""
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(154, 495)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton6.TabIndex = 45
        Me.RadioButton6.Text = ""
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.TextBox91)
        Me.Panel9.Controls.Add(Me.Label14)
        Me.Panel9.Controls.Add(Me.Label119)
        Me.Panel9.Controls.Add(Me.Label128)
        Me.Panel9.Controls.Add(Me.TextBox104)
        Me.Panel9.Controls.Add(Me.Label129)
        Me.Panel9.Controls.Add(Me.RadioButton3)
        Me.Panel9.Controls.Add(Me.RadioButton4)
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Location = New System.Drawing.Point(300, 495)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(580, 84)
        Me.Panel9.TabIndex = 46
        '
        'TextBox91
        '
        Me.TextBox91.Location = New System.Drawing.Point(6, 6)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(150, 20)
        Me.TextBox91.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(162, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "السعر"
        '
        'Label119
        '
        Me.Label119.Location = New System.Drawing.Point(288, 6)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(120, 20)
        Me.Label119.TabIndex = 2
        Me.Label119.Text = ""
        '
        'Label128
        '
        Me.Label128.Location = New System.Drawing.Point(414, 6)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(120, 20)
        Me.Label128.TabIndex = 3
        Me.Label128.Text = ""
        '
        'TextBox104
        '
        Me.TextBox104.Location = New System.Drawing.Point(6, 32)
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(150, 20)
        Me.TextBox104.TabIndex = 4
        '
        'Label129
        '
        Me.Label129.Location = New System.Drawing.Point(162, 32)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(120, 20)
        Me.Label129.TabIndex = 5
        Me.Label129.Text = "رسوم نقل الملكية"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(288, 32)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton3.TabIndex = 6
        Me.RadioButton3.Text = ""
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(434, 32)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton4.TabIndex = 7
        Me.RadioButton4.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = ""
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.TextBox16)
        Me.Panel8.Controls.Add(Me.TextBox79)
        Me.Panel8.Controls.Add(Me.Label109)
        Me.Panel8.Controls.Add(Me.Label108)
        Me.Panel8.Controls.Add(Me.TextBox80)
        Me.Panel8.Controls.Add(Me.TextBox81)
        Me.Panel8.Controls.Add(Me.Label110)
        Me.Panel8.Controls.Add(Me.RadioButton9)
        Me.Panel8.Controls.Add(Me.RadioButton10)
        Me.Panel8.Controls.Add(Me.Label51)
        Me.Panel8.Controls.Add(Me.Label53)
        Me.Panel8.Controls.Add(Me.Label54)
        Me.Panel8.Location = New System.Drawing.Point(8, 585)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(590, 84)
        Me.Panel8.TabIndex = 47
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(6, 6)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(150, 20)
        Me.TextBox16.TabIndex = 0
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(162, 6)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(150, 20)
        Me.TextBox79.TabIndex = 1
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(318, 6)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(120, 20)
        Me.Label109.TabIndex = 2
        Me.Label109.Text = ""
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(444, 6)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(120, 20)
        Me.Label108.TabIndex = 3
        Me.Label108.Text = ""
        '
        'TextBox80
        '
        Me.TextBox80.Location = New System.Drawing.Point(6, 32)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(150, 20)
        Me.TextBox80.TabIndex = 4
        '
        'TextBox81
        '
        Me.TextBox81.Location = New System.Drawing.Point(162, 32)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(150, 20)
        Me.TextBox81.TabIndex = 5
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(318, 32)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(120, 20)
        Me.Label110.TabIndex = 6
        Me.Label110.Text = ""
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(444, 32)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton9.TabIndex = 7
        Me.RadioButton9.Text = ""
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(6, 58)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton10.TabIndex = 8
        Me.RadioButton10.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(152, 58)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 20)
        Me.Label51.TabIndex = 9
        Me.Label51.Text = ""
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(278, 58)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 20)
        Me.Label53.TabIndex = 10
        Me.Label53.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(404, 58)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 11
        Me.Label54.Text = ""
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.RadioButton57)
        Me.Panel7.Controls.Add(Me.RadioButton58)
        Me.Panel7.Controls.Add(Me.RadioButton61)
        Me.Panel7.Location = New System.Drawing.Point(604, 585)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(298, 58)
        Me.Panel7.TabIndex = 48
        '
        'RadioButton57
        '
        Me.RadioButton57.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton57.TabIndex = 0
        Me.RadioButton57.Text = ""
        '
        'RadioButton58
        '
        Me.RadioButton58.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton58.Name = "RadioButton58"
        Me.RadioButton58.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton58.TabIndex = 1
        Me.RadioButton58.Text = ""
        '
        'RadioButton61
        '
        Me.RadioButton61.Location = New System.Drawing.Point(6, 32)
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton61.TabIndex = 2
        Me.RadioButton61.Text = ""
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.RadioButton33)
        Me.Panel23.Controls.Add(Me.RadioButton34)
        Me.Panel23.Location = New System.Drawing.Point(8, 675)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(298, 32)
        Me.Panel23.TabIndex = 49
        '
        'RadioButton33
        '
        Me.RadioButton33.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton33.TabIndex = 0
        Me.RadioButton33.Text = ""
        '
        'RadioButton34
        '
        Me.RadioButton34.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton34.TabIndex = 1
        Me.RadioButton34.Text = ""
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.RadioButton17)
        Me.Panel15.Controls.Add(Me.RadioButton18)
        Me.Panel15.Location = New System.Drawing.Point(312, 675)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(298, 32)
        Me.Panel15.TabIndex = 50
        '
        'RadioButton17
        '
        Me.RadioButton17.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton17.TabIndex = 0
        Me.RadioButton17.Text = ""
        '
        'RadioButton18
        '
        Me.RadioButton18.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton18.TabIndex = 1
        Me.RadioButton18.Text = ""
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.RadioButton35)
        Me.Panel24.Controls.Add(Me.RadioButton36)
        Me.Panel24.Location = New System.Drawing.Point(616, 675)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(298, 32)
        Me.Panel24.TabIndex = 51
        '
        'RadioButton35
        '
        Me.RadioButton35.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton35.TabIndex = 0
        Me.RadioButton35.Text = ""
        '
        'RadioButton36
        '
        Me.RadioButton36.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton36.TabIndex = 1
        Me.RadioButton36.Text = ""
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.RadioButton15)
        Me.Panel14.Controls.Add(Me.RadioButton16)
        Me.Panel14.Location = New System.Drawing.Point(8, 713)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(298, 32)
        Me.Panel14.TabIndex = 52
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton15.TabIndex = 0
        Me.RadioButton15.Text = ""
        '
        'RadioButton16
        '
        Me.RadioButton16.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton16.TabIndex = 1
        Me.RadioButton16.Text = ""
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.RadioButton37)
        Me.Panel25.Controls.Add(Me.RadioButton38)
        Me.Panel25.Location = New System.Drawing.Point(312, 713)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(298, 32)
        Me.Panel25.TabIndex = 53
        '
        'RadioButton37
        '
        Me.RadioButton37.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton37.TabIndex = 0
        Me.RadioButton37.Text = ""
        '
        'RadioButton38
        '
        Me.RadioButton38.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton38.TabIndex = 1
        Me.RadioButton38.Text = ""
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.RadioButton19)
        Me.Panel16.Controls.Add(Me.RadioButton20)
        Me.Panel16.Location = New System.Drawing.Point(616, 713)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(298, 32)
        Me.Panel16.TabIndex = 54
        '
        'RadioButton19
        '
        Me.RadioButton19.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton19.TabIndex = 0
        Me.RadioButton19.Text = ""
        '
        'RadioButton20
        '
        Me.RadioButton20.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton20.TabIndex = 1
        Me.RadioButton20.Text = ""
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.RadioButton39)
        Me.Panel26.Controls.Add(Me.RadioButton40)
        Me.Panel26.Location = New System.Drawing.Point(8, 751)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(298, 32)
        Me.Panel26.TabIndex = 55
        '
        'RadioButton39
        '
        Me.RadioButton39.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton39.TabIndex = 0
        Me.RadioButton39.Text = ""
        '
        'RadioButton40
        '
        Me.RadioButton40.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton40.TabIndex = 1
        Me.RadioButton40.Text = ""
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.RadioButton13)
        Me.Panel13.Controls.Add(Me.RadioButton14)
        Me.Panel13.Location = New System.Drawing.Point(312, 751)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(298, 32)
        Me.Panel13.TabIndex = 56
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton13.TabIndex = 0
        Me.RadioButton13.Text = ""
        '
        'RadioButton14
        '
        Me.RadioButton14.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.Text = ""
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.RadioButton21)
        Me.Panel17.Controls.Add(Me.RadioButton22)
        Me.Panel17.Location = New System.Drawing.Point(616, 751)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(298, 32)
        Me.Panel17.TabIndex = 57
        '
        'RadioButton21
        '
        Me.RadioButton21.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton21.TabIndex = 0
        Me.RadioButton21.Text = ""
        '
        'RadioButton22
        '
        Me.RadioButton22.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton22.TabIndex = 1
        Me.RadioButton22.Text = ""
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.RadioButton59)
        Me.Panel12.Controls.Add(Me.RadioButton60)
        Me.Panel12.Location = New System.Drawing.Point(8, 789)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(298, 32)
        Me.Panel12.TabIndex = 58
        '
        'RadioButton59
        '
        Me.RadioButton59.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton59.Name = "RadioButton59"
        Me.RadioButton59.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton59.TabIndex = 0
        Me.RadioButton59.Text = ""
        '
        'RadioButton60
        '
        Me.RadioButton60.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton60.Name = "RadioButton60"
        Me.RadioButton60.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton60.TabIndex = 1
        Me.RadioButton60.Text = ""
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.RadioButton23)
        Me.Panel18.Controls.Add(Me.RadioButton24)
        Me.Panel18.Location = New System.Drawing.Point(312, 789)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(298, 32)
        Me.Panel18.TabIndex = 59
        '
        'RadioButton23
        '
        Me.RadioButton23.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton23.TabIndex = 0
        Me.RadioButton23.Text = ""
        '
        'RadioButton24
        '
        Me.RadioButton24.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton24.TabIndex = 1
        Me.RadioButton24.Text = ""
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.RadioButton42)
        Me.Panel11.Controls.Add(Me.RadioButton41)
        Me.Panel11.Location = New System.Drawing.Point(616, 789)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(298, 32)
        Me.Panel11.TabIndex = 60
        '
        'RadioButton42
        '
        Me.RadioButton42.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton42.TabIndex = 0
        Me.RadioButton42.Text = "الباقي بعد الدفعة الأولى"
        '
        'RadioButton41
        '
        Me.RadioButton41.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton41.TabIndex = 1
        Me.RadioButton41.Text = "السعر الكامل"
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.RadioButton25)
        Me.Panel19.Controls.Add(Me.RadioButton26)
        Me.Panel19.Location = New System.Drawing.Point(8, 827)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(298, 32)
        Me.Panel19.TabIndex = 61
        '
        'RadioButton25
        '
        Me.RadioButton25.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton25.TabIndex = 0
        Me.RadioButton25.Text = ""
        '
        'RadioButton26
        '
        Me.RadioButton26.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton26.TabIndex = 1
        Me.RadioButton26.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(312, 827)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 62
        Me.Label40.Text = ""
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(438, 827)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(150, 20)
        Me.TextBox33.TabIndex = 63
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(594, 827)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 20)
        Me.Label42.TabIndex = 64
        Me.Label42.Text = ""
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(720, 827)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(150, 20)
        Me.TextBox34.TabIndex = 65
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(8, 865)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 20)
        Me.Label43.TabIndex = 66
        Me.Label43.Text = ""
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(134, 865)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(150, 20)
        Me.TextBox35.TabIndex = 67
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(290, 865)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 68
        Me.Label44.Text = ""
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(416, 865)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(150, 20)
        Me.TextBox36.TabIndex = 69
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(572, 865)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 70
        Me.Label45.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(698, 865)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 20)
        Me.Label41.TabIndex = 71
        Me.Label41.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton11)
        Me.Panel2.Controls.Add(Me.RadioButton12)
        Me.Panel2.Location = New System.Drawing.Point(8, 891)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(298, 32)
        Me.Panel2.TabIndex = 72
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton11.TabIndex = 0
        Me.RadioButton11.Text = ""
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton12.TabIndex = 1
        Me.RadioButton12.Text = ""
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(312, 891)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(150, 20)
        Me.TextBox39.TabIndex = 73
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(468, 891)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(150, 20)
        Me.TextBox40.TabIndex = 74
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(624, 891)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 20)
        Me.Label50.TabIndex = 75
        Me.Label50.Text = ""
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(750, 891)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(150, 20)
        Me.TextBox51.TabIndex = 76
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(8, 929)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(120, 20)
        Me.Label63.TabIndex = 77
        Me.Label63.Text = ""
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(134, 929)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(150, 20)
        Me.TextBox52.TabIndex = 78
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(290, 929)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 20)
        Me.Label64.TabIndex = 79
        Me.Label64.Text = ""
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(416, 929)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(150, 20)
        Me.TextBox53.TabIndex = 80
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(572, 929)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(120, 20)
        Me.Label65.TabIndex = 81
        Me.Label65.Text = ""
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(698, 929)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(150, 20)
        Me.TextBox54.TabIndex = 82
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(854, 929)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(120, 20)
        Me.Label66.TabIndex = 83
        Me.Label66.Text = ""
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(8, 955)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(150, 20)
        Me.TextBox55.TabIndex = 84
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(164, 955)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 20)
        Me.Label67.TabIndex = 85
        Me.Label67.Text = ""
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(290, 955)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(150, 20)
        Me.TextBox56.TabIndex = 86
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(446, 955)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 20)
        Me.Label68.TabIndex = 87
        Me.Label68.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TextBox62)
        Me.Panel3.Controls.Add(Me.Label85)
        Me.Panel3.Controls.Add(Me.TextBox63)
        Me.Panel3.Controls.Add(Me.Label86)
        Me.Panel3.Controls.Add(Me.TextBox64)
        Me.Panel3.Controls.Add(Me.Label87)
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
        Me.Panel3.Controls.Add(Me.TextBox72)
        Me.Panel3.Controls.Add(Me.Label92)
        Me.Panel3.Controls.Add(Me.TextBox70)
        Me.Panel3.Controls.Add(Me.Label90)
        Me.Panel3.Controls.Add(Me.TextBox71)
        Me.Panel3.Controls.Add(Me.Label91)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label48)
        Me.Panel3.Controls.Add(Me.Label49)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Controls.Add(Me.TextBox44)
        Me.Panel3.Controls.Add(Me.Label57)
        Me.Panel3.Controls.Add(Me.Label58)
        Me.Panel3.Controls.Add(Me.TextBox48)
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Controls.Add(Me.TextBox49)
        Me.Panel3.Controls.Add(Me.Label61)
        Me.Panel3.Controls.Add(Me.TextBox50)
        Me.Panel3.Controls.Add(Me.Label62)
        Me.Panel3.Controls.Add(Me.Label59)
        Me.Panel3.Controls.Add(Me.TextBox41)
        Me.Panel3.Controls.Add(Me.TextBox42)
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
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Location = New System.Drawing.Point(8, 981)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(948, 292)
        Me.Panel3.TabIndex = 88
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(6, 6)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(150, 20)
        Me.TextBox62.TabIndex = 0
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(162, 6)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(120, 20)
        Me.Label85.TabIndex = 1
        Me.Label85.Text = ""
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(288, 6)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(150, 20)
        Me.TextBox63.TabIndex = 2
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(444, 6)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(120, 20)
        Me.Label86.TabIndex = 3
        Me.Label86.Text = ""
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(570, 6)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(150, 20)
        Me.TextBox64.TabIndex = 4
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(726, 6)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(120, 20)
        Me.Label87.TabIndex = 5
        Me.Label87.Text = ""
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(6, 32)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(150, 20)
        Me.TextBox68.TabIndex = 6
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(162, 32)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(120, 20)
        Me.Label88.TabIndex = 7
        Me.Label88.Text = ""
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(288, 32)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(150, 20)
        Me.TextBox69.TabIndex = 8
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(444, 32)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(120, 20)
        Me.Label89.TabIndex = 9
        Me.Label89.Text = ""
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(570, 32)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(150, 20)
        Me.TextBox67.TabIndex = 10
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(726, 32)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 20)
        Me.Label78.TabIndex = 11
        Me.Label78.Text = ""
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(6, 58)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(150, 20)
        Me.TextBox66.TabIndex = 12
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(162, 58)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(120, 20)
        Me.Label77.TabIndex = 13
        Me.Label77.Text = ""
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(288, 58)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(150, 20)
        Me.TextBox65.TabIndex = 14
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(444, 58)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(120, 20)
        Me.Label76.TabIndex = 15
        Me.Label76.Text = ""
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(570, 58)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(150, 20)
        Me.TextBox46.TabIndex = 16
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(726, 58)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(120, 20)
        Me.Label70.TabIndex = 17
        Me.Label70.Text = ""
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(6, 84)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(150, 20)
        Me.TextBox72.TabIndex = 18
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(162, 84)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(120, 20)
        Me.Label92.TabIndex = 19
        Me.Label92.Text = ""
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(288, 84)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(150, 20)
        Me.TextBox70.TabIndex = 20
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(444, 84)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(120, 20)
        Me.Label90.TabIndex = 21
        Me.Label90.Text = ""
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(570, 84)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(150, 20)
        Me.TextBox71.TabIndex = 22
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(726, 84)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(120, 20)
        Me.Label91.TabIndex = 23
        Me.Label91.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 110)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = ""
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(132, 110)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 20)
        Me.Label48.TabIndex = 25
        Me.Label48.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(258, 110)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 20)
        Me.Label49.TabIndex = 26
        Me.Label49.Text = ""
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(384, 110)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 20)
        Me.Label52.TabIndex = 27
        Me.Label52.Text = ""
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(510, 110)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(150, 20)
        Me.TextBox44.TabIndex = 28
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(666, 110)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 20)
        Me.Label57.TabIndex = 29
        Me.Label57.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(792, 110)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.TabIndex = 30
        Me.Label58.Text = ""
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(6, 136)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(150, 20)
        Me.TextBox48.TabIndex = 31
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(162, 136)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.TabIndex = 32
        Me.Label60.Text = ""
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(288, 136)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(150, 20)
        Me.TextBox49.TabIndex = 33
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(444, 136)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 20)
        Me.Label61.TabIndex = 34
        Me.Label61.Text = ""
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(570, 136)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(150, 20)
        Me.TextBox50.TabIndex = 35
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(726, 136)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 20)
        Me.Label62.TabIndex = 36
        Me.Label62.Text = ""
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(6, 162)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 37
        Me.Label59.Text = ""
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(132, 162)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(150, 20)
        Me.TextBox41.TabIndex = 38
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(288, 162)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(150, 20)
        Me.TextBox42.TabIndex = 39
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(444, 162)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(150, 20)
        Me.TextBox37.TabIndex = 40
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(600, 162)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 20)
        Me.Label46.TabIndex = 41
        Me.Label46.Text = ""
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(726, 162)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(150, 20)
        Me.TextBox38.TabIndex = 42
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(6, 188)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 43
        Me.Label47.Text = ""
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(132, 188)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(120, 20)
        Me.Label69.TabIndex = 44
        Me.Label69.Text = ""
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(258, 188)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(150, 20)
        Me.TextBox43.TabIndex = 45
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(414, 188)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(120, 20)
        Me.Label71.TabIndex = 46
        Me.Label71.Text = ""
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(540, 188)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(150, 20)
        Me.TextBox45.TabIndex = 47
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(696, 188)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 20)
        Me.Label72.TabIndex = 48
        Me.Label72.Text = ""
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(822, 188)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(120, 20)
        Me.Label73.TabIndex = 49
        Me.Label73.Text = ""
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(6, 214)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(120, 20)
        Me.Label74.TabIndex = 50
        Me.Label74.Text = ""
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(132, 214)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(120, 20)
        Me.Label75.TabIndex = 51
        Me.Label75.Text = ""
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(258, 214)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(150, 20)
        Me.TextBox47.TabIndex = 52
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(414, 214)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 20)
        Me.Label79.TabIndex = 53
        Me.Label79.Text = ""
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(540, 214)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(150, 20)
        Me.TextBox57.TabIndex = 54
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(696, 214)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(120, 20)
        Me.Label80.TabIndex = 55
        Me.Label80.Text = ""
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(6, 240)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(150, 20)
        Me.TextBox58.TabIndex = 56
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(162, 240)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(120, 20)
        Me.Label81.TabIndex = 57
        Me.Label81.Text = ""
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(288, 240)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(150, 20)
        Me.TextBox59.TabIndex = 58
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(444, 240)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(120, 20)
        Me.Label82.TabIndex = 59
        Me.Label82.Text = ""
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(570, 240)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(150, 20)
        Me.TextBox60.TabIndex = 60
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(726, 240)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(120, 20)
        Me.Label83.TabIndex = 61
        Me.Label83.Text = ""
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(6, 266)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(150, 20)
        Me.TextBox61.TabIndex = 62
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(162, 266)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(120, 20)
        Me.Label84.TabIndex = 63
        Me.Label84.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(288, 266)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 64
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(444, 266)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 65
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(600, 266)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 66
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(8, 1279)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 89
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(164, 1279)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(290, 1279)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = ""
        '
        'ComboBox2
        '
        Me.ComboBox2.Items.AddRange(New Object() {"عرض الكل"})
        Me.ComboBox2.Location = New System.Drawing.Point(416, 1279)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.TabIndex = 92
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(8, 1306)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(450, 150)
        Me.ListView1.TabIndex = 93
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = ""
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 100
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(8, 33)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(962, 70)
        Me.TabControl1.TabIndex = 94
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(0, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ""
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(0, 0)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = ""
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(0, 0)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = ""
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(0, 0)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = ""
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(0, 0)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = ""
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(0, 0)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = ""
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(0, 0)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = ""
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 1538)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 95
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(164, 1538)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 96
        Me.Label5.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(290, 1538)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = ""
        '
        'ComboBox3
        '
        Me.ComboBox3.Items.AddRange(New Object() {"جديد"})
        Me.ComboBox3.Location = New System.Drawing.Point(416, 1538)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.TabIndex = 98
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(572, 1538)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = ""
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(698, 1538)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.TabIndex = 100
        '
        'PictureBox11
        '
        Me.PictureBox11.Location = New System.Drawing.Point(854, 1538)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox11.TabIndex = 101
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(8, 1624)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox7.TabIndex = 102
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(114, 1624)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox8.TabIndex = 103
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(220, 1624)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox9.TabIndex = 104
        '
        'PictureBox10
        '
        Me.PictureBox10.Location = New System.Drawing.Point(326, 1624)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox10.TabIndex = 105
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(432, 1624)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox5.TabIndex = 106
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(538, 1624)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox4.TabIndex = 107
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(644, 1624)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox3.TabIndex = 108
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(750, 1624)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox2.TabIndex = 109
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(856, 1624)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 80)
        Me.PictureBox1.TabIndex = 110
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(8, 1710)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 40)
        Me.Panel1.TabIndex = 111
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(214, 1710)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(150, 20)
        Me.TextBox17.TabIndex = 112
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(370, 1710)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.TabIndex = 113
        Me.Label23.Text = ""
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(496, 1710)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(150, 20)
        Me.TextBox23.TabIndex = 114
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(652, 1710)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 20)
        Me.Label29.TabIndex = 115
        Me.Label29.Text = ""
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(778, 1710)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(150, 20)
        Me.TextBox22.TabIndex = 116
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 1756)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 20)
        Me.Label28.TabIndex = 117
        Me.Label28.Text = ""
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(134, 1756)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(150, 20)
        Me.TextBox21.TabIndex = 118
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(290, 1756)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 119
        Me.Label27.Text = ""
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(416, 1756)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(150, 20)
        Me.TextBox20.TabIndex = 120
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(572, 1756)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 20)
        Me.Label26.TabIndex = 121
        Me.Label26.Text = ""
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(698, 1756)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(150, 20)
        Me.TextBox19.TabIndex = 122
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(854, 1756)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.TabIndex = 123
        Me.Label25.Text = ""
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(8, 1782)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(150, 20)
        Me.TextBox18.TabIndex = 124
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(164, 1782)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.TabIndex = 125
        Me.Label24.Text = ""
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(290, 1782)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(150, 20)
        Me.TextBox31.TabIndex = 126
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(446, 1782)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 20)
        Me.Label38.TabIndex = 127
        Me.Label38.Text = ""
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(572, 1782)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(150, 20)
        Me.TextBox30.TabIndex = 128
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(728, 1782)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 129
        Me.Label36.Text = ""
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(8, 1808)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(150, 20)
        Me.TextBox29.TabIndex = 130
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(164, 1808)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 20)
        Me.Label35.TabIndex = 131
        Me.Label35.Text = ""
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(290, 1808)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(150, 20)
        Me.TextBox28.TabIndex = 132
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(446, 1808)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 133
        Me.Label34.Text = ""
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(572, 1808)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(150, 20)
        Me.TextBox27.TabIndex = 134
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(728, 1808)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 135
        Me.Label33.Text = ""
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(8, 1834)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(150, 20)
        Me.TextBox26.TabIndex = 136
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(164, 1834)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 20)
        Me.Label32.TabIndex = 137
        Me.Label32.Text = ""
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(290, 1834)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(150, 20)
        Me.TextBox25.TabIndex = 138
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(446, 1834)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 20)
        Me.Label31.TabIndex = 139
        Me.Label31.Text = ""
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(572, 1834)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(150, 20)
        Me.TextBox24.TabIndex = 140
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(728, 1834)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 141
        Me.Label30.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(854, 1834)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 20)
        Me.Label37.TabIndex = 142
        Me.Label37.Text = ""
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(8, 1860)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(150, 20)
        Me.TextBox32.TabIndex = 143
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(164, 1860)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 144
        Me.Label39.Text = ""
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.RadioButton27)
        Me.Panel20.Controls.Add(Me.RadioButton28)
        Me.Panel20.Location = New System.Drawing.Point(290, 1860)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(298, 32)
        Me.Panel20.TabIndex = 145
        '
        'RadioButton27
        '
        Me.RadioButton27.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton27.TabIndex = 0
        Me.RadioButton27.Text = ""
        '
        'RadioButton28
        '
        Me.RadioButton28.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton28.TabIndex = 1
        Me.RadioButton28.Text = ""
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.RadioButton29)
        Me.Panel21.Controls.Add(Me.RadioButton30)
        Me.Panel21.Location = New System.Drawing.Point(594, 1860)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(298, 32)
        Me.Panel21.TabIndex = 146
        '
        'RadioButton29
        '
        Me.RadioButton29.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton29.TabIndex = 0
        Me.RadioButton29.Text = ""
        '
        'RadioButton30
        '
        Me.RadioButton30.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton30.TabIndex = 1
        Me.RadioButton30.Text = ""
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.RadioButton31)
        Me.Panel22.Controls.Add(Me.RadioButton32)
        Me.Panel22.Location = New System.Drawing.Point(8, 1898)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(298, 32)
        Me.Panel22.TabIndex = 147
        '
        'RadioButton31
        '
        Me.RadioButton31.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton31.TabIndex = 0
        Me.RadioButton31.Text = ""
        '
        'RadioButton32
        '
        Me.RadioButton32.Location = New System.Drawing.Point(152, 6)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(140, 20)
        Me.RadioButton32.TabIndex = 1
        Me.RadioButton32.Text = ""
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton5, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 148
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "جديد"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "حفظ"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "حذف"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "إغلاق"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(312, 1898)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 149
        Me.Label10.Text = "حذف الصورة"
        '
        'Label135
        '
        Me.Label135.Location = New System.Drawing.Point(438, 1898)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(120, 20)
        Me.Label135.TabIndex = 150
        Me.Label135.Text = "إضافة صورة"
        '
        'Label136
        '
        Me.Label136.Location = New System.Drawing.Point(564, 1898)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(120, 20)
        Me.Label136.TabIndex = 151
        Me.Label136.Text = "حذف الصورة"
        '
        'Label133
        '
        Me.Label133.Location = New System.Drawing.Point(690, 1898)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(120, 20)
        Me.Label133.TabIndex = 152
        Me.Label133.Text = "إضافة صورة"
        '
        'Label134
        '
        Me.Label134.Location = New System.Drawing.Point(816, 1898)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(120, 20)
        Me.Label134.TabIndex = 153
        Me.Label134.Text = "حذف الصورة"
        '
        'Label131
        '
        Me.Label131.Location = New System.Drawing.Point(8, 1936)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(120, 20)
        Me.Label131.TabIndex = 154
        Me.Label131.Text = "إضافة صورة"
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(134, 1936)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(120, 20)
        Me.Label132.TabIndex = 155
        Me.Label132.Text = "حذف الصورة"
        '
        'Label127
        '
        Me.Label127.Location = New System.Drawing.Point(260, 1936)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(120, 20)
        Me.Label127.TabIndex = 156
        Me.Label127.Text = "إضافة صورة"
        '
        'Label130
        '
        Me.Label130.Location = New System.Drawing.Point(386, 1936)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(120, 20)
        Me.Label130.TabIndex = 157
        Me.Label130.Text = "حذف الصورة"
        '
        'Label116
        '
        Me.Label116.Location = New System.Drawing.Point(512, 1936)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(120, 20)
        Me.Label116.TabIndex = 158
        Me.Label116.Text = "إضافة صورة"
        '
        'Label117
        '
        Me.Label117.Location = New System.Drawing.Point(638, 1936)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(120, 20)
        Me.Label117.TabIndex = 159
        Me.Label117.Text = "حذف الصورة"
        '
        'Label114
        '
        Me.Label114.Location = New System.Drawing.Point(764, 1936)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(120, 20)
        Me.Label114.TabIndex = 160
        Me.Label114.Text = "إضافة صورة"
        '
        'Label115
        '
        Me.Label115.Location = New System.Drawing.Point(8, 1962)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(120, 20)
        Me.Label115.TabIndex = 161
        Me.Label115.Text = "حذف الصورة"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(134, 1962)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.TabIndex = 162
        Me.Label13.Text = "إضافة صورة"
        '
        'Label113
        '
        Me.Label113.Location = New System.Drawing.Point(260, 1962)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(120, 20)
        Me.Label113.TabIndex = 163
        Me.Label113.Text = "حذف الصورة"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(386, 1962)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 164
        Me.Label11.Text = "إضافة صورة"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(512, 1962)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 20)
        Me.Label12.TabIndex = 165
        Me.Label12.Text = "حذف الصورة"
        '
        'Label126
        '
        Me.Label126.Location = New System.Drawing.Point(638, 1962)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(120, 20)
        Me.Label126.TabIndex = 166
        Me.Label126.Text = "إضافة صورة"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 695)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(990, 25)
        Me.StatusStrip1.TabIndex = 167
        '
        'Label137
        '
        Me.Label137.Location = New System.Drawing.Point(764, 1962)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(120, 20)
        Me.Label137.TabIndex = 168
        Me.Label137.Text = "نسبة الفائدة السنوية"
        '
        'Label138
        '
        Me.Label138.Location = New System.Drawing.Point(8, 1988)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(120, 20)
        Me.Label138.TabIndex = 169
        Me.Label138.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(134, 1988)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox1.TabIndex = 170
        Me.CheckBox1.Text = "بالتقسيط"
        '
        'Label139
        '
        Me.Label139.Location = New System.Drawing.Point(280, 1988)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(120, 20)
        Me.Label139.TabIndex = 171
        Me.Label139.Text = "المدة بالأشهر"
        '
        'Label140
        '
        Me.Label140.Location = New System.Drawing.Point(406, 1988)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(120, 20)
        Me.Label140.TabIndex = 172
        Me.Label140.Text = ""
        '
        'Label141
        '
        Me.Label141.Location = New System.Drawing.Point(532, 1988)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(120, 20)
        Me.Label141.TabIndex = 173
        Me.Label141.Text = ""
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(658, 1988)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(120, 20)
        Me.Label142.TabIndex = 174
        Me.Label142.Text = "تحسب الفائدة على"
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(784, 1988)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(120, 20)
        Me.Label144.TabIndex = 175
        Me.Label144.Text = ""
        '
        'Label143
        '
        Me.Label143.Location = New System.Drawing.Point(8, 2014)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(120, 20)
        Me.Label143.TabIndex = 176
        Me.Label143.Text = ""
        '
        'Label146
        '
        Me.Label146.Location = New System.Drawing.Point(134, 2014)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(120, 20)
        Me.Label146.TabIndex = 177
        Me.Label146.Text = ""
        '
        'Label145
        '
        Me.Label145.Location = New System.Drawing.Point(260, 2014)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(120, 20)
        Me.Label145.TabIndex = 178
        Me.Label145.Text = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolTip1
        '
        '
        'Form87
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 620)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label97)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.TextBox74)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.TextBox75)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.TextBox76)
        Me.Controls.Add(Me.Label103)
        Me.Controls.Add(Me.TextBox77)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.TextBox78)
        Me.Controls.Add(Me.Label105)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TextBox84)
        Me.Controls.Add(Me.TextBox83)
        Me.Controls.Add(Me.Label106)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.TextBox82)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label120)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.RadioButton5)
        Me.Controls.Add(Me.RadioButton6)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel24)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel25)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel26)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.TextBox34)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.TextBox35)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.TextBox36)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TextBox39)
        Me.Controls.Add(Me.TextBox40)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.TextBox51)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.TextBox52)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.TextBox53)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.TextBox54)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.TextBox55)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.TextBox56)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Panel20)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.Panel22)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label135)
        Me.Controls.Add(Me.Label136)
        Me.Controls.Add(Me.Label133)
        Me.Controls.Add(Me.Label134)
        Me.Controls.Add(Me.Label131)
        Me.Controls.Add(Me.Label132)
        Me.Controls.Add(Me.Label127)
        Me.Controls.Add(Me.Label130)
        Me.Controls.Add(Me.Label116)
        Me.Controls.Add(Me.Label117)
        Me.Controls.Add(Me.Label114)
        Me.Controls.Add(Me.Label115)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label113)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label126)
        Me.Controls.Add(Me.Label137)
        Me.Controls.Add(Me.Label138)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label139)
        Me.Controls.Add(Me.Label140)
        Me.Controls.Add(Me.Label141)
        Me.Controls.Add(Me.Label142)
        Me.Controls.Add(Me.Label144)
        Me.Controls.Add(Me.Label143)
        Me.Controls.Add(Me.Label146)
        Me.Controls.Add(Me.Label145)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Form87"
        Me.Text = "البطاقة"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
