<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form191
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form191))
Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Me.DataGridView1 = New System.Windows.Forms.DataGridView()
Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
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
Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.ToolStrip1.SuspendLayout()
Me.SuspendLayout()
'
'DataGridView1
'
Me.DataGridView1.BackgroundColor = System.Drawing.Color.Ivory
Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column1, Me.Column7, Me.Column2, Me.Column5, Me.Column8, Me.Column11, Me.Column6, Me.Column3, Me.Column9, Me.Column17, Me.Column10, Me.Column16, Me.Column12, Me.Column13})
Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
Me.DataGridView1.Location = New System.Drawing.Point(0, 65)
Me.DataGridView1.MultiSelect = False
Me.DataGridView1.Name = "DataGridView1"
Me.DataGridView1.ReadOnly = True
Me.DataGridView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
Me.DataGridView1.RowHeadersWidth = 62
Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.DataGridView1.Size = New System.Drawing.Size(1008, 681)
Me.DataGridView1.TabIndex = 769
'
'ToolStrip1
'
Me.ToolStrip1.AutoSize = False
Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripTextBox1, Me.ToolStripButton3, Me.ToolStripLabel1})
Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
Me.ToolStrip1.Name = "ToolStrip1"
Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.ToolStrip1.Size = New System.Drawing.Size(1008, 65)
Me.ToolStrip1.TabIndex = 768
Me.ToolStrip1.Text = "ToolStrip1"
'
'ToolStripButton1
'
Me.ToolStripButton1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton1.Name = "ToolStripButton1"
Me.ToolStripButton1.Size = New System.Drawing.Size(99, 62)
Me.ToolStripButton1.Text = "بحث"
'
'ToolStripTextBox1
'
Me.ToolStripTextBox1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
Me.ToolStripTextBox1.Size = New System.Drawing.Size(400, 65)
'
'ToolStripButton3
'
Me.ToolStripButton3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton3.Name = "ToolStripButton3"
Me.ToolStripButton3.Size = New System.Drawing.Size(104, 62)
Me.ToolStripButton3.Text = "خروج"
'
'ToolStripLabel1
'
Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
Me.ToolStripLabel1.Font = New System.Drawing.Font("Traditional Arabic", 18.0!, System.Drawing.FontStyle.Bold)
Me.ToolStripLabel1.Name = "ToolStripLabel1"
Me.ToolStripLabel1.Size = New System.Drawing.Size(89, 62)
Me.ToolStripLabel1.Text = "اسم الشركة"
Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'DataGridViewTextBoxColumn1
'
DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
Me.DataGridViewTextBoxColumn1.HeaderText = "رقم"
Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
Me.DataGridViewTextBoxColumn1.Width = 60
'
'DataGridViewTextBoxColumn2
'
Me.DataGridViewTextBoxColumn2.HeaderText = "المسمى"
Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
Me.DataGridViewTextBoxColumn2.Width = 90
'
'DataGridViewTextBoxColumn3
'
Me.DataGridViewTextBoxColumn3.HeaderText = "الاسم"
Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
Me.DataGridViewTextBoxColumn3.Width = 150
'
'DataGridViewTextBoxColumn4
'
Me.DataGridViewTextBoxColumn4.HeaderText = "الجوال"
Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
Me.DataGridViewTextBoxColumn4.Width = 120
'
'DataGridViewTextBoxColumn5
'
Me.DataGridViewTextBoxColumn5.HeaderText = "الهاتف"
Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
Me.DataGridViewTextBoxColumn5.Width = 110
'
'DataGridViewTextBoxColumn6
'
Me.DataGridViewTextBoxColumn6.HeaderText = "تحويلة"
Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
Me.DataGridViewTextBoxColumn6.Width = 150
'
'DataGridViewTextBoxColumn7
'
Me.DataGridViewTextBoxColumn7.HeaderText = "البريد الالكتروني"
Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
Me.DataGridViewTextBoxColumn7.Width = 120
'
'DataGridViewTextBoxColumn8
'
Me.DataGridViewTextBoxColumn8.HeaderText = "اسم الشركة"
Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
Me.DataGridViewTextBoxColumn8.Width = 80
'
'DataGridViewTextBoxColumn9
'
Me.DataGridViewTextBoxColumn9.HeaderText = "البلد"
Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
Me.DataGridViewTextBoxColumn9.Width = 110
'
'DataGridViewTextBoxColumn10
'
Me.DataGridViewTextBoxColumn10.HeaderText = "المدينة"
Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
Me.DataGridViewTextBoxColumn10.Width = 130
'
'DataGridViewTextBoxColumn11
'
Me.DataGridViewTextBoxColumn11.HeaderText = "الحي"
Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
Me.DataGridViewTextBoxColumn11.Width = 180
'
'DataGridViewTextBoxColumn12
'
Me.DataGridViewTextBoxColumn12.HeaderText = "تاريخ الاتصال"
Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
Me.DataGridViewTextBoxColumn12.Width = 120
'
'DataGridViewTextBoxColumn13
'
Me.DataGridViewTextBoxColumn13.HeaderText = "وقت الاتصال"
Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
Me.DataGridViewTextBoxColumn13.Width = 120
'
'DataGridViewTextBoxColumn14
'
Me.DataGridViewTextBoxColumn14.HeaderText = "البيان"
Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
Me.DataGridViewTextBoxColumn14.Width = 120
'
'DataGridViewTextBoxColumn15
'
Me.DataGridViewTextBoxColumn15.HeaderText = "القياس"
Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
'
'DataGridViewTextBoxColumn16
'
Me.DataGridViewTextBoxColumn16.HeaderText = "اللون"
Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
'
'DataGridViewTextBoxColumn17
'
Me.DataGridViewTextBoxColumn17.HeaderText = "اللون"
Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
'
'Column4
'
DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
Me.Column4.DefaultCellStyle = DataGridViewCellStyle2
Me.Column4.HeaderText = "سطر"
Me.Column4.Name = "Column4"
Me.Column4.ReadOnly = True
Me.Column4.Width = 60
'
'Column1
'
Me.Column1.HeaderText = "التاريخ"
Me.Column1.Name = "Column1"
Me.Column1.ReadOnly = True
'
'Column7
'
Me.Column7.HeaderText = "رقم الفاتورة"
Me.Column7.Name = "Column7"
Me.Column7.ReadOnly = True
'
'Column2
'
Me.Column2.HeaderText = "الحساب"
Me.Column2.Name = "Column2"
Me.Column2.ReadOnly = True
Me.Column2.Width = 200
'
'Column5
'
Me.Column5.HeaderText = "جوال العميل"
Me.Column5.Name = "Column5"
Me.Column5.ReadOnly = True
'
'Column8
'
Me.Column8.HeaderText = "اسم العميل"
Me.Column8.Name = "Column8"
Me.Column8.ReadOnly = True
Me.Column8.Width = 200
'
'Column11
'
Me.Column11.HeaderText = "الرقم الضريبي"
Me.Column11.Name = "Column11"
Me.Column11.ReadOnly = True
Me.Column11.Width = 150
'
'Column6
'
Me.Column6.HeaderText = "العنوان"
Me.Column6.Name = "Column6"
Me.Column6.ReadOnly = True
Me.Column6.Width = 150
'
'Column3
'
Me.Column3.HeaderText = "البيان"
Me.Column3.Name = "Column3"
Me.Column3.ReadOnly = True
Me.Column3.Width = 150
'
'Column9
'
Me.Column9.HeaderText = "مجموع الفاتورة"
Me.Column9.Name = "Column9"
Me.Column9.ReadOnly = True
Me.Column9.Width = 115
'
'Column17
'
Me.Column17.HeaderText = "الضريبة"
Me.Column17.Name = "Column17"
Me.Column17.ReadOnly = True
'
'Column10
'
Me.Column10.HeaderText = "اجمالي الفاتورة"
Me.Column10.Name = "Column10"
Me.Column10.ReadOnly = True
Me.Column10.Width = 115
'
'Column16
'
Me.Column16.HeaderText = "الفرع"
Me.Column16.Name = "Column16"
Me.Column16.ReadOnly = True
Me.Column16.Width = 120
'
'Column12
'
Me.Column12.HeaderText = "المستودع"
Me.Column12.Name = "Column12"
Me.Column12.ReadOnly = True
'
'Column13
'
Me.Column13.HeaderText = "المستخدم"
Me.Column13.Name = "Column13"
Me.Column13.ReadOnly = True
'
'Form191
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
Me.ClientSize = New System.Drawing.Size(1008, 746)
Me.Controls.Add(Me.DataGridView1)
Me.Controls.Add(Me.ToolStrip1)
Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Margin = New System.Windows.Forms.Padding(4)
Me.Name = "Form191"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "بحث عرض سعر"
Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ToolStrip1.ResumeLayout(False)
Me.ToolStrip1.PerformLayout()
Me.ResumeLayout(False)

End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column17 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
End Class
