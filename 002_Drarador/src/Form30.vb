' Declares the control fields and private working fields of Form30, a Windows Forms form marked as
' designer generated and declared Partial so that other parts of the class can add to it. The
' controls include a DotNetBar tab control with two tab items and two panels, four tool strips,
' and many buttons, labels, text boxes, check boxes and combo boxes, declared in repeated runs.
' Each control field uses WithEvents, so handlers in any part of the class can attach through
' Handles clauses and follow the field when it is reassigned. The other fields form eight numbered
' sets of SQL adapter, data row, query string and counter, plus long families of Integer fields
' named chh and cli. All of them start at Nothing or 0 and last as long as the form instance.
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Management
Imports DevComponents.DotNetBar.Controls
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form. While a WithEvents field holds Nothing, its Handles methods are attached to no object
    ''' at all, and they are attached again as soon as a control is assigned.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The type is spelled with its full DotNetBar namespace, so it cannot clash with
    ''' System.Windows.Forms.TabControl. In DotNetBar each tab is a TabItem whose content sits in a
    ''' TabControlPanel, which is why tabItem1 and tabItem2 are declared alongside tabControlPanel1
    ''' and tabControlPanel2.
    ''' </summary>
    Friend WithEvents TabControl2 As DevComponents.DotNetBar.TabControl
    Friend WithEvents tabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    ''' <summary>
    ''' ToolStrip2 is followed by one set of items: a label, two buttons, a text box, two more
    ''' buttons and three labels, in that order. ToolStrip3 further down is followed by exactly the
    ''' same shape under different numbers.
    ''' </summary>
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ToolStripTextBox1 is a tool-strip item rather than a Control. It exposes its own Text,
    ''' TextChanged and KeyDown members, which can be handled with Handles clauses in the same way
    ''' as a button's Click.
    ''' </summary>
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' ToolStrip1 is followed by four buttons numbered 1, 2, 3 and 11. ToolStrip4 is followed by
    ''' four buttons as well, numbered 13 to 16, so the two button strips match in size just as the
    ''' two label-and-text-box strips do.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents tabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    ''' <summary>
    ''' The items after ToolStrip3 follow the order label, button, button, text box, button, button,
    ''' label, label, label, the same order as after ToolStrip2. Because the numbers differ
    ''' (ToolStripButton6 corresponds by position to ToolStripButton4), match the two strips by
    ''' position, not by number.
    ''' </summary>
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel8 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' tabItem2 closes the second tab group, which consists of tabControlPanel2, ToolStrip3,
    ''' ToolStrip4 and their items, mirroring the group that ends with tabItem1.
    ''' </summary>
    Friend WithEvents tabItem2 As DevComponents.DotNetBar.TabItem
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing while no entry is chosen, so
    ''' any reading of ComboBox3 or ComboBox4 has to allow for that state.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.Checked starts False, and ThreeState is off by default, so Checked alone describes
    ''' the box's state unless ThreeState is switched on.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Button4 to CheckBox2 form the first run of controls: six buttons (4, 6, 5, 7, 8, 9), labels
    ''' 13 and 20, Button10, text boxes 9, 10, 17 and 18, and CheckBox2. Because the numbers are
    ''' neither in order nor contiguous, a control's number does not show which run it is declared
    ''' in.
    ''' </summary>
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each run from here down to CheckBox5 has the same eleven members: three buttons, two labels,
    ''' one more button, four text boxes and a check box. From run to run the first button falls by
    ''' four (15, 11, 43, 39, 35, 31, 27, 23, 19 after the first two), the first label by two and
    ''' the check box by one.
    ''' </summary>
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' In the run starting at Button43, the text boxes are 59, 60, 62 and 63. The next run's text
    ''' boxes start at 54, then 49, 44, 39, 34 and 29, falling by five each time and always skipping
    ''' the third number of the five.
    ''' </summary>
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The next three runs carry a fifth text box. They are Button55 to 58 with TextBox74 to 78 and
    ''' CheckBox14, then Button51 to 54 with TextBox69 to 73 and CheckBox13, then Button47 to 50
    ''' with TextBox64 to 68 and CheckBox12. Their starting numbers again fall by four for buttons
    ''' and by five for text boxes.
    ''' </summary>
    Friend WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBox15 is declared alone. It is followed by a long list of buttons with only Label46
    ''' among them, in blocks 68 to 70, 95 to 100, 77 to 94, 65 to 67, 71 to 76, 62 to 64 and 59 to
    ''' 61, whose order does not follow their numbers.
    ''' </summary>
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents Button68 As System.Windows.Forms.Button
    Friend WithEvents Button69 As System.Windows.Forms.Button
    Friend WithEvents Button70 As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Button95 As System.Windows.Forms.Button
    Friend WithEvents Button96 As System.Windows.Forms.Button
    Friend WithEvents Button97 As System.Windows.Forms.Button
    Friend WithEvents Button98 As System.Windows.Forms.Button
    Friend WithEvents Button99 As System.Windows.Forms.Button
    Friend WithEvents Button100 As System.Windows.Forms.Button
    Friend WithEvents Button77 As System.Windows.Forms.Button
    Friend WithEvents Button78 As System.Windows.Forms.Button
    Friend WithEvents Button79 As System.Windows.Forms.Button
    Friend WithEvents Button80 As System.Windows.Forms.Button
    Friend WithEvents Button81 As System.Windows.Forms.Button
    Friend WithEvents Button82 As System.Windows.Forms.Button
    Friend WithEvents Button83 As System.Windows.Forms.Button
    Friend WithEvents Button84 As System.Windows.Forms.Button
    Friend WithEvents Button85 As System.Windows.Forms.Button
    Friend WithEvents Button86 As System.Windows.Forms.Button
    Friend WithEvents Button87 As System.Windows.Forms.Button
    Friend WithEvents Button88 As System.Windows.Forms.Button
    Friend WithEvents Button89 As System.Windows.Forms.Button
    Friend WithEvents Button90 As System.Windows.Forms.Button
    Friend WithEvents Button91 As System.Windows.Forms.Button
    Friend WithEvents Button92 As System.Windows.Forms.Button
    Friend WithEvents Button93 As System.Windows.Forms.Button
    Friend WithEvents Button94 As System.Windows.Forms.Button
    Friend WithEvents Button65 As System.Windows.Forms.Button
    Friend WithEvents Button66 As System.Windows.Forms.Button
    Friend WithEvents Button67 As System.Windows.Forms.Button
    Friend WithEvents Button71 As System.Windows.Forms.Button
    Friend WithEvents Button72 As System.Windows.Forms.Button
    Friend WithEvents Button73 As System.Windows.Forms.Button
    Friend WithEvents Button74 As System.Windows.Forms.Button
    Friend WithEvents Button75 As System.Windows.Forms.Button
    Friend WithEvents Button76 As System.Windows.Forms.Button
    Friend WithEvents Button62 As System.Windows.Forms.Button
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    ''' <summary>
    ''' These runs have six buttons before the two labels instead of three. One example is Button128
    ''' to 133, Label57 and 58, Button134, TextBox61, 79, 80 and 81, and CheckBox21. The runs ending
    ''' in CheckBox20 and CheckBox19 follow the same shape with buttons 121 to 127 and 114 to 120.
    ''' </summary>
    Friend WithEvents Button128 As System.Windows.Forms.Button
    Friend WithEvents Button129 As System.Windows.Forms.Button
    Friend WithEvents Button130 As System.Windows.Forms.Button
    Friend WithEvents Button131 As System.Windows.Forms.Button
    Friend WithEvents Button132 As System.Windows.Forms.Button
    Friend WithEvents Button133 As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Button134 As System.Windows.Forms.Button
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents Button121 As System.Windows.Forms.Button
    Friend WithEvents Button122 As System.Windows.Forms.Button
    Friend WithEvents Button123 As System.Windows.Forms.Button
    Friend WithEvents Button124 As System.Windows.Forms.Button
    Friend WithEvents Button125 As System.Windows.Forms.Button
    Friend WithEvents Button126 As System.Windows.Forms.Button
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Button127 As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox41, 46, 51 and 56 step by five, as do TextBox8's partners 26, 31 and 36 in the next
    ''' run. Each of these numbers is one skipped in the earlier runs; for example, 41 falls between
    ''' TextBox40 and TextBox42, which are declared far above.
    ''' </summary>
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents Button114 As System.Windows.Forms.Button
    Friend WithEvents Button115 As System.Windows.Forms.Button
    Friend WithEvents Button116 As System.Windows.Forms.Button
    Friend WithEvents Button117 As System.Windows.Forms.Button
    Friend WithEvents Button118 As System.Windows.Forms.Button
    Friend WithEvents Button119 As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Button120 As System.Windows.Forms.Button
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Button107 to Button112 are six buttons declared without labels, text boxes or a check box
    ''' after them, like Button247 to Button252 further down.
    ''' </summary>
    Friend WithEvents Button107 As System.Windows.Forms.Button
    Friend WithEvents Button108 As System.Windows.Forms.Button
    Friend WithEvents Button109 As System.Windows.Forms.Button
    Friend WithEvents Button110 As System.Windows.Forms.Button
    Friend WithEvents Button111 As System.Windows.Forms.Button
    Friend WithEvents Button112 As System.Windows.Forms.Button
    ''' <summary>
    ''' The runs ending in CheckBox34 and CheckBox33 carry only two text boxes each (130 and 132,
    ''' then 126 and 128). Those ending in CheckBox36 and CheckBox39 carry four (138 to 141 and 150
    ''' to 153), so no single member count fits every run.
    ''' </summary>
    Friend WithEvents Button219 As System.Windows.Forms.Button
    Friend WithEvents Button220 As System.Windows.Forms.Button
    Friend WithEvents Button221 As System.Windows.Forms.Button
    Friend WithEvents Button222 As System.Windows.Forms.Button
    Friend WithEvents Button223 As System.Windows.Forms.Button
    Friend WithEvents Button224 As System.Windows.Forms.Button
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Button225 As System.Windows.Forms.Button
    Friend WithEvents TextBox130 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox132 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents Button212 As System.Windows.Forms.Button
    Friend WithEvents Button213 As System.Windows.Forms.Button
    Friend WithEvents Button214 As System.Windows.Forms.Button
    Friend WithEvents Button215 As System.Windows.Forms.Button
    Friend WithEvents Button216 As System.Windows.Forms.Button
    Friend WithEvents Button217 As System.Windows.Forms.Button
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Button218 As System.Windows.Forms.Button
    Friend WithEvents TextBox126 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox128 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents Button233 As System.Windows.Forms.Button
    Friend WithEvents Button234 As System.Windows.Forms.Button
    Friend WithEvents Button235 As System.Windows.Forms.Button
    Friend WithEvents Button236 As System.Windows.Forms.Button
    Friend WithEvents Button237 As System.Windows.Forms.Button
    Friend WithEvents Button238 As System.Windows.Forms.Button
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Button239 As System.Windows.Forms.Button
    Friend WithEvents TextBox138 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox139 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox140 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox141 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents Button254 As System.Windows.Forms.Button
    Friend WithEvents Button255 As System.Windows.Forms.Button
    Friend WithEvents Button256 As System.Windows.Forms.Button
    Friend WithEvents Button257 As System.Windows.Forms.Button
    Friend WithEvents Button258 As System.Windows.Forms.Button
    Friend WithEvents Button259 As System.Windows.Forms.Button
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Button260 As System.Windows.Forms.Button
    Friend WithEvents TextBox150 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox151 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox152 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents Button247 As System.Windows.Forms.Button
    Friend WithEvents Button248 As System.Windows.Forms.Button
    Friend WithEvents Button249 As System.Windows.Forms.Button
    Friend WithEvents Button250 As System.Windows.Forms.Button
    Friend WithEvents Button251 As System.Windows.Forms.Button
    Friend WithEvents Button252 As System.Windows.Forms.Button
    ''' <summary>
    ''' From Button604 on, the order changes to a button, Label214, ComboBox6, three buttons,
    ''' CheckBox89, text boxes 313 to 316, another button, labels 215 and 216, and three more
    ''' buttons. In this order the check box now comes before the text boxes instead of after them.
    ''' </summary>
    Friend WithEvents Button604 As System.Windows.Forms.Button
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Button605 As System.Windows.Forms.Button
    Friend WithEvents Button606 As System.Windows.Forms.Button
    Friend WithEvents Button607 As System.Windows.Forms.Button
    Friend WithEvents CheckBox89 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox313 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox314 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox315 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox316 As System.Windows.Forms.TextBox
    Friend WithEvents Button608 As System.Windows.Forms.Button
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Button609 As System.Windows.Forms.Button
    Friend WithEvents Button610 As System.Windows.Forms.Button
    Friend WithEvents Button611 As System.Windows.Forms.Button
    ''' <summary>
    ''' Button619 to Button625 repeat that newer order with CheckBox91 and TextBox321 to 324, but
    ''' without the leading single button, the extra label and the combo box.
    ''' </summary>
    Friend WithEvents Button619 As System.Windows.Forms.Button
    Friend WithEvents Button620 As System.Windows.Forms.Button
    Friend WithEvents Button621 As System.Windows.Forms.Button
    Friend WithEvents CheckBox91 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox321 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox322 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox323 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox324 As System.Windows.Forms.TextBox
    Friend WithEvents Button622 As System.Windows.Forms.Button
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Button623 As System.Windows.Forms.Button
    Friend WithEvents Button624 As System.Windows.Forms.Button
    Friend WithEvents Button625 As System.Windows.Forms.Button
    ''' <summary>
    ''' ToolStripButton17 is declared apart from the other tool-strip items, so its place in the
    ''' declarations does not show which strip hosts it.
    ''' </summary>
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' TextBox317 to 320 and CheckBox90 fill the numbers between the CheckBox89 group (313 to 316)
    ''' and the CheckBox91 group (321 to 324). They have the same four-text-box-plus-check-box
    ''' shape, without buttons or labels.
    ''' </summary>
    Friend WithEvents TextBox317 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox318 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox319 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox320 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox90 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A class-level Dim is Private, and a single As clause after several names gives every name
    ''' that type, so all eight data_adapter fields are SqlDataAdapter. Each starts as Nothing until
    ''' assigned.
    ''' </summary>
    Dim data_adapter10, data_adapter11, data_adapter12, data_adapter13, data_adapter14, data_adapter15, data_adapter16, data_adapter17 As SqlDataAdapter
    ''' <summary>
    ''' The suffixes 10 to 17 line up across these four declarations, giving eight parallel sets of
    ''' adapter, row, query string and Integer, so a new set needs the same suffix on all four
    ''' lines. Reading a field of a DataRow whose state is Deleted throws
    ''' DeletedRowInaccessibleException.
    ''' </summary>
    Dim data_row10, data_row11, data_row12, data_row13, data_row14, data_row15, data_row16, data_row17 As DataRow
    ''' <summary>
    ''' Each strSQL field starts as Nothing, not as an empty string, until it is assigned.
    ''' </summary>
    Dim strSQL10, strSQL11, strSQL12, strSQL13, strSQL14, strSQL15, strSQL16, strSQL17 As String
    ''' <summary>
    ''' kk10 to kk17 are 32-bit Integers starting at 0. VB checks Integer arithmetic for overflow by
    ''' default, so going past 2,147,483,647 throws OverflowException instead of wrapping to a
    ''' negative number.
    ''' </summary>
    Dim kk10, kk11, kk12, kk13, kk14, kk15, kk16, kk17 As Integer

    ''' <summary>
    ''' taab keeps its value for the whole life of the form instance. Hiding and showing the form
    ''' again does not reset it; only a new instance starts it at 0.
    ''' </summary>
    Dim taab As Integer

    ''' <summary>
    ''' bba and bba1 also start at 0 on each new instance of the form.
    ''' </summary>
    Dim bba As Integer
    Dim bba1 As Integer

    ''' <summary>
    ''' boi and boi1 start as Nothing. In VB, boi = "" is True while boi is still Nothing, but
    ''' calling a member such as boi.Length at that point throws NullReferenceException.
    ''' </summary>
    Dim boi As String
    Dim boi1 As String

    ''' <summary>
    ''' chh1 to chh91 are each declared exactly once, 91 Integer fields in all, but not in numeric
    ''' order. chh48 sits between chh6 and chh7, chh53, 52 and 51 come before chh16, chh46 lies
    ''' between chh20 and chh21, and chh87 follows chh61, so find one by name rather than by
    ''' scanning the numbers.
    ''' </summary>
    Dim chh1 As Integer
    Dim chh2 As Integer
    Dim chh3 As Integer
    Dim chh4 As Integer
    Dim chh5 As Integer
    Dim chh6 As Integer
    Dim chh48 As Integer
    Dim chh7 As Integer
    Dim chh8 As Integer
    Dim chh9 As Integer
    Dim chh10 As Integer
    Dim chh11 As Integer
    Dim chh12 As Integer
    Dim chh13 As Integer
    Dim chh14 As Integer
    Dim chh15 As Integer
    Dim chh53 As Integer
    Dim chh52 As Integer
    Dim chh51 As Integer
    Dim chh16 As Integer
    Dim chh17 As Integer
    Dim chh18 As Integer
    Dim chh19 As Integer
    Dim chh20 As Integer
    Dim chh46 As Integer
    Dim chh21 As Integer
    Dim chh22 As Integer
    Dim chh23 As Integer
    Dim chh24 As Integer
    Dim chh25 As Integer
    Dim chh26 As Integer
    Dim chh27 As Integer
    Dim chh28 As Integer
    Dim chh29 As Integer
    Dim chh30 As Integer
    Dim chh31 As Integer
    Dim chh32 As Integer
    Dim chh33 As Integer
    Dim chh34 As Integer
    Dim chh35 As Integer
    Dim chh36 As Integer
    Dim chh37 As Integer
    Dim chh38 As Integer
    Dim chh39 As Integer
    Dim chh40 As Integer
    Dim chh41 As Integer
    Dim chh42 As Integer
    Dim chh43 As Integer
    Dim chh44 As Integer
    Dim chh45 As Integer
    Dim chh47 As Integer

    Dim chh49 As Integer
    Dim chh50 As Integer

    Dim chh54 As Integer
    Dim chh55 As Integer
    Dim chh56 As Integer
    Dim chh57 As Integer
    Dim chh58 As Integer
    Dim chh59 As Integer
    Dim chh60 As Integer
    Dim chh61 As Integer
    Dim chh87 As Integer

    Dim chh62 As Integer
    Dim chh63 As Integer
    Dim chh64 As Integer
    Dim chh65 As Integer
    Dim chh66 As Integer
    Dim chh67 As Integer
    Dim chh68 As Integer
    Dim chh69 As Integer
    Dim chh70 As Integer
    Dim chh71 As Integer

    ''' <summary>
    ''' chh75 down to chh72, chh80 down to chh76 and chh86 down to chh84 are declared in descending
    ''' order. The blank lines only group the declarations and have no effect on the fields.
    ''' </summary>
    Dim chh75 As Integer
    Dim chh74 As Integer
    Dim chh73 As Integer
    Dim chh72 As Integer

    Dim chh80 As Integer
    Dim chh79 As Integer
    Dim chh78 As Integer
    Dim chh77 As Integer
    Dim chh76 As Integer

    Dim chh81 As Integer
    Dim chh82 As Integer
    Dim chh83 As Integer

    Dim chh86 As Integer
    Dim chh85 As Integer
    Dim chh84 As Integer

    Dim chh88 As Integer
    Dim chh89 As Integer
    Dim chh90 As Integer
    Dim chh91 As Integer

    ''' <summary>
    ''' The first cli fields come in descending triples whose lowest members step by seven: 103,
    ''' 110, 117 and so on up to 313, 31 triples in all. The triples from 308 to 306 and from 315 to
    ''' 313 are declared out of place, after the 124 triple and the 243 triple respectively.
    ''' </summary>
    Dim cli105 As Integer
    Dim cli104 As Integer
    Dim cli103 As Integer

    Dim cli112 As Integer
    Dim cli111 As Integer
    Dim cli110 As Integer

    Dim cli119 As Integer
    Dim cli118 As Integer
    Dim cli117 As Integer

    Dim cli126 As Integer
    Dim cli125 As Integer
    Dim cli124 As Integer

    Dim cli308 As Integer
    Dim cli307 As Integer
    Dim cli306 As Integer


    Dim cli133 As Integer
    Dim cli132 As Integer
    Dim cli131 As Integer

    Dim cli140 As Integer
    Dim cli139 As Integer
    Dim cli138 As Integer

    Dim cli147 As Integer
    Dim cli146 As Integer
    Dim cli145 As Integer

    Dim cli154 As Integer
    Dim cli153 As Integer
    Dim cli152 As Integer

    Dim cli161 As Integer
    Dim cli160 As Integer
    Dim cli159 As Integer

    Dim cli168 As Integer
    Dim cli167 As Integer
    Dim cli166 As Integer

    Dim cli175 As Integer
    Dim cli174 As Integer
    Dim cli173 As Integer

    Dim cli182 As Integer
    Dim cli181 As Integer
    Dim cli180 As Integer

    Dim cli189 As Integer
    Dim cli188 As Integer
    Dim cli187 As Integer

    Dim cli196 As Integer
    Dim cli195 As Integer
    Dim cli194 As Integer

    Dim cli203 As Integer
    Dim cli202 As Integer
    Dim cli201 As Integer

    Dim cli210 As Integer
    Dim cli209 As Integer
    Dim cli208 As Integer

    Dim cli217 As Integer
    Dim cli216 As Integer
    Dim cli215 As Integer

    Dim cli224 As Integer
    Dim cli223 As Integer
    Dim cli222 As Integer

    Dim cli231 As Integer
    Dim cli230 As Integer
    Dim cli229 As Integer

    Dim cli238 As Integer
    Dim cli237 As Integer
    Dim cli236 As Integer

    Dim cli245 As Integer
    Dim cli244 As Integer
    Dim cli243 As Integer

    Dim cli315 As Integer
    Dim cli314 As Integer
    Dim cli313 As Integer

    Dim cli252 As Integer
    Dim cli251 As Integer
    Dim cli250 As Integer

    Dim cli259 As Integer
    Dim cli258 As Integer
    Dim cli257 As Integer

    Dim cli266 As Integer
    Dim cli265 As Integer
    Dim cli264 As Integer

    Dim cli273 As Integer
    Dim cli272 As Integer
    Dim cli271 As Integer

    Dim cli280 As Integer
    Dim cli279 As Integer
    Dim cli278 As Integer

    Dim cli287 As Integer
    Dim cli286 As Integer
    Dim cli285 As Integer

    Dim cli294 As Integer
    Dim cli293 As Integer
    Dim cli292 As Integer

    Dim cli301 As Integer
    Dim cli300 As Integer
    Dim cli299 As Integer

    ''' <summary>
    ''' These three pairs together cover cli327 to cli329 and cli334 to cli336, each pair joining
    ''' one field from each range: 335 with 329, 334 with 327 and 336 with 328.
    ''' </summary>
    Dim cli335 As Integer
    Dim cli329 As Integer

    Dim cli334 As Integer
    Dim cli327 As Integer

    Dim cli336 As Integer
    Dim cli328 As Integer

    ''' <summary>
    ''' These triples continue the step of seven with lows 362, 369, 376, 383, 390 and 397, and the
    ''' triple from 406 to 404 follows later.
    ''' </summary>
    Dim cli364 As Integer
    Dim cli363 As Integer
    Dim cli362 As Integer

    Dim cli371 As Integer
    Dim cli370 As Integer
    Dim cli369 As Integer

    Dim cli378 As Integer
    Dim cli377 As Integer
    Dim cli376 As Integer

    Dim cli385 As Integer
    Dim cli384 As Integer
    Dim cli383 As Integer

    Dim cli392 As Integer
    Dim cli391 As Integer
    Dim cli390 As Integer

    Dim cli399 As Integer
    Dim cli398 As Integer
    Dim cli397 As Integer

    ''' <summary>
    ''' Each of these six single fields is one below the low of a triple above (361 below 362, 368
    ''' below 369, and so on up to 396 below 397). Together they complete blocks of four, from 361
    ''' to 364 up to 396 to 399.
    ''' </summary>
    Dim cli361 As Integer
    Dim cli368 As Integer
    Dim cli375 As Integer
    Dim cli382 As Integer
    Dim cli389 As Integer
    Dim cli396 As Integer

    Dim cli406 As Integer
    Dim cli405 As Integer
    Dim cli404 As Integer

    ''' <summary>
    ''' cli560 to 562 and cli567 to 569 are declared in ascending order, seven apart.
    ''' </summary>
    Dim cli560 As Integer
    Dim cli561 As Integer
    Dim cli562 As Integer

    Dim cli567 As Integer
    Dim cli568 As Integer
    Dim cli569 As Integer

    ''' <summary>
    ''' The three descending triples 589 to 587, 585 to 583 and 581 to 579 step by four rather than
    ''' seven, and cli602 to 604 return to ascending order.
    ''' </summary>
    Dim cli589 As Integer
    Dim cli588 As Integer
    Dim cli587 As Integer

    Dim cli585 As Integer
    Dim cli584 As Integer
    Dim cli583 As Integer

    Dim cli581 As Integer
    Dim cli580 As Integer
    Dim cli579 As Integer

    Dim cli602 As Integer
    Dim cli603 As Integer
    Dim cli604 As Integer

    ''' <summary>
    ''' cli433 to 435 and cli440 to 442 go back to descending triples seven apart. They are declared
    ''' last even though their numbers are lower than the 560s and 600s above. Like every cli and
    ''' chh field, each is an Integer that starts at 0.
    ''' </summary>
    Dim cli435 As Integer
    Dim cli434 As Integer
    Dim cli433 As Integer

    Dim cli442 As Integer
    Dim cli441 As Integer
    Dim cli440 As Integer


End Class
