Partial Class Form244
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mnuColoring As MenuColoring = New MenuColoring()
    Private data_set7 As DataSet = New DataSet()
    Private data_set6 As DataSet = New DataSet()
    Private data_set5 As DataSet = New DataSet()
    Private data_set4 As DataSet = New DataSet()
    Private data_set3 As DataSet = New DataSet()
    Private data_set2 As DataSet = New DataSet()
    Private data_set1 As DataSet = New DataSet()

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripButton3, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = ""
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "إغلاق"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = ""
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(8, 33)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.TabIndex = 1
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(164, 33)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 2
        '
        'Label122
        '
        Me.Label122.Location = New System.Drawing.Point(320, 33)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(120, 20)
        Me.Label122.TabIndex = 3
        Me.Label122.Text = ""
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(446, 33)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(120, 20)
        Me.Label123.TabIndex = 4
        Me.Label123.Text = ""
        '
        'Label124
        '
        Me.Label124.Location = New System.Drawing.Point(572, 33)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(120, 20)
        Me.Label124.TabIndex = 5
        Me.Label124.Text = ""
        '
        'Label125
        '
        Me.Label125.Location = New System.Drawing.Point(698, 33)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(120, 20)
        Me.Label125.TabIndex = 6
        Me.Label125.Text = ""
        '
        'Label126
        '
        Me.Label126.Location = New System.Drawing.Point(824, 33)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(120, 20)
        Me.Label126.TabIndex = 7
        Me.Label126.Text = ""
        '
        'Label127
        '
        Me.Label127.Location = New System.Drawing.Point(8, 60)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(120, 20)
        Me.Label127.TabIndex = 8
        Me.Label127.Text = ""
        '
        'Label128
        '
        Me.Label128.Location = New System.Drawing.Point(134, 60)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(120, 20)
        Me.Label128.TabIndex = 9
        Me.Label128.Text = ""
        '
        'Label129
        '
        Me.Label129.Location = New System.Drawing.Point(260, 60)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(120, 20)
        Me.Label129.TabIndex = 10
        Me.Label129.Text = ""
        '
        'Label130
        '
        Me.Label130.Location = New System.Drawing.Point(386, 60)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(120, 20)
        Me.Label130.TabIndex = 11
        Me.Label130.Text = ""
        '
        'Label131
        '
        Me.Label131.Location = New System.Drawing.Point(512, 60)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(120, 20)
        Me.Label131.TabIndex = 12
        Me.Label131.Text = ""
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(638, 60)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(120, 20)
        Me.Label132.TabIndex = 13
        Me.Label132.Text = ""
        '
        'Label133
        '
        Me.Label133.Location = New System.Drawing.Point(764, 60)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(120, 20)
        Me.Label133.TabIndex = 14
        Me.Label133.Text = ""
        '
        'Label134
        '
        Me.Label134.Location = New System.Drawing.Point(8, 86)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(120, 20)
        Me.Label134.TabIndex = 15
        Me.Label134.Text = ""
        '
        'Label135
        '
        Me.Label135.Location = New System.Drawing.Point(134, 86)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(120, 20)
        Me.Label135.TabIndex = 16
        Me.Label135.Text = ""
        '
        'Label136
        '
        Me.Label136.Location = New System.Drawing.Point(260, 86)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(120, 20)
        Me.Label136.TabIndex = 17
        Me.Label136.Text = ""
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(386, 86)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(120, 20)
        Me.Label86.TabIndex = 18
        Me.Label86.Text = ""
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(512, 86)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(120, 20)
        Me.Label99.TabIndex = 19
        Me.Label99.Text = ""
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(638, 86)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(120, 20)
        Me.Label100.TabIndex = 20
        Me.Label100.Text = ""
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(764, 86)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(120, 20)
        Me.Label101.TabIndex = 21
        Me.Label101.Text = ""
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(8, 112)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(120, 20)
        Me.Label102.TabIndex = 22
        Me.Label102.Text = ""
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(134, 112)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(120, 20)
        Me.Label103.TabIndex = 23
        Me.Label103.Text = ""
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(260, 112)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(120, 20)
        Me.Label104.TabIndex = 24
        Me.Label104.Text = ""
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(386, 112)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(120, 20)
        Me.Label105.TabIndex = 25
        Me.Label105.Text = ""
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(512, 112)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(120, 20)
        Me.Label106.TabIndex = 26
        Me.Label106.Text = ""
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(638, 112)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(120, 20)
        Me.Label107.TabIndex = 27
        Me.Label107.Text = ""
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(764, 112)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(120, 20)
        Me.Label108.TabIndex = 28
        Me.Label108.Text = ""
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(8, 138)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(120, 20)
        Me.Label109.TabIndex = 29
        Me.Label109.Text = ""
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(134, 138)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(120, 20)
        Me.Label110.TabIndex = 30
        Me.Label110.Text = ""
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(260, 138)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(120, 20)
        Me.Label111.TabIndex = 31
        Me.Label111.Text = ""
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(386, 138)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(120, 20)
        Me.Label112.TabIndex = 32
        Me.Label112.Text = ""
        '
        'Label113
        '
        Me.Label113.Location = New System.Drawing.Point(512, 138)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(120, 20)
        Me.Label113.TabIndex = 33
        Me.Label113.Text = ""
        '
        'Label114
        '
        Me.Label114.Location = New System.Drawing.Point(638, 138)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(120, 20)
        Me.Label114.TabIndex = 34
        Me.Label114.Text = ""
        '
        'Label115
        '
        Me.Label115.Location = New System.Drawing.Point(764, 138)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(120, 20)
        Me.Label115.TabIndex = 35
        Me.Label115.Text = ""
        '
        'Label157
        '
        Me.Label157.Location = New System.Drawing.Point(8, 164)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(120, 20)
        Me.Label157.TabIndex = 36
        Me.Label157.Text = ""
        '
        'Label172
        '
        Me.Label172.Location = New System.Drawing.Point(134, 164)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(120, 20)
        Me.Label172.TabIndex = 37
        Me.Label172.Text = ""
        '
        'Label171
        '
        Me.Label171.Location = New System.Drawing.Point(260, 164)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(120, 20)
        Me.Label171.TabIndex = 38
        Me.Label171.Text = ""
        '
        'Label170
        '
        Me.Label170.Location = New System.Drawing.Point(386, 164)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(120, 20)
        Me.Label170.TabIndex = 39
        Me.Label170.Text = ""
        '
        'Label169
        '
        Me.Label169.Location = New System.Drawing.Point(512, 164)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(120, 20)
        Me.Label169.TabIndex = 40
        Me.Label169.Text = ""
        '
        'Label168
        '
        Me.Label168.Location = New System.Drawing.Point(638, 164)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(120, 20)
        Me.Label168.TabIndex = 41
        Me.Label168.Text = ""
        '
        'Label162
        '
        Me.Label162.Location = New System.Drawing.Point(764, 164)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(120, 20)
        Me.Label162.TabIndex = 42
        Me.Label162.Text = ""
        '
        'Label161
        '
        Me.Label161.Location = New System.Drawing.Point(8, 190)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(120, 20)
        Me.Label161.TabIndex = 43
        Me.Label161.Text = ""
        '
        'Label160
        '
        Me.Label160.Location = New System.Drawing.Point(134, 190)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(120, 20)
        Me.Label160.TabIndex = 44
        Me.Label160.Text = ""
        '
        'Label159
        '
        Me.Label159.Location = New System.Drawing.Point(260, 190)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(120, 20)
        Me.Label159.TabIndex = 45
        Me.Label159.Text = ""
        '
        'Label158
        '
        Me.Label158.Location = New System.Drawing.Point(386, 190)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(120, 20)
        Me.Label158.TabIndex = 46
        Me.Label158.Text = ""
        '
        'Label173
        '
        Me.Label173.Location = New System.Drawing.Point(512, 190)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(120, 20)
        Me.Label173.TabIndex = 47
        Me.Label173.Text = ""
        '
        'Label163
        '
        Me.Label163.Location = New System.Drawing.Point(638, 190)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(120, 20)
        Me.Label163.TabIndex = 48
        Me.Label163.Text = ""
        '
        'Label174
        '
        Me.Label174.Location = New System.Drawing.Point(764, 190)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(120, 20)
        Me.Label174.TabIndex = 49
        Me.Label174.Text = ""
        '
        'Label175
        '
        Me.Label175.Location = New System.Drawing.Point(8, 216)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(120, 20)
        Me.Label175.TabIndex = 50
        Me.Label175.Text = ""
        '
        'Label164
        '
        Me.Label164.Location = New System.Drawing.Point(134, 216)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(120, 20)
        Me.Label164.TabIndex = 51
        Me.Label164.Text = ""
        '
        'Label176
        '
        Me.Label176.Location = New System.Drawing.Point(260, 216)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(120, 20)
        Me.Label176.TabIndex = 52
        Me.Label176.Text = ""
        '
        'Label177
        '
        Me.Label177.Location = New System.Drawing.Point(386, 216)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(120, 20)
        Me.Label177.TabIndex = 53
        Me.Label177.Text = ""
        '
        'Label165
        '
        Me.Label165.Location = New System.Drawing.Point(512, 216)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(120, 20)
        Me.Label165.TabIndex = 54
        Me.Label165.Text = ""
        '
        'Label166
        '
        Me.Label166.Location = New System.Drawing.Point(638, 216)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(120, 20)
        Me.Label166.TabIndex = 55
        Me.Label166.Text = ""
        '
        'Label167
        '
        Me.Label167.Location = New System.Drawing.Point(764, 216)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(120, 20)
        Me.Label167.TabIndex = 56
        Me.Label167.Text = ""
        '
        'Form244
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 300)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label122)
        Me.Controls.Add(Me.Label123)
        Me.Controls.Add(Me.Label124)
        Me.Controls.Add(Me.Label125)
        Me.Controls.Add(Me.Label126)
        Me.Controls.Add(Me.Label127)
        Me.Controls.Add(Me.Label128)
        Me.Controls.Add(Me.Label129)
        Me.Controls.Add(Me.Label130)
        Me.Controls.Add(Me.Label131)
        Me.Controls.Add(Me.Label132)
        Me.Controls.Add(Me.Label133)
        Me.Controls.Add(Me.Label134)
        Me.Controls.Add(Me.Label135)
        Me.Controls.Add(Me.Label136)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Label103)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.Label105)
        Me.Controls.Add(Me.Label106)
        Me.Controls.Add(Me.Label107)
        Me.Controls.Add(Me.Label108)
        Me.Controls.Add(Me.Label109)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.Label111)
        Me.Controls.Add(Me.Label112)
        Me.Controls.Add(Me.Label113)
        Me.Controls.Add(Me.Label114)
        Me.Controls.Add(Me.Label115)
        Me.Controls.Add(Me.Label157)
        Me.Controls.Add(Me.Label172)
        Me.Controls.Add(Me.Label171)
        Me.Controls.Add(Me.Label170)
        Me.Controls.Add(Me.Label169)
        Me.Controls.Add(Me.Label168)
        Me.Controls.Add(Me.Label162)
        Me.Controls.Add(Me.Label161)
        Me.Controls.Add(Me.Label160)
        Me.Controls.Add(Me.Label159)
        Me.Controls.Add(Me.Label158)
        Me.Controls.Add(Me.Label173)
        Me.Controls.Add(Me.Label163)
        Me.Controls.Add(Me.Label174)
        Me.Controls.Add(Me.Label175)
        Me.Controls.Add(Me.Label164)
        Me.Controls.Add(Me.Label176)
        Me.Controls.Add(Me.Label177)
        Me.Controls.Add(Me.Label165)
        Me.Controls.Add(Me.Label166)
        Me.Controls.Add(Me.Label167)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Form244"
        Me.Text = "الإقرار الضريبي"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
