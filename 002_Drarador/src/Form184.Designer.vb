Partial Class Form184
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mnuColoring As New MenuColoring
    Private data_set5 As New System.Data.DataSet
    Private data_set4 As New System.Data.DataSet
    Private data_set3 As New System.Data.DataSet
    Private data_set2 As New System.Data.DataSet
    Private data_set1 As New System.Data.DataSet
    Dim cli102 As Integer = 1
    Dim cli4 As Integer = 1
    Dim cli11 As Integer = 1
    Dim cli18 As Integer = 1
    Dim cli25 As Integer = 1
    Dim cli32 As Integer = 1
    Dim cli60 As Integer = 1
    Dim cli39 As Integer = 1
    Dim cli46 As Integer = 1
    Dim cli53 As Integer = 1

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Button408 = New System.Windows.Forms.Button()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button101 = New System.Windows.Forms.Button()
        Me.Button102 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button103 = New System.Windows.Forms.Button()
        Me.Button104 = New System.Windows.Forms.Button()
        Me.Button105 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button106 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button62 = New System.Windows.Forms.Button()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(240, 212)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(50, 26)
        Me.Button9.TabIndex = 0
        Me.Button9.Text = "يسار"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(292, 212)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(50, 26)
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "وسط"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(344, 212)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(50, 26)
        Me.Button11.TabIndex = 2
        Me.Button11.Text = "يمين"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(404, 212)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(50, 26)
        Me.Button12.TabIndex = 3
        Me.Button12.Text = "تسطير"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(456, 212)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(50, 26)
        Me.Button13.TabIndex = 4
        Me.Button13.Text = "مائل"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(508, 212)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(50, 26)
        Me.Button14.TabIndex = 5
        Me.Button14.Text = "عريض"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 215)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(52, 215)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = ""
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(158, 212)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(76, 26)
        Me.Button15.TabIndex = 8
        Me.Button15.Text = "تطبيق الخط"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(566, 215)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(58, 20)
        Me.TextBox9.TabIndex = 9
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(630, 215)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(58, 20)
        Me.TextBox10.TabIndex = 10
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(758, 215)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(58, 20)
        Me.TextBox11.TabIndex = 11
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(694, 215)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(58, 20)
        Me.TextBox12.TabIndex = 12
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(240, 242)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(50, 26)
        Me.Button16.TabIndex = 13
        Me.Button16.Text = "يسار"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(292, 242)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(50, 26)
        Me.Button17.TabIndex = 14
        Me.Button17.Text = "وسط"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(344, 242)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(50, 26)
        Me.Button18.TabIndex = 15
        Me.Button18.Text = "يمين"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(404, 242)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(50, 26)
        Me.Button19.TabIndex = 16
        Me.Button19.Text = "تسطير"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(456, 242)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(50, 26)
        Me.Button20.TabIndex = 17
        Me.Button20.Text = "مائل"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(508, 242)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(50, 26)
        Me.Button21.TabIndex = 18
        Me.Button21.Text = "عريض"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 245)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 20)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(52, 245)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 20)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = ""
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(158, 242)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(76, 26)
        Me.Button22.TabIndex = 21
        Me.Button22.Text = "تطبيق الخط"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(566, 245)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(58, 20)
        Me.TextBox13.TabIndex = 22
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(630, 245)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(58, 20)
        Me.TextBox14.TabIndex = 23
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(758, 245)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(58, 20)
        Me.TextBox15.TabIndex = 24
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(694, 245)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(58, 20)
        Me.TextBox16.TabIndex = 25
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(240, 272)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(50, 26)
        Me.Button23.TabIndex = 26
        Me.Button23.Text = "يسار"
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(292, 272)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(50, 26)
        Me.Button24.TabIndex = 27
        Me.Button24.Text = "وسط"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(344, 272)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(50, 26)
        Me.Button25.TabIndex = 28
        Me.Button25.Text = "يمين"
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(404, 272)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(50, 26)
        Me.Button26.TabIndex = 29
        Me.Button26.Text = "تسطير"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(456, 272)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(50, 26)
        Me.Button27.TabIndex = 30
        Me.Button27.Text = "مائل"
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(508, 272)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(50, 26)
        Me.Button28.TabIndex = 31
        Me.Button28.Text = "عريض"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 275)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 20)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(52, 275)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 20)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = ""
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(158, 272)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(76, 26)
        Me.Button29.TabIndex = 34
        Me.Button29.Text = "تطبيق الخط"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(566, 275)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(58, 20)
        Me.TextBox17.TabIndex = 35
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(630, 275)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(58, 20)
        Me.TextBox18.TabIndex = 36
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(758, 275)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(58, 20)
        Me.TextBox19.TabIndex = 37
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(694, 275)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(58, 20)
        Me.TextBox20.TabIndex = 38
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(240, 302)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(50, 26)
        Me.Button30.TabIndex = 39
        Me.Button30.Text = "يسار"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(292, 302)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(50, 26)
        Me.Button31.TabIndex = 40
        Me.Button31.Text = "وسط"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(344, 302)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(50, 26)
        Me.Button32.TabIndex = 41
        Me.Button32.Text = "يمين"
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(404, 302)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(50, 26)
        Me.Button33.TabIndex = 42
        Me.Button33.Text = "تسطير"
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(456, 302)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(50, 26)
        Me.Button34.TabIndex = 43
        Me.Button34.Text = "مائل"
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(508, 302)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(50, 26)
        Me.Button35.TabIndex = 44
        Me.Button35.Text = "عريض"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 305)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 20)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(52, 305)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 20)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = ""
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(158, 302)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(76, 26)
        Me.Button36.TabIndex = 47
        Me.Button36.Text = "تطبيق الخط"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(566, 305)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(58, 20)
        Me.TextBox21.TabIndex = 48
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(630, 305)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(58, 20)
        Me.TextBox22.TabIndex = 49
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(758, 305)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(58, 20)
        Me.TextBox23.TabIndex = 50
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(694, 305)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(58, 20)
        Me.TextBox24.TabIndex = 51
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(822, 305)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 20)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "البيان"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(566, 128)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 20)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "هامش أيسر"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(52, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 20)
        Me.Label20.TabIndex = 54
        Me.Label20.Text = "الخط"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 20)
        Me.Label21.TabIndex = 55
        Me.Label21.Text = "القياس"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(240, 128)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(156, 20)
        Me.Label22.TabIndex = 56
        Me.Label22.Text = "المحاذاة"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(404, 128)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(156, 20)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "النمط"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(254, 58)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 20)
        Me.Label24.TabIndex = 58
        Me.Label24.Text = "ارتفاع الورقة"
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(240, 362)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(50, 26)
        Me.Button37.TabIndex = 59
        Me.Button37.Text = "يسار"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripTextBox1, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripLabel3, Me.ToolStripLabel4, Me.ToolStripLabel5})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip2.TabIndex = 60
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "رقم البطاقة"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "الأول"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "السابق"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "التالي"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "الأخير"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = "المستخدم"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Text = ""
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Text = "بطاقة جديدة"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton11, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 61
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
        'ToolStripButton11
        '
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "إغلاق"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = ""
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(470, 92)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(80, 20)
        Me.Label144.TabIndex = 62
        Me.Label144.Text = "مسح الطابعة"
        '
        'Button408
        '
        Me.Button408.Location = New System.Drawing.Point(560, 88)
        Me.Button408.Name = "Button408"
        Me.Button408.Size = New System.Drawing.Size(100, 26)
        Me.Button408.TabIndex = 63
        Me.Button408.Text = "اختيار الطابعة"
        '
        'Label139
        '
        Me.Label139.Location = New System.Drawing.Point(926, 92)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(60, 20)
        Me.Label139.TabIndex = 64
        Me.Label139.Text = "الطابعة"
        '
        'Label138
        '
        Me.Label138.Location = New System.Drawing.Point(670, 92)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(250, 20)
        Me.Label138.TabIndex = 65
        Me.Label138.Text = ""
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(240, 152)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 26)
        Me.Button2.TabIndex = 66
        Me.Button2.Text = "يسار"
        '
        'Button101
        '
        Me.Button101.Location = New System.Drawing.Point(292, 152)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(50, 26)
        Me.Button101.TabIndex = 67
        Me.Button101.Text = "وسط"
        '
        'Button102
        '
        Me.Button102.Location = New System.Drawing.Point(344, 152)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(50, 26)
        Me.Button102.TabIndex = 68
        Me.Button102.Text = "يمين"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(822, 185)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "حرر في"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(570, 58)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(140, 20)
        Me.CheckBox1.TabIndex = 70
        Me.CheckBox1.Text = "النموذج الافتراضي"
        '
        'Button103
        '
        Me.Button103.Location = New System.Drawing.Point(404, 152)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(50, 26)
        Me.Button103.TabIndex = 71
        Me.Button103.Text = "تسطير"
        '
        'Button104
        '
        Me.Button104.Location = New System.Drawing.Point(456, 152)
        Me.Button104.Name = "Button104"
        Me.Button104.Size = New System.Drawing.Size(50, 26)
        Me.Button104.TabIndex = 72
        Me.Button104.Text = "مائل"
        '
        'Button105
        '
        Me.Button105.Location = New System.Drawing.Point(508, 152)
        Me.Button105.Name = "Button105"
        Me.Button105.Size = New System.Drawing.Size(50, 26)
        Me.Button105.TabIndex = 73
        Me.Button105.Text = "عريض"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(52, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = ""
        '
        'Button106
        '
        Me.Button106.Location = New System.Drawing.Point(158, 152)
        Me.Button106.Name = "Button106"
        Me.Button106.Size = New System.Drawing.Size(76, 26)
        Me.Button106.TabIndex = 76
        Me.Button106.Text = "تطبيق الخط"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(720, 58)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox1.TabIndex = 77
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(926, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 20)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "اسم البطاقة"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(566, 155)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(58, 20)
        Me.TextBox2.TabIndex = 79
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(630, 155)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(58, 20)
        Me.TextBox3.TabIndex = 80
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(758, 155)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(58, 20)
        Me.TextBox5.TabIndex = 81
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(694, 155)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(58, 20)
        Me.TextBox6.TabIndex = 82
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(822, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "التاريخ"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(822, 215)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "المستفيد"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(822, 245)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 20)
        Me.Label10.TabIndex = 85
        Me.Label10.Text = "المبلغ"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(822, 275)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 20)
        Me.Label47.TabIndex = 86
        Me.Label47.Text = "مبلغ وقدره"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(758, 128)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(64, 20)
        Me.Label48.TabIndex = 87
        Me.Label48.Text = "العرض"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(694, 128)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(64, 20)
        Me.Label49.TabIndex = 88
        Me.Label49.Text = "الارتفاع"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(630, 128)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(64, 20)
        Me.Label50.TabIndex = 89
        Me.Label50.Text = "هامش أعلى"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(240, 182)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 26)
        Me.Button1.TabIndex = 90
        Me.Button1.Text = "يسار"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(292, 182)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(50, 26)
        Me.Button3.TabIndex = 91
        Me.Button3.Text = "وسط"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(344, 182)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 26)
        Me.Button4.TabIndex = 92
        Me.Button4.Text = "يمين"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(404, 182)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 26)
        Me.Button5.TabIndex = 93
        Me.Button5.Text = "تسطير"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(456, 182)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(50, 26)
        Me.Button6.TabIndex = 94
        Me.Button6.Text = "مائل"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(508, 182)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(50, 26)
        Me.Button7.TabIndex = 95
        Me.Button7.Text = "عريض"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 185)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 96
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(52, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = ""
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(158, 182)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(76, 26)
        Me.Button8.TabIndex = 98
        Me.Button8.Text = "تطبيق الخط"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(566, 185)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(58, 20)
        Me.TextBox1.TabIndex = 99
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(630, 185)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(58, 20)
        Me.TextBox4.TabIndex = 100
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(758, 185)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(58, 20)
        Me.TextBox7.TabIndex = 101
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(694, 185)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(58, 20)
        Me.TextBox8.TabIndex = 102
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(292, 362)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(50, 26)
        Me.Button38.TabIndex = 103
        Me.Button38.Text = "وسط"
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(344, 362)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(50, 26)
        Me.Button39.TabIndex = 104
        Me.Button39.Text = "يمين"
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(404, 362)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(50, 26)
        Me.Button40.TabIndex = 105
        Me.Button40.Text = "تسطير"
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(456, 362)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(50, 26)
        Me.Button41.TabIndex = 106
        Me.Button41.Text = "مائل"
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(508, 362)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(50, 26)
        Me.Button42.TabIndex = 107
        Me.Button42.Text = "عريض"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 365)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 20)
        Me.Label25.TabIndex = 108
        Me.Label25.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(52, 365)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 20)
        Me.Label26.TabIndex = 109
        Me.Label26.Text = ""
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(158, 362)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(76, 26)
        Me.Button43.TabIndex = 110
        Me.Button43.Text = "تطبيق الخط"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(566, 365)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(58, 20)
        Me.TextBox25.TabIndex = 111
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(630, 365)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(58, 20)
        Me.TextBox26.TabIndex = 112
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(758, 365)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(58, 20)
        Me.TextBox27.TabIndex = 113
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(694, 365)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(58, 20)
        Me.TextBox28.TabIndex = 114
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(822, 365)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 115
        Me.Label27.Text = "حقل إضافي 1"
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(240, 392)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(50, 26)
        Me.Button44.TabIndex = 116
        Me.Button44.Text = "يسار"
        '
        'Button45
        '
        Me.Button45.Location = New System.Drawing.Point(292, 392)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(50, 26)
        Me.Button45.TabIndex = 117
        Me.Button45.Text = "وسط"
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(344, 392)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(50, 26)
        Me.Button46.TabIndex = 118
        Me.Button46.Text = "يمين"
        '
        'Button47
        '
        Me.Button47.Location = New System.Drawing.Point(404, 392)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(50, 26)
        Me.Button47.TabIndex = 119
        Me.Button47.Text = "تسطير"
        '
        'Button48
        '
        Me.Button48.Location = New System.Drawing.Point(456, 392)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(50, 26)
        Me.Button48.TabIndex = 120
        Me.Button48.Text = "مائل"
        '
        'Button49
        '
        Me.Button49.Location = New System.Drawing.Point(508, 392)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(50, 26)
        Me.Button49.TabIndex = 121
        Me.Button49.Text = "عريض"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 395)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 20)
        Me.Label28.TabIndex = 122
        Me.Label28.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(52, 395)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 20)
        Me.Label29.TabIndex = 123
        Me.Label29.Text = ""
        '
        'Button50
        '
        Me.Button50.Location = New System.Drawing.Point(158, 392)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(76, 26)
        Me.Button50.TabIndex = 124
        Me.Button50.Text = "تطبيق الخط"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(566, 395)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(58, 20)
        Me.TextBox29.TabIndex = 125
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(630, 395)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(58, 20)
        Me.TextBox30.TabIndex = 126
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(758, 395)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(58, 20)
        Me.TextBox31.TabIndex = 127
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(694, 395)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(58, 20)
        Me.TextBox32.TabIndex = 128
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(822, 395)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 129
        Me.Label30.Text = "حقل إضافي 2"
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(240, 422)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(50, 26)
        Me.Button51.TabIndex = 130
        Me.Button51.Text = "يسار"
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(292, 422)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(50, 26)
        Me.Button52.TabIndex = 131
        Me.Button52.Text = "وسط"
        '
        'Button53
        '
        Me.Button53.Location = New System.Drawing.Point(344, 422)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(50, 26)
        Me.Button53.TabIndex = 132
        Me.Button53.Text = "يمين"
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(404, 422)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(50, 26)
        Me.Button54.TabIndex = 133
        Me.Button54.Text = "تسطير"
        '
        'Button55
        '
        Me.Button55.Location = New System.Drawing.Point(456, 422)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(50, 26)
        Me.Button55.TabIndex = 134
        Me.Button55.Text = "مائل"
        '
        'Button56
        '
        Me.Button56.Location = New System.Drawing.Point(508, 422)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(50, 26)
        Me.Button56.TabIndex = 135
        Me.Button56.Text = "عريض"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 425)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 20)
        Me.Label31.TabIndex = 136
        Me.Label31.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(52, 425)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 20)
        Me.Label32.TabIndex = 137
        Me.Label32.Text = ""
        '
        'Button57
        '
        Me.Button57.Location = New System.Drawing.Point(158, 422)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(76, 26)
        Me.Button57.TabIndex = 138
        Me.Button57.Text = "تطبيق الخط"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(566, 425)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(58, 20)
        Me.TextBox33.TabIndex = 139
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(630, 425)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(58, 20)
        Me.TextBox34.TabIndex = 140
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(758, 425)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(58, 20)
        Me.TextBox35.TabIndex = 141
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(694, 425)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(58, 20)
        Me.TextBox36.TabIndex = 142
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(822, 425)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 143
        Me.Label33.Text = "حقل إضافي 3"
        '
        'Button58
        '
        Me.Button58.Location = New System.Drawing.Point(240, 332)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(50, 26)
        Me.Button58.TabIndex = 144
        Me.Button58.Text = "يسار"
        '
        'Button59
        '
        Me.Button59.Location = New System.Drawing.Point(292, 332)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(50, 26)
        Me.Button59.TabIndex = 145
        Me.Button59.Text = "وسط"
        '
        'Button60
        '
        Me.Button60.Location = New System.Drawing.Point(344, 332)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(50, 26)
        Me.Button60.TabIndex = 146
        Me.Button60.Text = "يمين"
        '
        'Button61
        '
        Me.Button61.Location = New System.Drawing.Point(404, 332)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(50, 26)
        Me.Button61.TabIndex = 147
        Me.Button61.Text = "تسطير"
        '
        'Button62
        '
        Me.Button62.Location = New System.Drawing.Point(456, 332)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(50, 26)
        Me.Button62.TabIndex = 148
        Me.Button62.Text = "مائل"
        '
        'Button63
        '
        Me.Button63.Location = New System.Drawing.Point(508, 332)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(50, 26)
        Me.Button63.TabIndex = 149
        Me.Button63.Text = "عريض"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 335)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 20)
        Me.Label34.TabIndex = 150
        Me.Label34.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(52, 335)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 20)
        Me.Label35.TabIndex = 151
        Me.Label35.Text = ""
        '
        'Button64
        '
        Me.Button64.Location = New System.Drawing.Point(158, 332)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(76, 26)
        Me.Button64.TabIndex = 152
        Me.Button64.Text = "تطبيق الخط"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(566, 335)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(58, 20)
        Me.TextBox37.TabIndex = 153
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(630, 335)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(58, 20)
        Me.TextBox38.TabIndex = 154
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(758, 335)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(58, 20)
        Me.TextBox39.TabIndex = 155
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(694, 335)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(58, 20)
        Me.TextBox40.TabIndex = 156
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(822, 335)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 20)
        Me.Label36.TabIndex = 157
        Me.Label36.Text = "ملاحظة الصرف"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(8, 58)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(58, 20)
        Me.TextBox41.TabIndex = 158
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(72, 58)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(90, 20)
        Me.Label37.TabIndex = 159
        Me.Label37.Text = "عرض الورقة"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(190, 58)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(58, 20)
        Me.TextBox42.TabIndex = 160
        '
        'ToolTip1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'FontDialog1
        '
        '
        'Form184
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(994, 460)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Label144)
        Me.Controls.Add(Me.Button408)
        Me.Controls.Add(Me.Label139)
        Me.Controls.Add(Me.Label138)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button101)
        Me.Controls.Add(Me.Button102)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button103)
        Me.Controls.Add(Me.Button104)
        Me.Controls.Add(Me.Button105)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button106)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.Button40)
        Me.Controls.Add(Me.Button41)
        Me.Controls.Add(Me.Button42)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Button43)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Button44)
        Me.Controls.Add(Me.Button45)
        Me.Controls.Add(Me.Button46)
        Me.Controls.Add(Me.Button47)
        Me.Controls.Add(Me.Button48)
        Me.Controls.Add(Me.Button49)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Button50)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Button51)
        Me.Controls.Add(Me.Button52)
        Me.Controls.Add(Me.Button53)
        Me.Controls.Add(Me.Button54)
        Me.Controls.Add(Me.Button55)
        Me.Controls.Add(Me.Button56)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Button57)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.TextBox34)
        Me.Controls.Add(Me.TextBox35)
        Me.Controls.Add(Me.TextBox36)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Button58)
        Me.Controls.Add(Me.Button59)
        Me.Controls.Add(Me.Button60)
        Me.Controls.Add(Me.Button61)
        Me.Controls.Add(Me.Button62)
        Me.Controls.Add(Me.Button63)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Button64)
        Me.Controls.Add(Me.TextBox37)
        Me.Controls.Add(Me.TextBox38)
        Me.Controls.Add(Me.TextBox39)
        Me.Controls.Add(Me.TextBox40)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.TextBox41)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.TextBox42)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Name = "Form184"
        Me.Text = "البطاقة"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
