<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form142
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton3})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(640, 40)
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Text = "طباعة"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Text = "خروج"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(480, 55)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(140, 24)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "رقم الفاتورة"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(450, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ""
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(480, 89)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(140, 24)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "اسم الزبون"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(450, 24)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = ""
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(480, 123)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(140, 24)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "البيان"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(450, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = ""
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(480, 157)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(140, 24)
        Me.Label43.TabIndex = 6
        Me.Label43.Text = "الفرع"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(450, 24)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = ""
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(480, 191)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(140, 24)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "التاريخ"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 191)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(450, 24)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = ""
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(480, 225)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(140, 24)
        Me.Label45.TabIndex = 10
        Me.Label45.Text = "الوقت"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(20, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(450, 24)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = ""
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(480, 259)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(140, 24)
        Me.Label46.TabIndex = 12
        Me.Label46.Text = "تاريخ التسليم"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(20, 259)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(450, 24)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = ""
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(480, 293)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(140, 24)
        Me.Label47.TabIndex = 14
        Me.Label47.Text = "تاريخ التركيب"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(20, 293)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(450, 24)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = ""
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(480, 327)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(140, 24)
        Me.Label48.TabIndex = 16
        Me.Label48.Text = "عنوان الزبون"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(20, 327)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(450, 24)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = ""
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(480, 361)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(140, 24)
        Me.Label49.TabIndex = 18
        Me.Label49.Text = "عنوان الشحن"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 361)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(450, 24)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = ""
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(480, 395)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(140, 24)
        Me.Label50.TabIndex = 20
        Me.Label50.Text = "اسم المستخدم"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(20, 395)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(450, 24)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = ""
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(480, 429)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(140, 24)
        Me.Label51.TabIndex = 22
        Me.Label51.Text = "المصنع"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(20, 429)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(450, 24)
        Me.Label27.TabIndex = 23
        Me.Label27.Text = ""
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PrintDocument1
        '
        '
        'Form142
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(640, 470)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form142"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "أمر تشغيل"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
