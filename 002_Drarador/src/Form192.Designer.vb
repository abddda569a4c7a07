<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form192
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(236, 26)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "0"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 42)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "7"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(72, 50)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 42)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "8"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(132, 50)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 42)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "9"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(192, 50)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 42)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "/"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(12, 96)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 42)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "4"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(72, 96)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(56, 42)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "5"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(132, 96)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(56, 42)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "6"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(192, 96)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(56, 42)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "*"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(12, 142)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(56, 42)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "1"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(72, 142)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(56, 42)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "2"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(132, 142)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(56, 42)
        Me.Button11.TabIndex = 11
        Me.Button11.Text = "3"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(192, 142)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(56, 42)
        Me.Button12.TabIndex = 12
        Me.Button12.Text = "-"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(12, 188)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(56, 42)
        Me.Button13.TabIndex = 13
        Me.Button13.Text = "0"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(72, 188)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(56, 42)
        Me.Button14.TabIndex = 14
        Me.Button14.Text = "."
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(132, 188)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(56, 42)
        Me.Button15.TabIndex = 15
        Me.Button15.Text = "="
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(192, 188)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(56, 42)
        Me.Button16.TabIndex = 16
        Me.Button16.Text = "+"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(12, 234)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(236, 36)
        Me.Button17.TabIndex = 17
        Me.Button17.Text = "C"
        '
        'Form192
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(260, 282)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form192"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "الآلة الحاسبة"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
End Class
