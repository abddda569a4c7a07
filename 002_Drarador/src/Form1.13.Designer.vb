Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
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
        resources.ApplyResources(Me.ToolStripStatusLabel3, "ToolStripStatusLabel3")
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        '
        'ToolStripStatusLabel4
        '
        resources.ApplyResources(Me.ToolStripStatusLabel4, "ToolStripStatusLabel4")
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        '
        'ToolStripStatusLabel16
        '
        Me.ToolStripStatusLabel16.Name = "ToolStripStatusLabel16"
        resources.ApplyResources(Me.ToolStripStatusLabel16, "ToolStripStatusLabel16")
        '
        'ToolStripStatusLabel12
        '
        resources.ApplyResources(Me.ToolStripStatusLabel12, "ToolStripStatusLabel12")
        Me.ToolStripStatusLabel12.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        '
        'ToolStripStatusLabel17
        '
        Me.ToolStripStatusLabel17.Name = "ToolStripStatusLabel17"
        resources.ApplyResources(Me.ToolStripStatusLabel17, "ToolStripStatusLabel17")
        '
        'ToolStripStatusLabel14
        '
        resources.ApplyResources(Me.ToolStripStatusLabel14, "ToolStripStatusLabel14")
        Me.ToolStripStatusLabel14.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        '
        'ToolStripStatusLabel15
        '
        resources.ApplyResources(Me.ToolStripStatusLabel15, "ToolStripStatusLabel15")
        Me.ToolStripStatusLabel15.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        '
        'ToolStripStatusLabel18
        '
        resources.ApplyResources(Me.ToolStripStatusLabel18, "ToolStripStatusLabel18")
        Me.ToolStripStatusLabel18.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel18.Name = "ToolStripStatusLabel18"
        '
        'ToolStripStatusLabel13
        '
        resources.ApplyResources(Me.ToolStripStatusLabel13, "ToolStripStatusLabel13")
        Me.ToolStripStatusLabel13.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        '
        'GroupBox7
        '
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox7.Controls.Add(Me.TextBox6)
        Me.GroupBox7.Controls.Add(Me.TextBox7)
        Me.GroupBox7.Controls.Add(Me.Label125)
        Me.GroupBox7.Controls.Add(Me.Label126)
        Me.GroupBox7.Controls.Add(Me.Label122)
        Me.GroupBox7.Controls.Add(Me.Label119)
        Me.GroupBox7.Controls.Add(Me.Label123)
        Me.GroupBox7.Controls.Add(Me.TextBox12)
        Me.GroupBox7.Controls.Add(Me.ComboBox2)
        Me.GroupBox7.Controls.Add(Me.Label124)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'TextBox6
        '
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        '
        'TextBox7
        '
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        '
        'Label125
        '
        resources.ApplyResources(Me.Label125, "Label125")
        Me.Label125.BackColor = System.Drawing.Color.Transparent
        Me.Label125.Name = "Label125"
        '
        'Label126
        '
        resources.ApplyResources(Me.Label126, "Label126")
        Me.Label126.BackColor = System.Drawing.Color.Transparent
        Me.Label126.Name = "Label126"
        '
        'Label119
        '
        resources.ApplyResources(Me.Label119, "Label119")
        Me.Label119.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label119.Name = "Label119"
        '
        'Label123
        '
        resources.ApplyResources(Me.Label123, "Label123")
        Me.Label123.Name = "Label123"
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Label124
        '
        resources.ApplyResources(Me.Label124, "Label124")
        Me.Label124.Name = "Label124"
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackColor = System.Drawing.Color.Lavender
        Me.GroupBox5.Controls.Add(Me.Label118)
        Me.GroupBox5.Controls.Add(Me.Label120)
        Me.GroupBox5.Controls.Add(Me.Label121)
        Me.GroupBox5.Controls.Add(Me.Button6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Label118
        '
        Me.Label118.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Label118, "Label118")
        Me.Label118.Name = "Label118"
        '
        'Label120
        '
        resources.ApplyResources(Me.Label120, "Label120")
        Me.Label120.Name = "Label120"
        '
        'Label121
        '
        resources.ApplyResources(Me.Label121, "Label121")
        Me.Label121.Name = "Label121"
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        '
        'GroupBox8
        '
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox8.Controls.Add(Me.Button3)
        Me.GroupBox8.Controls.Add(Me.Button2)
        Me.GroupBox8.Controls.Add(Me.TextBox15)
        Me.GroupBox8.Controls.Add(Me.Label127)
        Me.GroupBox8.Controls.Add(Me.Panel12)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Red
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.ForeColor = System.Drawing.Color.Red
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox15
        '
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        '
        'Label127
        '
        resources.ApplyResources(Me.Label127, "Label127")
        Me.Label127.BackColor = System.Drawing.Color.Transparent
        Me.Label127.ForeColor = System.Drawing.Color.Black
        Me.Label127.Name = "Label127"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Label85)
        Me.Panel12.Controls.Add(Me.Label83)
        Me.Panel12.Controls.Add(Me.Label82)
        Me.Panel12.Controls.Add(Me.Label75)
        Me.Panel12.Controls.Add(Me.Label28)
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.Name = "Panel12"
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Name = "Label85"
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Name = "Label83"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.White
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Name = "Label75"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.White
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'GroupBox9
        '
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox9.Controls.Add(Me.Button5)
        Me.GroupBox9.Controls.Add(Me.Label7)
        Me.GroupBox9.Controls.Add(Me.Button19)
        Me.GroupBox9.Controls.Add(Me.Button18)
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Controls.Add(Me.Label135)
        Me.GroupBox9.Controls.Add(Me.Button7)
        Me.GroupBox9.Controls.Add(Me.Button10)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Button19
        '
        resources.ApplyResources(Me.Button19, "Button19")
        Me.Button19.Name = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        resources.ApplyResources(Me.Button18, "Button18")
        Me.Button18.Name = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label135
        '
        resources.ApplyResources(Me.Label135, "Label135")
        Me.Label135.ForeColor = System.Drawing.Color.Red
        Me.Label135.Name = "Label135"
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Name = "Button10"
        '
        'GroupBox6
        '
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox6.Controls.Add(Me.Button12)
        Me.GroupBox6.Controls.Add(Me.Button1)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox6.ForeColor = System.Drawing.Color.Red
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Button12
        '
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Name = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Name = "Label8"
        '
        'GroupBox12
        '
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.BackColor = System.Drawing.Color.LightSkyBlue
        Me.GroupBox12.Controls.Add(Me.Button20)
        Me.GroupBox12.Controls.Add(Me.Label13)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabStop = False
        '
        'Button20
        '
        resources.ApplyResources(Me.Button20, "Button20")
        Me.Button20.Name = "Button20"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'mainmenu
        '
        resources.ApplyResources(Me.mainmenu, "mainmenu")
        Me.mainmenu.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.mainmenu.IsMaximized = False
        Me.mainmenu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem01, Me.ButtonItem81, Me.ButtonItem02, Me.ButtonItem03, Me.ButtonItem04, Me.ButtonItem34, Me.ButtonItem07, Me.ButtonItem06, Me.ButtonItem12, Me.ButtonItem13, Me.ButtonItem15, Me.ButtonItem14, Me.ButtonItem16, Me.ButtonItem17})
        Me.mainmenu.MenuBar = True
        Me.mainmenu.Name = "mainmenu"
        Me.mainmenu.Stretch = True
        Me.mainmenu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.mainmenu.TabStop = False
        '
        'ButtonItem01
        '
        Me.ButtonItem01.FontBold = True
        Me.ButtonItem01.Name = "ButtonItem01"
        Me.ButtonItem01.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem01.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem0101, Me.ButtonItem0102, Me.ButtonItem0103, Me.ButtonItem0104, Me.ButtonItem0105, Me.ButtonItem40, Me.ButtonItem89, Me.ButtonItem125, Me.ButtonItem67, Me.ButtonItem0106, Me.ButtonItem0107, Me.ButtonItem1})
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
        Me.ButtonItem0105.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftS)
        resources.ApplyResources(Me.ButtonItem0105, "ButtonItem0105")
        '
        'ButtonItem40
        '
        Me.ButtonItem40.BeginGroup = True
        Me.ButtonItem40.Image = CType(resources.GetObject("ButtonItem40.Image"), System.Drawing.Image)
        Me.ButtonItem40.Name = "ButtonItem40"
        Me.ButtonItem40.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem40, "ButtonItem40")
        '
        'ButtonItem89
        '
        Me.ButtonItem89.Image = CType(resources.GetObject("ButtonItem89.Image"), System.Drawing.Image)
        Me.ButtonItem89.Name = "ButtonItem89"
        Me.ButtonItem89.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem89, "ButtonItem89")
        '
        'ButtonItem125
        '
        Me.ButtonItem125.Image = CType(resources.GetObject("ButtonItem125.Image"), System.Drawing.Image)
        Me.ButtonItem125.Name = "ButtonItem125"
        Me.ButtonItem125.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem125, "ButtonItem125")
        '
        'ButtonItem67
        '
        Me.ButtonItem67.Image = CType(resources.GetObject("ButtonItem67.Image"), System.Drawing.Image)
        Me.ButtonItem67.Name = "ButtonItem67"
        Me.ButtonItem67.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem67, "ButtonItem67")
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
        'ButtonItem81
        '
        Me.ButtonItem81.FontBold = True
        Me.ButtonItem81.HotFontBold = True
        Me.ButtonItem81.Name = "ButtonItem81"
        Me.ButtonItem81.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem81.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem24, Me.ButtonItem43, Me.ButtonItem65, Me.ButtonItem98, Me.ButtonItem105, Me.ButtonItem104, Me.ButtonItem103, Me.ButtonItem106, Me.ButtonItem107, Me.ButtonItem4, Me.ButtonItem117})
        resources.ApplyResources(Me.ButtonItem81, "ButtonItem81")
        '
        'ButtonItem24
        '
        Me.ButtonItem24.BeginGroup = True
        Me.ButtonItem24.Image = CType(resources.GetObject("ButtonItem24.Image"), System.Drawing.Image)
        Me.ButtonItem24.Name = "ButtonItem24"
        Me.ButtonItem24.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem24, "ButtonItem24")
        '
        'ButtonItem43
        '
        Me.ButtonItem43.Enabled = False
        Me.ButtonItem43.Image = CType(resources.GetObject("ButtonItem43.Image"), System.Drawing.Image)
        Me.ButtonItem43.Name = "ButtonItem43"
        Me.ButtonItem43.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem43, "ButtonItem43")
        '
        'ButtonItem65
        '
        Me.ButtonItem65.Enabled = False
        Me.ButtonItem65.Image = CType(resources.GetObject("ButtonItem65.Image"), System.Drawing.Image)
        Me.ButtonItem65.Name = "ButtonItem65"
        Me.ButtonItem65.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem65, "ButtonItem65")
        '
        'ButtonItem98
        '
        Me.ButtonItem98.Enabled = False
        Me.ButtonItem98.Image = CType(resources.GetObject("ButtonItem98.Image"), System.Drawing.Image)
        Me.ButtonItem98.Name = "ButtonItem98"
        Me.ButtonItem98.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem98, "ButtonItem98")
        '
        'ButtonItem105
        '
        Me.ButtonItem105.BeginGroup = True
        Me.ButtonItem105.Name = "ButtonItem105"
        Me.ButtonItem105.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem105.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem0901, Me.ButtonItem0906, Me.ButtonItem33, Me.ButtonItem41, Me.ButtonItem44, Me.ButtonItem25, Me.ButtonItem47, Me.ButtonItem78, Me.ButtonItem0904, Me.ButtonItem48, Me.ButtonItem49, Me.ButtonItem50, Me.ButtonItem51, Me.ButtonItem0905, Me.ButtonItem0907, Me.ButtonItem0908, Me.ButtonItem0909})
        resources.ApplyResources(Me.ButtonItem105, "ButtonItem105")
        '
        'ButtonItem0901
        '
        Me.ButtonItem0901.Image = CType(resources.GetObject("ButtonItem0901.Image"), System.Drawing.Image)
        Me.ButtonItem0901.Name = "ButtonItem0901"
        Me.ButtonItem0901.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0901, "ButtonItem0901")
        '
        'ButtonItem0906
        '
        Me.ButtonItem0906.BeginGroup = True
        Me.ButtonItem0906.Image = CType(resources.GetObject("ButtonItem0906.Image"), System.Drawing.Image)
        Me.ButtonItem0906.Name = "ButtonItem0906"
        Me.ButtonItem0906.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0906, "ButtonItem0906")
        '
        'ButtonItem33
        '
        Me.ButtonItem33.Image = CType(resources.GetObject("ButtonItem33.Image"), System.Drawing.Image)
        Me.ButtonItem33.Name = "ButtonItem33"
        Me.ButtonItem33.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem33, "ButtonItem33")
        '
        'ButtonItem41
        '
        Me.ButtonItem41.Image = CType(resources.GetObject("ButtonItem41.Image"), System.Drawing.Image)
        Me.ButtonItem41.Name = "ButtonItem41"
        Me.ButtonItem41.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem41, "ButtonItem41")
        '
        'ButtonItem44
        '
        Me.ButtonItem44.Image = CType(resources.GetObject("ButtonItem44.Image"), System.Drawing.Image)
        Me.ButtonItem44.Name = "ButtonItem44"
        Me.ButtonItem44.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem44, "ButtonItem44")
        '
        'ButtonItem25
        '
        Me.ButtonItem25.BeginGroup = True
        Me.ButtonItem25.Image = CType(resources.GetObject("ButtonItem25.Image"), System.Drawing.Image)
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem25, "ButtonItem25")
        '
        'ButtonItem47
        '
        Me.ButtonItem47.Image = CType(resources.GetObject("ButtonItem47.Image"), System.Drawing.Image)
        Me.ButtonItem47.Name = "ButtonItem47"
        Me.ButtonItem47.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem47, "ButtonItem47")
        '
        'ButtonItem78
        '
        Me.ButtonItem78.Image = CType(resources.GetObject("ButtonItem78.Image"), System.Drawing.Image)
        Me.ButtonItem78.Name = "ButtonItem78"
        Me.ButtonItem78.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem78, "ButtonItem78")
        '
        'ButtonItem0904
        '
        Me.ButtonItem0904.BeginGroup = True
        Me.ButtonItem0904.Image = CType(resources.GetObject("ButtonItem0904.Image"), System.Drawing.Image)
        Me.ButtonItem0904.Name = "ButtonItem0904"
        Me.ButtonItem0904.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0904, "ButtonItem0904")
        '
        'ButtonItem48
        '
        Me.ButtonItem48.Image = CType(resources.GetObject("ButtonItem48.Image"), System.Drawing.Image)
        Me.ButtonItem48.Name = "ButtonItem48"
        Me.ButtonItem48.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem48, "ButtonItem48")
        '
        'ButtonItem49
        '
        Me.ButtonItem49.Image = CType(resources.GetObject("ButtonItem49.Image"), System.Drawing.Image)
        Me.ButtonItem49.Name = "ButtonItem49"
        Me.ButtonItem49.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem49, "ButtonItem49")
        '
        'ButtonItem50
        '
        Me.ButtonItem50.Image = CType(resources.GetObject("ButtonItem50.Image"), System.Drawing.Image)
        Me.ButtonItem50.Name = "ButtonItem50"
        Me.ButtonItem50.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem50, "ButtonItem50")
        '
        'ButtonItem51
        '
        Me.ButtonItem51.Image = CType(resources.GetObject("ButtonItem51.Image"), System.Drawing.Image)
        Me.ButtonItem51.Name = "ButtonItem51"
        Me.ButtonItem51.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem51, "ButtonItem51")
        '
        'ButtonItem0905
        '
        Me.ButtonItem0905.Image = CType(resources.GetObject("ButtonItem0905.Image"), System.Drawing.Image)
        Me.ButtonItem0905.Name = "ButtonItem0905"
        Me.ButtonItem0905.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0905, "ButtonItem0905")
        '
        'ButtonItem0907
        '
        Me.ButtonItem0907.BeginGroup = True
        Me.ButtonItem0907.Enabled = False
        Me.ButtonItem0907.Name = "ButtonItem0907"
        resources.ApplyResources(Me.ButtonItem0907, "ButtonItem0907")
        '
        'ButtonItem0908
        '
        Me.ButtonItem0908.Enabled = False
        Me.ButtonItem0908.Name = "ButtonItem0908"
        resources.ApplyResources(Me.ButtonItem0908, "ButtonItem0908")
        '
        'ButtonItem0909
        '
        Me.ButtonItem0909.Enabled = False
        Me.ButtonItem0909.Name = "ButtonItem0909"
        resources.ApplyResources(Me.ButtonItem0909, "ButtonItem0909")
        '
        'ButtonItem104
        '
        Me.ButtonItem104.Name = "ButtonItem104"
        Me.ButtonItem104.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem104.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem4001, Me.ButtonItem4002, Me.ButtonItem23, Me.ButtonItem4003, Me.ButtonItem5})
        resources.ApplyResources(Me.ButtonItem104, "ButtonItem104")
        '
        'ButtonItem4001
        '
        Me.ButtonItem4001.Image = CType(resources.GetObject("ButtonItem4001.Image"), System.Drawing.Image)
        Me.ButtonItem4001.Name = "ButtonItem4001"
        Me.ButtonItem4001.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem4001, "ButtonItem4001")
        '
        'ButtonItem4002
        '
        Me.ButtonItem4002.Image = CType(resources.GetObject("ButtonItem4002.Image"), System.Drawing.Image)
        Me.ButtonItem4002.Name = "ButtonItem4002"
        Me.ButtonItem4002.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem4002, "ButtonItem4002")
        '
        'ButtonItem23
        '
        Me.ButtonItem23.Image = CType(resources.GetObject("ButtonItem23.Image"), System.Drawing.Image)
        Me.ButtonItem23.Name = "ButtonItem23"
        resources.ApplyResources(Me.ButtonItem23, "ButtonItem23")
        '
        'ButtonItem4003
        '
        Me.ButtonItem4003.BeginGroup = True
        Me.ButtonItem4003.Image = CType(resources.GetObject("ButtonItem4003.Image"), System.Drawing.Image)
        Me.ButtonItem4003.Name = "ButtonItem4003"
        Me.ButtonItem4003.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem4003, "ButtonItem4003")
        '
        'ButtonItem5
        '
        Me.ButtonItem5.Image = CType(resources.GetObject("ButtonItem5.Image"), System.Drawing.Image)
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem5, "ButtonItem5")
        '
        'ButtonItem103
        '
        Me.ButtonItem103.Name = "ButtonItem103"
        Me.ButtonItem103.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem103.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem0801, Me.ButtonItem0802, Me.ButtonItem32, Me.ButtonItem0803, Me.ButtonItem0804})
        resources.ApplyResources(Me.ButtonItem103, "ButtonItem103")
        '
        'ButtonItem0801
        '
        Me.ButtonItem0801.Image = CType(resources.GetObject("ButtonItem0801.Image"), System.Drawing.Image)
        Me.ButtonItem0801.Name = "ButtonItem0801"
        Me.ButtonItem0801.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0801, "ButtonItem0801")
        '
        'ButtonItem0802
        '
        Me.ButtonItem0802.Image = CType(resources.GetObject("ButtonItem0802.Image"), System.Drawing.Image)
        Me.ButtonItem0802.Name = "ButtonItem0802"
        Me.ButtonItem0802.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0802, "ButtonItem0802")
        '
        'ButtonItem32
        '
        Me.ButtonItem32.Image = CType(resources.GetObject("ButtonItem32.Image"), System.Drawing.Image)
        Me.ButtonItem32.Name = "ButtonItem32"
        Me.ButtonItem32.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem32, "ButtonItem32")
        '
        'ButtonItem0803
        '
        Me.ButtonItem0803.Image = CType(resources.GetObject("ButtonItem0803.Image"), System.Drawing.Image)
        Me.ButtonItem0803.Name = "ButtonItem0803"
        Me.ButtonItem0803.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0803, "ButtonItem0803")
        '
        'ButtonItem0804
        '
        Me.ButtonItem0804.Image = CType(resources.GetObject("ButtonItem0804.Image"), System.Drawing.Image)
        Me.ButtonItem0804.Name = "ButtonItem0804"
        Me.ButtonItem0804.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0804, "ButtonItem0804")
        '
        'ButtonItem106
        '
        Me.ButtonItem106.Name = "ButtonItem106"
        Me.ButtonItem106.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem106.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem27, Me.ButtonItem28})
        resources.ApplyResources(Me.ButtonItem106, "ButtonItem106")
        '
        'ButtonItem27
        '
        Me.ButtonItem27.Name = "ButtonItem27"
        Me.ButtonItem27.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem27, "ButtonItem27")
        '
        'ButtonItem28
        '
        Me.ButtonItem28.Name = "ButtonItem28"
        Me.ButtonItem28.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem28, "ButtonItem28")
        '
        'ButtonItem107
        '
        Me.ButtonItem107.Name = "ButtonItem107"
        Me.ButtonItem107.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem107.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem111, Me.ButtonItem108})
        resources.ApplyResources(Me.ButtonItem107, "ButtonItem107")
        '
        'ButtonItem111
        '
        Me.ButtonItem111.Name = "ButtonItem111"
        resources.ApplyResources(Me.ButtonItem111, "ButtonItem111")
        '
        'ButtonItem108
        '
        Me.ButtonItem108.Name = "ButtonItem108"
        resources.ApplyResources(Me.ButtonItem108, "ButtonItem108")
        '
        'ButtonItem4
        '
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem4, "ButtonItem4")
        '
        'ButtonItem117
        '
        Me.ButtonItem117.Name = "ButtonItem117"
        Me.ButtonItem117.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem117, "ButtonItem117")
        '
        'ButtonItem02
        '
        Me.ButtonItem02.FontBold = True
        Me.ButtonItem02.HotFontBold = True
        Me.ButtonItem02.Name = "ButtonItem02"
        Me.ButtonItem02.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem02.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem0201, Me.ButtonItem0202, Me.ButtonItem0203, Me.ButtonItem0204, Me.ButtonItem22, Me.ButtonItem20, Me.ButtonItem99})
        resources.ApplyResources(Me.ButtonItem02, "ButtonItem02")
        '
        'ButtonItem0201
        '
        Me.ButtonItem0201.Image = CType(resources.GetObject("ButtonItem0201.Image"), System.Drawing.Image)
        Me.ButtonItem0201.Name = "ButtonItem0201"
        Me.ButtonItem0201.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0201.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F2)
        resources.ApplyResources(Me.ButtonItem0201, "ButtonItem0201")
        '
        'ButtonItem0202
        '
        Me.ButtonItem0202.Image = CType(resources.GetObject("ButtonItem0202.Image"), System.Drawing.Image)
        Me.ButtonItem0202.Name = "ButtonItem0202"
        Me.ButtonItem0202.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0202.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F3)
        resources.ApplyResources(Me.ButtonItem0202, "ButtonItem0202")
        '
        'ButtonItem0203
        '
        Me.ButtonItem0203.Image = CType(resources.GetObject("ButtonItem0203.Image"), System.Drawing.Image)
        Me.ButtonItem0203.Name = "ButtonItem0203"
        Me.ButtonItem0203.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0203.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F4)
        resources.ApplyResources(Me.ButtonItem0203, "ButtonItem0203")
        '
        'ButtonItem0204
        '
        Me.ButtonItem0204.Image = CType(resources.GetObject("ButtonItem0204.Image"), System.Drawing.Image)
        Me.ButtonItem0204.Name = "ButtonItem0204"
        Me.ButtonItem0204.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0204.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F5)
        resources.ApplyResources(Me.ButtonItem0204, "ButtonItem0204")
        '
        'ButtonItem22
        '
        Me.ButtonItem22.Image = CType(resources.GetObject("ButtonItem22.Image"), System.Drawing.Image)
        Me.ButtonItem22.Name = "ButtonItem22"
        resources.ApplyResources(Me.ButtonItem22, "ButtonItem22")
        '
        'ButtonItem20
        '
        Me.ButtonItem20.BeginGroup = True
        Me.ButtonItem20.Image = CType(resources.GetObject("ButtonItem20.Image"), System.Drawing.Image)
        Me.ButtonItem20.Name = "ButtonItem20"
        Me.ButtonItem20.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem20, "ButtonItem20")
        '
        'ButtonItem99
        '
        Me.ButtonItem99.Image = CType(resources.GetObject("ButtonItem99.Image"), System.Drawing.Image)
        Me.ButtonItem99.Name = "ButtonItem99"
        Me.ButtonItem99.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem99, "ButtonItem99")
        '
        'ButtonItem03
        '
        Me.ButtonItem03.FontBold = True
        Me.ButtonItem03.HotFontBold = True
        Me.ButtonItem03.Name = "ButtonItem03"
        Me.ButtonItem03.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem03.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem0301, Me.ButtonItem0302, Me.ButtonItem0303, Me.ButtonItem0304, Me.ButtonItem0305, Me.ButtonItem0306, Me.ButtonItem0307, Me.ButtonItem76, Me.ButtonItem60, Me.ButtonItem61, Me.ButtonItem90, Me.ButtonItem91, Me.ButtonItem92})
        resources.ApplyResources(Me.ButtonItem03, "ButtonItem03")
        '
        'ButtonItem0301
        '
        Me.ButtonItem0301.Image = CType(resources.GetObject("ButtonItem0301.Image"), System.Drawing.Image)
        Me.ButtonItem0301.Name = "ButtonItem0301"
        Me.ButtonItem0301.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0301.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.AltF1)
        resources.ApplyResources(Me.ButtonItem0301, "ButtonItem0301")
        '
        'ButtonItem0302
        '
        Me.ButtonItem0302.Image = CType(resources.GetObject("ButtonItem0302.Image"), System.Drawing.Image)
        Me.ButtonItem0302.Name = "ButtonItem0302"
        Me.ButtonItem0302.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0302.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.AltF2)
        resources.ApplyResources(Me.ButtonItem0302, "ButtonItem0302")
        '
        'ButtonItem0303
        '
        Me.ButtonItem0303.BeginGroup = True
        Me.ButtonItem0303.Image = CType(resources.GetObject("ButtonItem0303.Image"), System.Drawing.Image)
        Me.ButtonItem0303.Name = "ButtonItem0303"
        Me.ButtonItem0303.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0303.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.AltF3)
        resources.ApplyResources(Me.ButtonItem0303, "ButtonItem0303")
        '
        'ButtonItem0304
        '
        Me.ButtonItem0304.Image = CType(resources.GetObject("ButtonItem0304.Image"), System.Drawing.Image)
        Me.ButtonItem0304.Name = "ButtonItem0304"
        Me.ButtonItem0304.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0304.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.AltF4)
        resources.ApplyResources(Me.ButtonItem0304, "ButtonItem0304")
        '
        'ButtonItem0305
        '
        Me.ButtonItem0305.Image = CType(resources.GetObject("ButtonItem0305.Image"), System.Drawing.Image)
        Me.ButtonItem0305.Name = "ButtonItem0305"
        Me.ButtonItem0305.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0305.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.AltF5)
        resources.ApplyResources(Me.ButtonItem0305, "ButtonItem0305")
        '
        'ButtonItem0306
        '
        Me.ButtonItem0306.Image = CType(resources.GetObject("ButtonItem0306.Image"), System.Drawing.Image)
        Me.ButtonItem0306.Name = "ButtonItem0306"
        Me.ButtonItem0306.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0306.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.AltF6)
        resources.ApplyResources(Me.ButtonItem0306, "ButtonItem0306")
        '
        'ButtonItem0307
        '
        Me.ButtonItem0307.BeginGroup = True
        Me.ButtonItem0307.Image = CType(resources.GetObject("ButtonItem0307.Image"), System.Drawing.Image)
        Me.ButtonItem0307.Name = "ButtonItem0307"
        Me.ButtonItem0307.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0307.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.AltF7)
        resources.ApplyResources(Me.ButtonItem0307, "ButtonItem0307")
        '
        'ButtonItem76
        '
        Me.ButtonItem76.BeginGroup = True
        Me.ButtonItem76.Image = CType(resources.GetObject("ButtonItem76.Image"), System.Drawing.Image)
        Me.ButtonItem76.Name = "ButtonItem76"
        Me.ButtonItem76.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem76, "ButtonItem76")
        '
        'ButtonItem60
        '
        Me.ButtonItem60.BeginGroup = True
        Me.ButtonItem60.Image = CType(resources.GetObject("ButtonItem60.Image"), System.Drawing.Image)
        Me.ButtonItem60.Name = "ButtonItem60"
        Me.ButtonItem60.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem60, "ButtonItem60")
        '
        'ButtonItem61
        '
        Me.ButtonItem61.Image = CType(resources.GetObject("ButtonItem61.Image"), System.Drawing.Image)
        Me.ButtonItem61.Name = "ButtonItem61"
        Me.ButtonItem61.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem61, "ButtonItem61")
        '
        'ButtonItem90
        '
        Me.ButtonItem90.BeginGroup = True
        Me.ButtonItem90.ForeColor = System.Drawing.Color.Navy
        Me.ButtonItem90.Image = CType(resources.GetObject("ButtonItem90.Image"), System.Drawing.Image)
        Me.ButtonItem90.Name = "ButtonItem90"
        Me.ButtonItem90.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem90, "ButtonItem90")
        '
        'ButtonItem91
        '
        Me.ButtonItem91.ForeColor = System.Drawing.Color.Navy
        Me.ButtonItem91.Image = CType(resources.GetObject("ButtonItem91.Image"), System.Drawing.Image)
        Me.ButtonItem91.Name = "ButtonItem91"
        Me.ButtonItem91.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem91, "ButtonItem91")
        '
        'ButtonItem92
        '
        Me.ButtonItem92.ForeColor = System.Drawing.Color.Navy
        Me.ButtonItem92.Image = CType(resources.GetObject("ButtonItem92.Image"), System.Drawing.Image)
        Me.ButtonItem92.Name = "ButtonItem92"
        Me.ButtonItem92.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem92, "ButtonItem92")
        '
        'ButtonItem04
        '
        Me.ButtonItem04.FontBold = True
        Me.ButtonItem04.HotFontBold = True
        Me.ButtonItem04.Name = "ButtonItem04"
        Me.ButtonItem04.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem04.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem29, Me.ButtonItem54, Me.ButtonItem66, Me.ButtonItem0401, Me.ButtonItem0402, Me.ButtonItem37, Me.ButtonItem0403, Me.ButtonItem38, Me.ButtonItem0404, Me.ButtonItem0405, Me.ButtonItem0406, Me.ButtonItem0409, Me.ButtonItem0408, Me.ButtonItem0407, Me.ButtonItem0412, Me.ButtonItem0411, Me.ButtonItem58, Me.ButtonItem102, Me.ButtonItem59})
        resources.ApplyResources(Me.ButtonItem04, "ButtonItem04")
        '
        'ButtonItem29
        '
        Me.ButtonItem29.Image = CType(resources.GetObject("ButtonItem29.Image"), System.Drawing.Image)
        Me.ButtonItem29.Name = "ButtonItem29"
        Me.ButtonItem29.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem29, "ButtonItem29")
        '
        'ButtonItem54
        '
        Me.ButtonItem54.BeginGroup = True
        Me.ButtonItem54.Image = CType(resources.GetObject("ButtonItem54.Image"), System.Drawing.Image)
        Me.ButtonItem54.Name = "ButtonItem54"
        Me.ButtonItem54.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem54, "ButtonItem54")
        '
        'ButtonItem66
        '
        Me.ButtonItem66.Image = CType(resources.GetObject("ButtonItem66.Image"), System.Drawing.Image)
        Me.ButtonItem66.Name = "ButtonItem66"
        Me.ButtonItem66.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem66, "ButtonItem66")
        '
        'ButtonItem0401
        '
        Me.ButtonItem0401.BeginGroup = True
        Me.ButtonItem0401.Image = CType(resources.GetObject("ButtonItem0401.Image"), System.Drawing.Image)
        Me.ButtonItem0401.Name = "ButtonItem0401"
        Me.ButtonItem0401.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0401.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl1)
        resources.ApplyResources(Me.ButtonItem0401, "ButtonItem0401")
        '
        'ButtonItem0402
        '
        Me.ButtonItem0402.Image = CType(resources.GetObject("ButtonItem0402.Image"), System.Drawing.Image)
        Me.ButtonItem0402.Name = "ButtonItem0402"
        Me.ButtonItem0402.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0402.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl2)
        resources.ApplyResources(Me.ButtonItem0402, "ButtonItem0402")
        '
        'ButtonItem37
        '
        Me.ButtonItem37.Image = CType(resources.GetObject("ButtonItem37.Image"), System.Drawing.Image)
        Me.ButtonItem37.Name = "ButtonItem37"
        Me.ButtonItem37.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem37, "ButtonItem37")
        '
        'ButtonItem0403
        '
        Me.ButtonItem0403.Image = CType(resources.GetObject("ButtonItem0403.Image"), System.Drawing.Image)
        Me.ButtonItem0403.Name = "ButtonItem0403"
        Me.ButtonItem0403.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0403.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl3)
        resources.ApplyResources(Me.ButtonItem0403, "ButtonItem0403")
        '
        'ButtonItem38
        '
        Me.ButtonItem38.BeginGroup = True
        Me.ButtonItem38.Enabled = False
        Me.ButtonItem38.Image = CType(resources.GetObject("ButtonItem38.Image"), System.Drawing.Image)
        Me.ButtonItem38.Name = "ButtonItem38"
        Me.ButtonItem38.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem38, "ButtonItem38")
        '
        'ButtonItem0404
        '
        Me.ButtonItem0404.Image = CType(resources.GetObject("ButtonItem0404.Image"), System.Drawing.Image)
        Me.ButtonItem0404.Name = "ButtonItem0404"
        Me.ButtonItem0404.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0404.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl4)
        resources.ApplyResources(Me.ButtonItem0404, "ButtonItem0404")
        '
        'ButtonItem0405
        '
        Me.ButtonItem0405.BeginGroup = True
        Me.ButtonItem0405.Image = CType(resources.GetObject("ButtonItem0405.Image"), System.Drawing.Image)
        Me.ButtonItem0405.Name = "ButtonItem0405"
        Me.ButtonItem0405.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0405.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl5)
        resources.ApplyResources(Me.ButtonItem0405, "ButtonItem0405")
        '
        'ButtonItem0406
        '
        Me.ButtonItem0406.Image = CType(resources.GetObject("ButtonItem0406.Image"), System.Drawing.Image)
        Me.ButtonItem0406.Name = "ButtonItem0406"
        Me.ButtonItem0406.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0406.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl6)
        resources.ApplyResources(Me.ButtonItem0406, "ButtonItem0406")
        '
        'ButtonItem0409
        '
        Me.ButtonItem0409.Image = CType(resources.GetObject("ButtonItem0409.Image"), System.Drawing.Image)
        Me.ButtonItem0409.Name = "ButtonItem0409"
        Me.ButtonItem0409.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0409.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl9)
        resources.ApplyResources(Me.ButtonItem0409, "ButtonItem0409")
        '
        'ButtonItem0408
        '
        Me.ButtonItem0408.Image = CType(resources.GetObject("ButtonItem0408.Image"), System.Drawing.Image)
        Me.ButtonItem0408.Name = "ButtonItem0408"
        Me.ButtonItem0408.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0408.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl8)
        resources.ApplyResources(Me.ButtonItem0408, "ButtonItem0408")
        '
        'ButtonItem0407
        '
        Me.ButtonItem0407.BeginGroup = True
        Me.ButtonItem0407.Image = CType(resources.GetObject("ButtonItem0407.Image"), System.Drawing.Image)
        Me.ButtonItem0407.Name = "ButtonItem0407"
        Me.ButtonItem0407.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0407.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl7)
        resources.ApplyResources(Me.ButtonItem0407, "ButtonItem0407")
        '
        'ButtonItem0412
        '
        Me.ButtonItem0412.BeginGroup = True
        Me.ButtonItem0412.Image = CType(resources.GetObject("ButtonItem0412.Image"), System.Drawing.Image)
        Me.ButtonItem0412.Name = "ButtonItem0412"
        Me.ButtonItem0412.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0412, "ButtonItem0412")
        '
        'ButtonItem0411
        '
        Me.ButtonItem0411.Image = CType(resources.GetObject("ButtonItem0411.Image"), System.Drawing.Image)
        Me.ButtonItem0411.Name = "ButtonItem0411"
        Me.ButtonItem0411.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0411, "ButtonItem0411")
        '
        'ButtonItem58
        '
        Me.ButtonItem58.BeginGroup = True
        Me.ButtonItem58.Image = CType(resources.GetObject("ButtonItem58.Image"), System.Drawing.Image)
        Me.ButtonItem58.Name = "ButtonItem58"
        Me.ButtonItem58.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem58, "ButtonItem58")
        '
        'ButtonItem102
        '
        Me.ButtonItem102.Image = CType(resources.GetObject("ButtonItem102.Image"), System.Drawing.Image)
        Me.ButtonItem102.Name = "ButtonItem102"
        Me.ButtonItem102.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem102, "ButtonItem102")
        '
        'ButtonItem59
        '
        Me.ButtonItem59.BeginGroup = True
        Me.ButtonItem59.Image = CType(resources.GetObject("ButtonItem59.Image"), System.Drawing.Image)
        Me.ButtonItem59.Name = "ButtonItem59"
        Me.ButtonItem59.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem59, "ButtonItem59")
        Me.ButtonItem59.Visible = False
        '
        'ButtonItem34
        '
        Me.ButtonItem34.FontBold = True
        Me.ButtonItem34.HotFontBold = True
        Me.ButtonItem34.Name = "ButtonItem34"
        Me.ButtonItem34.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem34.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem0205, Me.ButtonItem109, Me.ButtonItem0410, Me.ButtonItem97, Me.ButtonItem30, Me.ButtonItem42, Me.ButtonItem35, Me.ButtonItem56, Me.ButtonItem36, Me.ButtonItem57})
        resources.ApplyResources(Me.ButtonItem34, "ButtonItem34")
        '
        'ButtonItem0205
        '
        Me.ButtonItem0205.Image = CType(resources.GetObject("ButtonItem0205.Image"), System.Drawing.Image)
        Me.ButtonItem0205.Name = "ButtonItem0205"
        Me.ButtonItem0205.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0205.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F6)
        resources.ApplyResources(Me.ButtonItem0205, "ButtonItem0205")
        '
        'ButtonItem109
        '
        Me.ButtonItem109.Image = CType(resources.GetObject("ButtonItem109.Image"), System.Drawing.Image)
        Me.ButtonItem109.Name = "ButtonItem109"
        Me.ButtonItem109.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem109, "ButtonItem109")
        '
        'ButtonItem0410
        '
        Me.ButtonItem0410.Image = CType(resources.GetObject("ButtonItem0410.Image"), System.Drawing.Image)
        Me.ButtonItem0410.Name = "ButtonItem0410"
        Me.ButtonItem0410.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0410.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.Ctrl0)
        resources.ApplyResources(Me.ButtonItem0410, "ButtonItem0410")
        '
        'ButtonItem97
        '
        Me.ButtonItem97.Image = CType(resources.GetObject("ButtonItem97.Image"), System.Drawing.Image)
        Me.ButtonItem97.Name = "ButtonItem97"
        Me.ButtonItem97.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem97, "ButtonItem97")
        '
        'ButtonItem30
        '
        Me.ButtonItem30.BeginGroup = True
        Me.ButtonItem30.Image = CType(resources.GetObject("ButtonItem30.Image"), System.Drawing.Image)
        Me.ButtonItem30.Name = "ButtonItem30"
        Me.ButtonItem30.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem30, "ButtonItem30")
        '
        'ButtonItem42
        '
        Me.ButtonItem42.Image = CType(resources.GetObject("ButtonItem42.Image"), System.Drawing.Image)
        Me.ButtonItem42.Name = "ButtonItem42"
        Me.ButtonItem42.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem42, "ButtonItem42")
        '
        'ButtonItem35
        '
        Me.ButtonItem35.BeginGroup = True
        Me.ButtonItem35.Image = CType(resources.GetObject("ButtonItem35.Image"), System.Drawing.Image)
        Me.ButtonItem35.Name = "ButtonItem35"
        Me.ButtonItem35.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem35, "ButtonItem35")
        '
        'ButtonItem56
        '
        Me.ButtonItem56.Image = CType(resources.GetObject("ButtonItem56.Image"), System.Drawing.Image)
        Me.ButtonItem56.Name = "ButtonItem56"
        Me.ButtonItem56.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem56, "ButtonItem56")
        '
        'ButtonItem36
        '
        Me.ButtonItem36.BeginGroup = True
        Me.ButtonItem36.Image = CType(resources.GetObject("ButtonItem36.Image"), System.Drawing.Image)
        Me.ButtonItem36.Name = "ButtonItem36"
        Me.ButtonItem36.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem36, "ButtonItem36")
        '
        'ButtonItem57
        '
        Me.ButtonItem57.Image = CType(resources.GetObject("ButtonItem57.Image"), System.Drawing.Image)
        Me.ButtonItem57.Name = "ButtonItem57"
        Me.ButtonItem57.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem57, "ButtonItem57")
        '
        'ButtonItem07
        '
        Me.ButtonItem07.FontBold = True
        Me.ButtonItem07.HotFontBold = True
        Me.ButtonItem07.Name = "ButtonItem07"
        Me.ButtonItem07.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem07.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem0701, Me.ButtonItem0702, Me.ButtonItem0703, Me.ButtonItem93, Me.ButtonItem63, Me.ButtonItem64, Me.ButtonItem72, Me.ButtonItem0704, Me.ButtonItem0705, Me.ButtonItem0706, Me.ButtonItem21, Me.ButtonItem31, Me.ButtonItem0707, Me.ButtonItem0708, Me.ButtonItem0709, Me.ButtonItem0710, Me.ButtonItem0711, Me.ButtonItem113, Me.ButtonItem74, Me.ButtonItem75, Me.ButtonItem87})
        resources.ApplyResources(Me.ButtonItem07, "ButtonItem07")
        '
        'ButtonItem0701
        '
        Me.ButtonItem0701.Image = CType(resources.GetObject("ButtonItem0701.Image"), System.Drawing.Image)
        Me.ButtonItem0701.Name = "ButtonItem0701"
    End Sub

End Class
