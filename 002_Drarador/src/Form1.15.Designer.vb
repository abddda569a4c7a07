Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Button29.Tag = ""
        Button29.UseVisualStyleBackColor = True
        resources.ApplyResources(Label221, "Label221")
        Label221.Name = "Label221"
        resources.ApplyResources(Label220, "Label220")
        Label220.Name = "Label220"
        resources.ApplyResources(Label219, "Label219")
        Label219.Name = "Label219"
        resources.ApplyResources(Label211, "Label211")
        Label211.ForeColor = System.Drawing.Color.Red
        Label211.Name = "Label211"
        resources.ApplyResources(Button30, "Button30")
        Button30.Name = "Button30"
        Button30.UseVisualStyleBackColor = True
        resources.ApplyResources(Button31, "Button31")
        Button31.Name = "Button31"
        Button31.UseVisualStyleBackColor = True
        resources.ApplyResources(GroupPanel1, "GroupPanel1")
        GroupPanel1.BackColor = System.Drawing.Color.White
        GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        GroupPanel1.Controls.Add(Label131)
        GroupPanel1.Controls.Add(Label130)
        GroupPanel1.Controls.Add(Label128)
        GroupPanel1.Controls.Add(Label4)
        GroupPanel1.Controls.Add(TextBox22)
        GroupPanel1.Controls.Add(Label23)
        GroupPanel1.Controls.Add(TextBox23)
        GroupPanel1.Controls.Add(Label112)
        GroupPanel1.Controls.Add(TextBox24)
        GroupPanel1.Controls.Add(Label113)
        GroupPanel1.Controls.Add(TextBox25)
        GroupPanel1.Controls.Add(Label117)
        GroupPanel1.Controls.Add(RadioButton1)
        GroupPanel1.Controls.Add(RadioButton6)
        GroupPanel1.Controls.Add(TextBox21)
        GroupPanel1.Controls.Add(TextBox1)
        GroupPanel1.Controls.Add(TextBox20)
        GroupPanel1.Controls.Add(ComboBox7)
        GroupPanel1.Controls.Add(TextBox16)
        GroupPanel1.Controls.Add(Label5)
        GroupPanel1.Controls.Add(PictureBox1)
        GroupPanel1.Controls.Add(ComboBox6)
        GroupPanel1.Controls.Add(ComboBox5)
        GroupPanel1.Controls.Add(Label110)
        GroupPanel1.Controls.Add(Label27)
        GroupPanel1.Controls.Add(TextBox14)
        GroupPanel1.Controls.Add(DateTimePicker2)
        GroupPanel1.Controls.Add(ButtonX2)
        GroupPanel1.Controls.Add(Label26)
        GroupPanel1.Controls.Add(Label80)
        GroupPanel1.Controls.Add(ComboBox3)
        GroupPanel1.Controls.Add(ButtonX3)
        GroupPanel1.Controls.Add(Label76)
        GroupPanel1.Controls.Add(Label25)
        GroupPanel1.Controls.Add(TextBox3)
        GroupPanel1.Controls.Add(Label74)
        GroupPanel1.Controls.Add(ComboBox8)
        GroupPanel1.Controls.Add(Label103)
        GroupPanel1.Controls.Add(ComboBox9)
        GroupPanel1.Controls.Add(Label73)
        GroupPanel1.Controls.Add(Label77)
        GroupPanel1.Controls.Add(Label33)
        GroupPanel1.Controls.Add(TextBox18)
        GroupPanel1.Controls.Add(Label29)
        GroupPanel1.Controls.Add(TextBox17)
        GroupPanel1.Controls.Add(TextBox5)
        GroupPanel1.Controls.Add(Label32)
        GroupPanel1.Controls.Add(Label31)
        GroupPanel1.Controls.Add(TextBox4)
        GroupPanel1.Controls.Add(Label48)
        GroupPanel1.Controls.Add(TextBox8)
        GroupPanel1.Controls.Add(TextBox13)
        GroupPanel1.Controls.Add(Label30)
        GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        GroupPanel1.Name = "GroupPanel1"
        GroupPanel1.Style.BackColorGradientAngle = 90
        GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        GroupPanel1.Style.BorderBottomWidth = 1
        GroupPanel1.Style.BorderColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        GroupPanel1.Style.BorderLeftWidth = 1
        GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        GroupPanel1.Style.BorderRightWidth = 1
        GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        GroupPanel1.Style.BorderTopWidth = 1
        GroupPanel1.Style.CornerDiameter = 4
        GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        GroupPanel1.Style.TextColor = System.Drawing.Color.Red
        GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        resources.ApplyResources(Label131, "Label131")
        Label131.BackColor = System.Drawing.Color.Transparent
        Label131.Cursor = System.Windows.Forms.Cursors.Default
        Label131.ForeColor = System.Drawing.Color.Black
        Label131.Name = "Label131"
        resources.ApplyResources(Label130, "Label130")
        Label130.BackColor = System.Drawing.Color.Transparent
        Label130.Cursor = System.Windows.Forms.Cursors.Default
        Label130.ForeColor = System.Drawing.Color.Black
        Label130.Name = "Label130"
        resources.ApplyResources(Label128, "Label128")
        Label128.BackColor = System.Drawing.Color.Transparent
        Label128.Cursor = System.Windows.Forms.Cursors.Default
        Label128.ForeColor = System.Drawing.Color.Black
        Label128.Name = "Label128"
        resources.ApplyResources(Label4, "Label4")
        Label4.BackColor = System.Drawing.Color.Transparent
        Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Label4.Name = "Label4"
        resources.ApplyResources(TextBox22, "TextBox22")
        TextBox22.Name = "TextBox22"
        resources.ApplyResources(Label23, "Label23")
        Label23.BackColor = System.Drawing.Color.Transparent
        Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Label23.Name = "Label23"
        resources.ApplyResources(TextBox23, "TextBox23")
        TextBox23.Name = "TextBox23"
        resources.ApplyResources(Label112, "Label112")
        Label112.BackColor = System.Drawing.Color.Transparent
        Label112.ForeColor = System.Drawing.SystemColors.WindowText
        Label112.Name = "Label112"
        resources.ApplyResources(TextBox24, "TextBox24")
        TextBox24.Name = "TextBox24"
        resources.ApplyResources(Label113, "Label113")
        Label113.BackColor = System.Drawing.Color.Transparent
        Label113.ForeColor = System.Drawing.SystemColors.WindowText
        Label113.Name = "Label113"
        resources.ApplyResources(TextBox25, "TextBox25")
        TextBox25.Name = "TextBox25"
        resources.ApplyResources(Label117, "Label117")
        Label117.BackColor = System.Drawing.Color.Transparent
        Label117.Cursor = System.Windows.Forms.Cursors.Default
        Label117.ForeColor = System.Drawing.Color.Black
        Label117.Name = "Label117"
        resources.ApplyResources(RadioButton1, "RadioButton1")
        RadioButton1.BackColor = System.Drawing.Color.Transparent
        RadioButton1.Checked = True
        RadioButton1.Name = "RadioButton1"
        RadioButton1.TabStop = True
        RadioButton1.UseVisualStyleBackColor = False
        resources.ApplyResources(RadioButton6, "RadioButton6")
        RadioButton6.BackColor = System.Drawing.Color.Transparent
        RadioButton6.Name = "RadioButton6"
        RadioButton6.UseVisualStyleBackColor = False
        resources.ApplyResources(TextBox21, "TextBox21")
        TextBox21.Name = "TextBox21"
        resources.ApplyResources(TextBox1, "TextBox1")
        TextBox1.Name = "TextBox1"
        'PictureBox1
        PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(PictureBox1, "PictureBox1")
        PictureBox1.Name = "PictureBox1"
        PictureBox1.TabStop = False
        'Label110
        Label110.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Label110, "Label110")
        Label110.Name = "Label110"
        'ButtonX2
        ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        resources.ApplyResources(ButtonX2, "ButtonX2")
        ButtonX2.Name = "ButtonX2"
        ButtonX2.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        ButtonX2.TextColor = System.Drawing.Color.Red
        'ButtonX3
        ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        resources.ApplyResources(ButtonX3, "ButtonX3")
        ButtonX3.Name = "ButtonX3"
        ButtonX3.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(5)
        ButtonX3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        'GroupPanel2
        resources.ApplyResources(GroupPanel2, "GroupPanel2")
        GroupPanel2.BackColor = System.Drawing.Color.Transparent
        GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        GroupPanel2.ColorTable = DevComponents.DotNetBar.Controls.ePanelColorTable.Yellow
        GroupPanel2.Controls.Add(Label22)
        GroupPanel2.DisabledBackColor = System.Drawing.Color.Empty
        GroupPanel2.Name = "GroupPanel2"
        GroupPanel2.Style.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(139, Byte), Integer))
        GroupPanel2.Style.BackColorGradientAngle = 90
        GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        GroupPanel2.Style.BorderBottomWidth = 1
        GroupPanel2.Style.BorderColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        GroupPanel2.Style.BorderLeftWidth = 1
        GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        GroupPanel2.Style.BorderRightWidth = 1
        GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        GroupPanel2.Style.BorderTopWidth = 1
        GroupPanel2.Style.CornerDiameter = 4
        GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        GroupPanel2.Style.TextColor = System.Drawing.Color.Red
        GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        GroupPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        GroupPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'Label22
        Label22.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Label22, "Label22")
        Label22.ForeColor = System.Drawing.Color.Red
        Label22.Name = "Label22"
        resources.ApplyResources(Button15, "Button15")
        Button15.Name = "Button15"
        Button15.UseVisualStyleBackColor = True
        resources.ApplyResources(Button33, "Button33")
        Button33.Name = "Button33"
        Button33.UseVisualStyleBackColor = True
        resources.ApplyResources(Button34, "Button34")
        Button34.Name = "Button34"
        Button34.UseVisualStyleBackColor = True
        resources.ApplyResources(Button35, "Button35")
        Button35.Name = "Button35"
        Button35.UseVisualStyleBackColor = True
        resources.ApplyResources(Button36, "Button36")
        Button36.Name = "Button36"
        Button36.UseVisualStyleBackColor = True
        Panel8.Controls.Add(Button32)
        Panel8.Controls.Add(Button36)
        Panel8.Controls.Add(Button28)
        Panel8.Controls.Add(Button35)
        Panel8.Controls.Add(Button30)
        Panel8.Controls.Add(Button34)
        Panel8.Controls.Add(Button31)
        Panel8.Controls.Add(Button33)
        Panel8.Controls.Add(Button15)
        resources.ApplyResources(Panel8, "Panel8")
        Panel8.Name = "Panel8"
        'Button32
        resources.ApplyResources(Button32, "Button32")
        Button32.Name = "Button32"
        Button32.UseVisualStyleBackColor = True
        'ToolStripMenuItem1
        ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(ToolStripMenuItem1, "ToolStripMenuItem1")
        'ToolStripMenuItem2
        ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(ToolStripMenuItem2, "ToolStripMenuItem2")
        'ButtonItem8
        ButtonItem8.GlobalName = "ButtonItem601"
        ButtonItem8.Name = "ButtonItem8"
        ButtonItem8.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(ButtonItem8, "ButtonItem8")
        'ButtonItem3
        ButtonItem3.GlobalName = "mAbout"
        ButtonItem3.Name = "ButtonItem3"
        ButtonItem3.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        ButtonItem3.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlD)
        resources.ApplyResources(ButtonItem3, "ButtonItem3")
        'ButtonItem10
        ButtonItem10.GlobalName = "item_55"
        ButtonItem10.Name = "ButtonItem10"
        ButtonItem10.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        ButtonItem10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {ButtonItem11})
        resources.ApplyResources(ButtonItem10, "ButtonItem10")
        'ButtonItem11
        ButtonItem11.GlobalName = "mAbout"
        ButtonItem11.Name = "ButtonItem11"
        ButtonItem11.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        ButtonItem11.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlD)
        resources.ApplyResources(ButtonItem11, "ButtonItem11")
        'Process1
        Process1.StartInfo.Domain = ""
        Process1.StartInfo.LoadUserProfile = False
        Process1.StartInfo.Password = Nothing
        Process1.StartInfo.StandardErrorEncoding = Nothing
        Process1.StartInfo.StandardOutputEncoding = Nothing
        Process1.StartInfo.UserName = ""
        Process1.SynchronizingObject = Me
        'Process2
        Process2.StartInfo.Domain = ""
        Process2.StartInfo.LoadUserProfile = False
        Process2.StartInfo.Password = Nothing
        Process2.StartInfo.StandardErrorEncoding = Nothing
        Process2.StartInfo.StandardOutputEncoding = Nothing
        Process2.StartInfo.UserName = ""
        Process2.SynchronizingObject = Me
        'Process3
        Process3.StartInfo.Domain = ""
        Process3.StartInfo.LoadUserProfile = False
        Process3.StartInfo.Password = Nothing
        Process3.StartInfo.StandardErrorEncoding = Nothing
        Process3.StartInfo.StandardOutputEncoding = Nothing
        Process3.StartInfo.UserName = ""
        Process3.SynchronizingObject = Me
        'Process4
        Process4.StartInfo.Domain = ""
        Process4.StartInfo.LoadUserProfile = False
        Process4.StartInfo.Password = Nothing
        Process4.StartInfo.StandardErrorEncoding = Nothing
        Process4.StartInfo.StandardOutputEncoding = Nothing
        Process4.StartInfo.UserName = ""
        Process4.SynchronizingObject = Me
        'Process5
        Process5.StartInfo.Domain = ""
        Process5.StartInfo.LoadUserProfile = False
        Process5.StartInfo.Password = Nothing
        Process5.StartInfo.StandardErrorEncoding = Nothing
        Process5.StartInfo.StandardOutputEncoding = Nothing
        Process5.StartInfo.UserName = ""
        Process5.SynchronizingObject = Me
        'Process6
        Process6.StartInfo.Domain = ""
        Process6.StartInfo.LoadUserProfile = False
        Process6.StartInfo.Password = Nothing
        Process6.StartInfo.StandardErrorEncoding = Nothing
        Process6.StartInfo.StandardOutputEncoding = Nothing
        Process6.StartInfo.UserName = ""
        Process6.SynchronizingObject = Me
        'Process7
        Process7.StartInfo.Domain = ""
        Process7.StartInfo.LoadUserProfile = False
        Process7.StartInfo.Password = Nothing
        Process7.StartInfo.StandardErrorEncoding = Nothing
        Process7.StartInfo.StandardOutputEncoding = Nothing
        Process7.StartInfo.UserName = ""
        Process7.SynchronizingObject = Me
        'Process8
        Process8.StartInfo.Domain = ""
        Process8.StartInfo.LoadUserProfile = False
        Process8.StartInfo.Password = Nothing
        Process8.StartInfo.StandardErrorEncoding = Nothing
        Process8.StartInfo.StandardOutputEncoding = Nothing
        Process8.StartInfo.UserName = ""
        Process8.SynchronizingObject = Me
        'Process9
        Process9.StartInfo.Domain = ""
        Process9.StartInfo.LoadUserProfile = False
        Process9.StartInfo.Password = Nothing
        Process9.StartInfo.StandardErrorEncoding = Nothing
        Process9.StartInfo.StandardOutputEncoding = Nothing
        Process9.StartInfo.UserName = ""
        Process9.SynchronizingObject = Me
        'Timer2
        Timer2.Interval = 500
        'Process10
        Process10.StartInfo.Domain = ""
        Process10.StartInfo.LoadUserProfile = False
        Process10.StartInfo.Password = Nothing
        Process10.StartInfo.StandardErrorEncoding = Nothing
        Process10.StartInfo.StandardOutputEncoding = Nothing
        Process10.StartInfo.UserName = ""
        Process10.SynchronizingObject = Me
        'Process11
        Process11.StartInfo.Domain = ""
        Process11.StartInfo.LoadUserProfile = False
        Process11.StartInfo.Password = Nothing
        Process11.StartInfo.StandardErrorEncoding = Nothing
        Process11.StartInfo.StandardOutputEncoding = Nothing
        Process11.StartInfo.UserName = ""
        Process11.SynchronizingObject = Me
        'Timer3
        Timer3.Interval = 50
        'Timer4
        Timer4.Interval = 7500
        'Process12
        Process12.StartInfo.Domain = ""
        Process12.StartInfo.LoadUserProfile = False
        Process12.StartInfo.Password = Nothing
        Process12.StartInfo.StandardErrorEncoding = Nothing
        Process12.StartInfo.StandardOutputEncoding = Nothing
        Process12.StartInfo.UserName = ""
        Process12.SynchronizingObject = Me
        'PictureBox2
        PictureBox2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(PictureBox2, "PictureBox2")
        PictureBox2.Name = "PictureBox2"
        PictureBox2.TabStop = False
        'ButtonItem101
        ButtonItem101.BeginGroup = True
        ButtonItem101.Image = CType(resources.GetObject("ButtonItem101.Image"), System.Drawing.Image)
        ButtonItem101.Name = "ButtonItem101"
        ButtonItem101.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(ButtonItem101, "ButtonItem101")
        'DataGridViewTextBoxColumn1
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'DataGridViewTextBoxColumn2
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'DataGridViewTextBoxColumn3
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'DataGridViewTextBoxColumn4
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'DataGridViewTextBoxColumn5
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'DataGridViewTextBoxColumn6
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'DataGridViewTextBoxColumn7
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        'DataGridViewTextBoxColumn8
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        'DataGridViewTextBoxColumn9
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        'DataGridViewTextBoxColumn10
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        'Form1
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.mainmenu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupPanel2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.Panel22)
        Me.Controls.Add(Me.ToolStrip3)
        Me.Name = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        CType(Me.mainmenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel2.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
