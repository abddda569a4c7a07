' Declares the controls and private fields of a Windows Forms form: two tool strips with their
' labels, buttons and a text box, many labels, buttons and text boxes, a combo box, a check box, a
' tooltip, and print and font dialogs. Below them sit five numbered groups of SQL Server
' data-access fields; each number pairs one SqlDataAdapter with one DataRow, one query string and
' one Integer. Further fields hold strings, two integers and a Decimal. Because the class is
' Partial, these declarations merge with every other part of Form184 into one form type.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form184
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents ToolStripButton9 As ToolStripButton
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents ToolStripLabel5 As ToolStripLabel
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton11 As ToolStripButton
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents Label144 As Label
    Friend WithEvents Button408 As Button
    Friend WithEvents Label139 As Label
    Friend WithEvents Label138 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Button101 As Button
    Friend WithEvents Button102 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Button103 As Button
    Friend WithEvents Button104 As Button
    Friend WithEvents Button105 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Button106 As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    ''' <summary>
    ''' ToolTip1 is a component, not a visible control on the form. A control shows tooltip text
    ''' only after it is registered with ToolTip1, for example through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Button1 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Button8 As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Button38 As Button
    Friend WithEvents Button39 As Button
    Friend WithEvents Button40 As Button
    Friend WithEvents Button41 As Button
    Friend WithEvents Button42 As Button
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Button43 As Button
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Button44 As Button
    Friend WithEvents Button45 As Button
    Friend WithEvents Button46 As Button
    Friend WithEvents Button47 As Button
    Friend WithEvents Button48 As Button
    Friend WithEvents Button49 As Button
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Button50 As Button
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Button51 As Button
    Friend WithEvents Button52 As Button
    Friend WithEvents Button53 As Button
    Friend WithEvents Button54 As Button
    Friend WithEvents Button55 As Button
    Friend WithEvents Button56 As Button
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Button57 As Button
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Button58 As Button
    Friend WithEvents Button59 As Button
    Friend WithEvents Button60 As Button
    Friend WithEvents Button61 As Button
    Friend WithEvents Button62 As Button
    Friend WithEvents Button63 As Button
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Button64 As Button
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents TextBox40 As TextBox
    ''' <summary>
    ''' The two dialogs stay hidden until ShowDialog is called. Its DialogResult tells whether the
    ''' user confirmed, so code should check that result before using the chosen printer or font.
    ''' </summary>
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents Label36 As Label
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents TextBox42 As TextBox

    ''' <summary>
    ''' A class-level Dim makes these fields Private to Form184. They are not WithEvents, so Handles
    ''' clauses cannot bind to their events. Each adapter starts as Nothing and must be created
    ''' before Fill or Update is called on it.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    ''' <summary>
    ''' Each DataRow field starts as Nothing and only references a row. DataRow has no public
    ''' constructor, so a row comes from a DataTable, through NewRow or its Rows collection.
    ''' </summary>
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    ''' <summary>
    ''' Query text fields start as Nothing, not an empty string.
    ''' </summary>
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' These Integer fields start at 0.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim taab As Integer
    Dim bba As Integer
    Dim boi As String
    Dim r1_n1 As String
    ''' <summary>
    ''' In VB.NET one As clause applies to every name in the list, so all thirty cli fields are
    ''' String, and each starts as Nothing.
    ''' </summary>
    Dim cli105, cli104, cli103, cli7, cli6, cli5, cli14, cli13, cli12, cli21, cli20, cli19, cli28, cli27, cli26, cli35, cli34, cli33, cli63, cli62, cli61, cli42, cli41, cli40, cli49, cli48, cli47, cli56, cli55, cli54 As String
    Dim chh1 As String
    ''' <summary>
    ''' go_left is a Decimal, which starts at 0 and stores base-ten fractions such as 0.1 exactly.
    ''' </summary>
    Dim go_left As Decimal
End Class
