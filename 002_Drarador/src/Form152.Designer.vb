Partial Public Class Form152
    Inherits System.Windows.Forms.Form

    Friend WithEvents BubbleBar2 As DevComponents.DotNetBar.BubbleBar
    Friend WithEvents BubbleBarTab4 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents BubbleButton3 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton4 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton5 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton6 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents AnalogClockControl1 As DevComponents.DotNetBar.Controls.AnalogClockControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BubbleBarTab1 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents BubbleButton1 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton2 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton7 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton8 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton9 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton10 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton11 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton12 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton13 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents ExpandablePanel2 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ExpandablePanel3 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents ExpandablePanel4 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents ExpandablePanel5 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents ExpandablePanel6 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents Label40 As Label
    Friend WithEvents ComboBoxEx1 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ListView3 As ListView
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ListView5 As ListView
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ListView4 As ListView
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ListView6 As ListView
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label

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
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.BubbleBar2 = New DevComponents.DotNetBar.BubbleBar()
        Me.BubbleBarTab4 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.BubbleButton3 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton4 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton5 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton6 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleBarTab1 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.BubbleButton1 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton2 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton7 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton8 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton9 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton10 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton11 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton12 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton13 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton15 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton16 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton18 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton20 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton21 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton23 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton22 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleBarTab2 = New DevComponents.DotNetBar.BubbleBarTab(Me.components)
        Me.BubbleButton25 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton26 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton27 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton24 = New DevComponents.DotNetBar.BubbleButton()
        Me.BubbleButton14 = New DevComponents.DotNetBar.BubbleButton()
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.ExpandablePanel2 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.AnalogClockControl1 = New DevComponents.DotNetBar.Controls.AnalogClockControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MonthCalendarAdv1 = New DevComponents.Editors.DateTimeAdv.MonthCalendarAdv()
        Me.ExpandablePanel3 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.ExpandablePanel4 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.ExpandablePanel5 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.ExpandablePanel6 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ComboBoxEx1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ListView5 = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ListView6 = New System.Windows.Forms.ListView()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem55 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ListView7 = New System.Windows.Forms.ListView()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ComboBoxEx2 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Process1 = New System.Diagnostics.Process()
        Me.Process2 = New System.Diagnostics.Process()
        Me.Process3 = New System.Diagnostics.Process()
        Me.BubbleBar2.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.ExpandablePanel2.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.ExpandablePanel3.SuspendLayout()
        Me.ExpandablePanel4.SuspendLayout()
        Me.ExpandablePanel5.SuspendLayout()
        Me.ExpandablePanel6.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 8)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 20)
        Me.ProgressBar1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(164, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(290, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 2
        '
        'BubbleBar2
        '
        Me.BubbleBar2.Tabs.AddRange(New DevComponents.DotNetBar.BubbleBarTab() {Me.BubbleBarTab4, Me.BubbleBarTab1, Me.BubbleBarTab2})
        Me.BubbleBar2.Location = New System.Drawing.Point(8, 34)
        Me.BubbleBar2.Name = "BubbleBar2"
        Me.BubbleBar2.Size = New System.Drawing.Size(600, 60)
        Me.BubbleBar2.TabIndex = 3
        '
        'BubbleBarTab4
        '
        Me.BubbleBarTab4.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.BubbleButton3, Me.BubbleButton4, Me.BubbleButton5, Me.BubbleButton6})
        Me.BubbleBarTab4.Name = "BubbleBarTab4"
        Me.BubbleBarTab4.Text = "الدعم الفني"
        '
        'BubbleButton3
        '
        Me.BubbleButton3.Name = "BubbleButton3"
        Me.BubbleButton3.Text = "عقد صيانة"
        Me.BubbleButton3.TooltipText = "عقد صيانة"
        '
        'BubbleButton4
        '
        Me.BubbleButton4.Name = "BubbleButton4"
        Me.BubbleButton4.Text = "تقرير دعم فني"
        Me.BubbleButton4.TooltipText = "تقرير دعم فني"
        '
        'BubbleButton5
        '
        Me.BubbleButton5.Name = "BubbleButton5"
        Me.BubbleButton5.Text = "اتصال دعم فني"
        Me.BubbleButton5.TooltipText = "اتصال دعم فني"
        '
        'BubbleButton6
        '
        Me.BubbleButton6.Name = "BubbleButton6"
        Me.BubbleButton6.Text = ""
        Me.BubbleButton6.TooltipText = ""
        '
        'BubbleBarTab1
        '
        Me.BubbleBarTab1.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.BubbleButton1, Me.BubbleButton2, Me.BubbleButton7, Me.BubbleButton8, Me.BubbleButton9, Me.BubbleButton10, Me.BubbleButton11, Me.BubbleButton12, Me.BubbleButton13, Me.BubbleButton15, Me.BubbleButton16, Me.BubbleButton18, Me.BubbleButton20, Me.BubbleButton21, Me.BubbleButton23, Me.BubbleButton22})
        Me.BubbleBarTab1.Name = "BubbleBarTab1"
        Me.BubbleBarTab1.Text = "التقارير"
        '
        'BubbleButton1
        '
        Me.BubbleButton1.Name = "BubbleButton1"
        Me.BubbleButton1.Text = "بطاقات عقود الصيانة"
        Me.BubbleButton1.TooltipText = "بطاقات عقود الصيانة"
        '
        'BubbleButton2
        '
        Me.BubbleButton2.Name = "BubbleButton2"
        Me.BubbleButton2.Text = "تقرير الاتصالات المعلقة"
        Me.BubbleButton2.TooltipText = "تقرير الاتصالات المعلقة"
        '
        'BubbleButton7
        '
        Me.BubbleButton7.Name = "BubbleButton7"
        Me.BubbleButton7.Text = "تقرير حركة قسم الدعم الفني"
        Me.BubbleButton7.TooltipText = "تقرير حركة قسم الدعم الفني"
        '
        'BubbleButton8
        '
        Me.BubbleButton8.Name = "BubbleButton8"
        Me.BubbleButton8.Text = "سجل التقارير للاتصال"
        Me.BubbleButton8.TooltipText = "سجل التقارير للاتصال"
        '
        'BubbleButton9
        '
        Me.BubbleButton9.Name = "BubbleButton9"
        Me.BubbleButton9.Text = ""
        Me.BubbleButton9.TooltipText = ""
        '
        'BubbleButton10
        '
        Me.BubbleButton10.Name = "BubbleButton10"
        Me.BubbleButton10.Text = ""
        Me.BubbleButton10.TooltipText = ""
        '
        'BubbleButton11
        '
        Me.BubbleButton11.Name = "BubbleButton11"
        Me.BubbleButton11.Text = ""
        Me.BubbleButton11.TooltipText = ""
        '
        'BubbleButton12
        '
        Me.BubbleButton12.Name = "BubbleButton12"
        Me.BubbleButton12.Text = ""
        Me.BubbleButton12.TooltipText = ""
        '
        'BubbleButton13
        '
        Me.BubbleButton13.Name = "BubbleButton13"
        Me.BubbleButton13.Text = "تقارير الدعم الفني"
        Me.BubbleButton13.TooltipText = "تقارير الدعم الفني"
        '
        'BubbleButton15
        '
        Me.BubbleButton15.Name = "BubbleButton15"
        Me.BubbleButton15.Text = ""
        Me.BubbleButton15.TooltipText = ""
        '
        'BubbleButton16
        '
        Me.BubbleButton16.Name = "BubbleButton16"
        Me.BubbleButton16.Text = ""
        Me.BubbleButton16.TooltipText = ""
        '
        'BubbleButton18
        '
        Me.BubbleButton18.Name = "BubbleButton18"
        Me.BubbleButton18.Text = ""
        Me.BubbleButton18.TooltipText = ""
        '
        'BubbleButton20
        '
        Me.BubbleButton20.Name = "BubbleButton20"
        Me.BubbleButton20.Text = ""
        Me.BubbleButton20.TooltipText = ""
        '
        'BubbleButton21
        '
        Me.BubbleButton21.Name = "BubbleButton21"
        Me.BubbleButton21.Text = "بطاقات عقود الصيانة"
        Me.BubbleButton21.TooltipText = "بطاقات عقود الصيانة"
        '
        'BubbleButton23
        '
        Me.BubbleButton23.Name = "BubbleButton23"
        Me.BubbleButton23.Text = "بطاقات عقود الصيانة"
        Me.BubbleButton23.TooltipText = "بطاقات عقود الصيانة"
        '
        'BubbleButton22
        '
        Me.BubbleButton22.Name = "BubbleButton22"
        Me.BubbleButton22.Text = "دليل العناوين"
        Me.BubbleButton22.TooltipText = "دليل العناوين"
        '
        'BubbleBarTab2
        '
        Me.BubbleBarTab2.Buttons.AddRange(New DevComponents.DotNetBar.BubbleButton() {Me.BubbleButton25, Me.BubbleButton26, Me.BubbleButton27, Me.BubbleButton24, Me.BubbleButton14})
        Me.BubbleBarTab2.Name = "BubbleBarTab2"
        Me.BubbleBarTab2.Text = "الإدارة"
        '
        'BubbleButton25
        '
        Me.BubbleButton25.Name = "BubbleButton25"
        Me.BubbleButton25.Text = "سلة الطلبات"
        Me.BubbleButton25.TooltipText = "سلة الطلبات"
        '
        'BubbleButton26
        '
        Me.BubbleButton26.Name = "BubbleButton26"
        Me.BubbleButton26.Text = "سجل دخول العملاء"
        Me.BubbleButton26.TooltipText = "سجل دخول العملاء"
        '
        'BubbleButton27
        '
        Me.BubbleButton27.Name = "BubbleButton27"
        Me.BubbleButton27.Text = "سجل دخول العملاء القديم"
        Me.BubbleButton27.TooltipText = "سجل دخول العملاء القديم"
        '
        'BubbleButton24
        '
        Me.BubbleButton24.Name = "BubbleButton24"
        Me.BubbleButton24.Text = ""
        Me.BubbleButton24.TooltipText = ""
        '
        'BubbleButton14
        '
        Me.BubbleButton14.Name = "BubbleButton14"
        Me.BubbleButton14.Text = "سجل نشاط المستخدمين"
        Me.BubbleButton14.TooltipText = "سجل نشاط المستخدمين"
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.Location = New System.Drawing.Point(614, 34)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(200, 60)
        Me.ExpandablePanel1.TabIndex = 4
        '
        'ExpandablePanel2
        '
        Me.ExpandablePanel2.Location = New System.Drawing.Point(8, 100)
        Me.ExpandablePanel2.Name = "ExpandablePanel2"
        Me.ExpandablePanel2.Size = New System.Drawing.Size(200, 60)
        Me.ExpandablePanel2.TabIndex = 5
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.AnalogClockControl1)
        Me.PanelEx1.Controls.Add(Me.Label1)
        Me.PanelEx1.Controls.Add(Me.MonthCalendarAdv1)
        Me.PanelEx1.Location = New System.Drawing.Point(214, 100)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(238, 278)
        Me.PanelEx1.TabIndex = 6
        '
        'AnalogClockControl1
        '
        Me.AnalogClockControl1.Location = New System.Drawing.Point(6, 6)
        Me.AnalogClockControl1.Name = "AnalogClockControl1"
        Me.AnalogClockControl1.Size = New System.Drawing.Size(100, 100)
        Me.AnalogClockControl1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(112, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ""
        '
        'MonthCalendarAdv1
        '
        Me.MonthCalendarAdv1.Location = New System.Drawing.Point(6, 112)
        Me.MonthCalendarAdv1.Name = "MonthCalendarAdv1"
        Me.MonthCalendarAdv1.Size = New System.Drawing.Size(200, 160)
        Me.MonthCalendarAdv1.TabIndex = 2
        '
        'ExpandablePanel3
        '
        Me.ExpandablePanel3.Location = New System.Drawing.Point(458, 100)
        Me.ExpandablePanel3.Name = "ExpandablePanel3"
        Me.ExpandablePanel3.Size = New System.Drawing.Size(200, 60)
        Me.ExpandablePanel3.TabIndex = 7
        '
        'ExpandablePanel4
        '
        Me.ExpandablePanel4.Location = New System.Drawing.Point(664, 100)
        Me.ExpandablePanel4.Name = "ExpandablePanel4"
        Me.ExpandablePanel4.Size = New System.Drawing.Size(200, 60)
        Me.ExpandablePanel4.TabIndex = 8
        '
        'ExpandablePanel5
        '
        Me.ExpandablePanel5.Location = New System.Drawing.Point(8, 384)
        Me.ExpandablePanel5.Name = "ExpandablePanel5"
        Me.ExpandablePanel5.Size = New System.Drawing.Size(200, 60)
        Me.ExpandablePanel5.TabIndex = 9
        '
        'ExpandablePanel6
        '
        Me.ExpandablePanel6.Location = New System.Drawing.Point(214, 384)
        Me.ExpandablePanel6.Name = "ExpandablePanel6"
        Me.ExpandablePanel6.Size = New System.Drawing.Size(200, 60)
        Me.ExpandablePanel6.TabIndex = 10
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(420, 384)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 11
        Me.Label40.Text = ""
        '
        'ComboBoxEx1
        '
        Me.ComboBoxEx1.Location = New System.Drawing.Point(546, 384)
        Me.ComboBoxEx1.Name = "ComboBoxEx1"
        Me.ComboBoxEx1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxEx1.TabIndex = 12
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Location = New System.Drawing.Point(8, 450)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(450, 150)
        Me.ListView1.TabIndex = 13
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "رقم الاتصال"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "المنشأة"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "أيام الانتظار"
        Me.ColumnHeader4.Width = 100
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView2.Location = New System.Drawing.Point(464, 450)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(450, 150)
        Me.ListView2.TabIndex = 14
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "رقم الاتصال"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "المنشأة"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "المتصل"
        Me.ColumnHeader6.Width = 100
        '
        'ListView3
        '
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.ListView3.FullRowSelect = True
        Me.ListView3.HideSelection = False
        Me.ListView3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView3.Location = New System.Drawing.Point(8, 606)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(450, 150)
        Me.ListView3.TabIndex = 15
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "رقم الاتصال"
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "المنشأة"
        Me.ColumnHeader8.Width = 100
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "أيام الانتظار"
        Me.ColumnHeader9.Width = 100
        '
        'ListView5
        '
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.ListView5.FullRowSelect = True
        Me.ListView5.HideSelection = False
        Me.ListView5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView5.Location = New System.Drawing.Point(464, 606)
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(450, 150)
        Me.ListView5.TabIndex = 16
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "رقم الاتصال"
        Me.ColumnHeader13.Width = 100
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "المنشأة"
        Me.ColumnHeader14.Width = 100
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "أيام الانتظار"
        Me.ColumnHeader15.Width = 100
        '
        'ListView4
        '
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.ListView4.FullRowSelect = True
        Me.ListView4.HideSelection = False
        Me.ListView4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView4.Location = New System.Drawing.Point(8, 762)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(450, 150)
        Me.ListView4.TabIndex = 17
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "رقم الاتصال"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "المنشأة"
        Me.ColumnHeader11.Width = 100
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "أيام الانتظار"
        Me.ColumnHeader12.Width = 100
        '
        'ListView6
        '
        Me.ListView6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader21, Me.ColumnHeader20, Me.ColumnHeader23, Me.ColumnHeader22, Me.ColumnHeader24})
        Me.ListView6.FullRowSelect = True
        Me.ListView6.HideSelection = False
        Me.ListView6.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView6.Location = New System.Drawing.Point(464, 762)
        Me.ListView6.Name = "ListView6"
        Me.ListView6.Size = New System.Drawing.Size(450, 150)
        Me.ListView6.TabIndex = 18
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "رقم الاتصال"
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "المنشأة"
        Me.ColumnHeader17.Width = 100
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "أيام الانتظار"
        Me.ColumnHeader18.Width = 100
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = ""
        Me.ColumnHeader19.Width = 100
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = ""
        Me.ColumnHeader21.Width = 100
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = ""
        Me.ColumnHeader20.Width = 100
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = ""
        Me.ColumnHeader23.Width = 100
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = ""
        Me.ColumnHeader22.Width = 100
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = ""
        Me.ColumnHeader24.Width = 100
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 918)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(134, 918)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(260, 918)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(386, 918)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = ""
        '
        'ButtonX1
        '
        Me.ButtonX1.Location = New System.Drawing.Point(512, 918)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(100, 26)
        Me.ButtonX1.TabIndex = 23
        Me.ButtonX1.Text = "عرض"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem55})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 48)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "عرض سجل التقارير للاتصال"
        '
        'ToolStripMenuItem55
        '
        Me.ToolStripMenuItem55.Name = "ToolStripMenuItem55"
        Me.ToolStripMenuItem55.Text = "تقرير دعم فني"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(618, 918)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(744, 918)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = ""
        '
        'ListView7
        '
        Me.ListView7.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader25, Me.ColumnHeader29})
        Me.ListView7.FullRowSelect = True
        Me.ListView7.HideSelection = False
        Me.ListView7.Location = New System.Drawing.Point(290, 28)
        Me.ListView7.Name = "ListView7"
        Me.ListView7.Size = New System.Drawing.Size(450, 150)
        Me.ListView7.TabIndex = 26
        Me.ListView7.Visible = False
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "المنشأة"
        Me.ColumnHeader26.Width = 100
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "رقم العقد"
        Me.ColumnHeader27.Width = 100
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "التاريخ"
        Me.ColumnHeader28.Width = 100
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "البلد"
        Me.ColumnHeader25.Width = 100
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "المدينة"
        Me.ColumnHeader29.Width = 100
        '
        'ComboBoxEx2
        '
        Me.ComboBoxEx2.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4})
        Me.ComboBoxEx2.Location = New System.Drawing.Point(8, 950)
        Me.ComboBoxEx2.Name = "ComboBoxEx2"
        Me.ComboBoxEx2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxEx2.TabIndex = 27
        Me.ComboBoxEx2.Text = "عرض الكل"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "عرض الكل"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "طلب دعم فني"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "طلب تدريب"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "طلب تركيب"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(164, 950)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = ""
        '
        'Timer1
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
        'Form152
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(990, 720)
        Me.Controls.Add(Me.ListView7)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.BubbleBar2)
        Me.Controls.Add(Me.ExpandablePanel1)
        Me.Controls.Add(Me.ExpandablePanel2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.ExpandablePanel3)
        Me.Controls.Add(Me.ExpandablePanel4)
        Me.Controls.Add(Me.ExpandablePanel5)
        Me.Controls.Add(Me.ExpandablePanel6)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.ComboBoxEx1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.ListView5)
        Me.Controls.Add(Me.ListView4)
        Me.Controls.Add(Me.ListView6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboBoxEx2)
        Me.Controls.Add(Me.Label9)
        Me.Name = "Form152"
        Me.Text = "الدعم الفني"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ExpandablePanel6.ResumeLayout(False)
        Me.ExpandablePanel6.PerformLayout()
        Me.ExpandablePanel5.ResumeLayout(False)
        Me.ExpandablePanel5.PerformLayout()
        Me.ExpandablePanel4.ResumeLayout(False)
        Me.ExpandablePanel4.PerformLayout()
        Me.ExpandablePanel3.ResumeLayout(False)
        Me.ExpandablePanel3.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.ExpandablePanel2.ResumeLayout(False)
        Me.ExpandablePanel2.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        Me.BubbleBar2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
