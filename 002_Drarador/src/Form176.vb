' Declares the state of one Windows Forms form and holds no method bodies of its own. It lists the
' form's controls: toolbars, menus, text, list and combo boxes, radio buttons, pictures and many
' grid columns. It also declares a Shared ActivateKeyboardLayout import from user32, and SQL
' Server data-access objects: connections, one command, one data reader, numbered data adapters,
' DataRow slots and SQL text fields. Scratch fields for numbers, text and counters follow. mtgg is
' the only field given a value here, so code has to assign the connection string, command,
' adapters and SQL text before it uses them.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms
Imports System.Drawing.printing
Imports System.drawing.Color
Imports System.Data.SqlClient

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A class-level Dim is Private to one form instance, so two open copies of Form176 each keep
    ''' their own values. These fields also outlive a single event, and each handler sees whatever
    ''' the last one left. Integer and Decimal fields start at 0, Boolean at False.
    ''' </summary>
    Dim m_FormId As String
    ''' <summary>
    ''' A SqlConnection can be opened only once its ConnectionString is set; opening one whose
    ''' string was never assigned raises InvalidOperationException.
    ''' </summary>
    Dim m_ConnectString As String
    ''' <summary>
    ''' VB's &amp; treats Nothing as empty text, so "SELECT a " &amp; m_GroupBy gives "SELECT a "
    ''' while the field is unset, without raising an error.
    ''' </summary>
    Dim m_FromClause As String
    Dim m_JoinClause As String
    Dim m_GroupBy As String
    Dim m_OrderBy As String
    ''' <summary>
    ''' Friend WithEvents lets methods of this class attach to a control's events with Handles. It
    ''' also lets other code in the same assembly reach the control directly.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file; on Cancel, FileName
    ''' keeps whatever it held before, so test the returned result rather than the name.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolStrip items do not take focus the way a Button does, so clicking one leaves a grid cell
    ''' or text box that is being edited still focused and not yet validated.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripTextBox hosts a real TextBox, reachable through its TextBox property for members
    ''' the strip item does not expose.
    ''' </summary>
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' TextChanged fires on every keystroke and also when code sets Text, so assigning Text inside
    ''' its own handler runs that handler again.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Checking a RadioButton clears only the others with the same parent control; buttons placed
    ''' in different panels or group boxes can be checked at the same time.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    ''' <summary>
    ''' With ThreeState on, the Indeterminate state still reports Checked = True; read CheckState to
    ''' tell the two apart.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing when no entry is chosen. Removing entries in
    ''' a forward loop over Items skips the entry after each removal, because later indices shift
    ''' down by one; counting from Items.Count - 1 down to 0 avoids that.
    ''' </summary>
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value must lie between Minimum and Maximum, 0 and 100 unless changed; setting 101 raises
    ''' ArgumentOutOfRangeException rather than clamping. With Maximum set to a count of 40, Value
    ''' 40 shows a full bar.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' A ContextMenuStrip opens on right-click only for controls whose ContextMenuStrip property
    ''' refers to it; its SourceControl property then tells which of those controls was clicked.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its Items, SelectedIndex and Text come from a hosted ComboBox, which is reachable through
    ''' the ComboBox property.
    ''' </summary>
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Hiding or disabling a panel applies to every control inside it; a child's Visible reads
    ''' False while its parent is hidden, even when the child's own setting is True.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each column object belongs to at most one DataGridView; adding it to a second grid's Columns
    ''' while it is still in the first raises InvalidOperationException.
    ''' </summary>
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
    ''' <summary>
    ''' Its type is declared in the project's own Drarador namespace rather than in Windows Forms.
    ''' </summary>
    Friend WithEvents CalendarColumn1 As Drarador.CalendarColumn
    Friend WithEvents Column16 As Drarador.CalendarColumn
    ''' <summary>
    ''' When AllowUserToAddRows is True, Rows.Count includes the blank new row at the bottom: a grid
    ''' showing 12 data rows reports 13, and that last row's cells hold Nothing. Test IsNewRow to
    ''' skip it.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value carries the time of day as well as the date, so two pickers set to the same day at
    ''' different moments compare unequal unless both are read through .Value.Date.
    ''' </summary>
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Text on a TextBox is an empty string when blank. Val("") gives 0 and Val("12abc") gives 12,
    ''' because Val stops at the first character that cannot be part of a number.
    ''' </summary>
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripComboBox4 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A change in a check box cell stays uncommitted while the cell is in edit mode. Value read
    ''' straight after a click can still hold the previous state until the cell is left or
    ''' CommitEdit is called.
    ''' </summary>
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' A cell is read as Cells(index) or Cells(column name). The index is the column's place in
    ''' Columns and does not follow DisplayIndex, so dragging a column to a new screen position
    ''' leaves Cells(3) pointing at the same column.
    ''' </summary>
    Friend WithEvents Column54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ButtonX comes from the DevComponents DotNetBar library, so that assembly must be referenced
    ''' for this form to build and load.
    ''' </summary>
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A menu strip only becomes the form's main menu when the form's MainMenuStrip property names
    ''' it; that property governs Alt-key access and menu merging with MDI children.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' The field has the same name as its type. Inside this class the bare name ToolStripMenuItem
    ''' means the field, so the type has to be written qualified, as this declaration does.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column4 is a combo box column, as are Column19, Column17, Column11 and Column18. A cell
    ''' value that matches none of the column's items raises the grid's DataError event instead of
    ''' being shown. The item list has to be in place before values go into those cells.
    ''' </summary>
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' When DisplayMember and ValueMember are set, a combo box cell's Value holds the ValueMember
    ''' value, not the text shown, so reading the cell yields the underlying value rather than the
    ''' displayed entry.
    ''' </summary>
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' In a multi-selection mode, SelectedIndex gives only the first selected entry;
    ''' SelectedIndices and SelectedItems list all of them.
    ''' </summary>
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' An Image loaded with Image.FromFile keeps its file open until the Image is disposed, so that
    ''' file cannot be replaced or deleted while it is shown.
    ''' </summary>
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Components added to this container, such as a ToolTip or ImageList created with it, are
    ''' released when the container is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Shared, so it can be called as Form176.ActivateKeyboardLayout without a form instance.
    ''' SetLastError lets Marshal.GetLastWin32Error read the Windows error code straight after a
    ''' failed call.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="ActivateKeyboardLayout", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
   Public Shared Function ActivateKeyboardLayout(ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
    End Function
    ''' <summary>
    ''' With DropDownStyle set to DropDown, Text can hold typed text that matches no item, leaving
    ''' SelectedIndex at -1; only DropDownList limits Text to the listed items.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    ''' <summary>
    ''' Items holds objects and Text the shown entry. While ReadOnly is False the user can type text
    ''' that is not in Items, and SelectedIndex is then -1.
    ''' </summary>
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents ListBox13 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' One ToolTip serves many controls: SetToolTip stores a separate text for each control, and
    ''' passing Nothing removes the tip for that control.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' All images in an ImageList share one ImageSize, 16 by 16 by default, so a larger picture
    ''' added to it is scaled to that size.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Assigning DataSource selects the first item and raises SelectedIndexChanged and
    ''' SelectedValueChanged, so handlers on these combo boxes can run while the list is still being
    ''' loaded.
    ''' </summary>
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' MaxLength defaults to 32767 characters for a single-line box. Typing stops at that limit,
    ''' but text set from code is not cut to it.
    ''' </summary>
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NULL column from SQL Server arrives as DBNull.Value, not Nothing. CStr or CDec on it
    ''' raises InvalidCastException, so test IsDBNull or the row's IsNull first.
    ''' </summary>
    Dim data_table As DataTable
    ''' <summary>
    ''' A DataView does not copy rows; it reads through to the table it was built on. Row edits and
    ''' RowFilter changes show at once in any control bound to it.
    ''' </summary>
    Dim data_view As DataView
    ''' <summary>
    ''' CommandTimeout defaults to 30 seconds, and a query still running after that fails with
    ''' SqlException; a value of 0 removes the limit.
    ''' </summary>
    Private oCmd As SqlClient.SqlCommand
    ''' <summary>
    ''' oCmd and DBR are single shared slots. While DBR is open, its connection cannot run another
    ''' command unless the connection string enables multiple active result sets. Close the reader
    ''' before that connection is used again.
    ''' </summary>
    Private DBR As SqlClient.SqlDataReader
    ''' <summary>
    ''' Close or Dispose returns the physical connection to the pool rather than ending it. An
    ''' opened connection that is never closed holds one pool slot, out of 100 by default, until it
    ''' is collected.
    ''' </summary>
    Private sql_connection34 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Fill opens the SelectCommand's connection if it is closed and closes it again when done; a
    ''' connection that was already open is left open.
    ''' </summary>
    Private data_adapter45 As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Update sends each added, modified or deleted row through InsertCommand, UpdateCommand or
    ''' DeleteCommand. A changed row whose command is Nothing raises InvalidOperationException
    ''' unless a SqlCommandBuilder attached to the adapter supplies one.
    ''' </summary>
    Private data_adapter37 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter23 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter101 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter100 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter89 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter38 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter36 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter35 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter34 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter33 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter32 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter31 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter30 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter25 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter22 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter21 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter20 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter19 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter18 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter17 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter16 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter15 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter14 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter13 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter12 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter11 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter10 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter9 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter8 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter7 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter6 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter5 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter4 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter3 As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' SqlDataAdapter.Fill adds rows to a table already in the target DataSet; it does not replace
    ''' them when that table has no primary key. Filling the same set twice with a 5-row result
    ''' leaves 10 rows unless the table is cleared first.
    ''' </summary>
    Private data_adapter As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' A row made by NewRow stays detached until Rows.Add. A row already in one table cannot be
    ''' added to another, which raises ArgumentException; ImportRow copies it instead.
    ''' </summary>
    Private data_row45 As DataRow
    Private data_row37 As DataRow
    Private data_row10 As DataRow
    Private data_row101 As DataRow
    Private data_row23 As DataRow
    Private data_row100 As DataRow
    Private data_row89 As DataRow
    Private data_row38 As DataRow
    Private data_row36 As DataRow
    Private data_row35 As DataRow
    Private data_row34 As DataRow
    Private data_row33 As DataRow
    Private data_row32 As DataRow
    Private data_row31 As DataRow
    Private data_row30 As DataRow
    Private data_row25 As DataRow
    Private data_row22 As DataRow
    Private data_row21 As DataRow
    Private data_row20 As DataRow
    Private data_row19 As DataRow
    Private data_row18 As DataRow
    Private data_row17 As DataRow
    Private data_row16 As DataRow
    Private data_row15 As DataRow
    Private data_row14 As DataRow
    Private data_row12 As DataRow
    Private data_row11 As DataRow
    Private data_row13 As DataRow
    Private data_row9 As DataRow
    Private data_row8 As DataRow
    Private data_row7 As DataRow
    Private data_row6 As DataRow
    Private data_row5 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow
    ''' <summary>
    ''' Item(name) matches column names regardless of case, but an unknown name raises
    ''' ArgumentException rather than returning Nothing.
    ''' </summary>
    Private data_row As DataRow
    Private kk45 As Integer
    Private kk37 As Integer
    Private kk23 As Integer
    Private kk101 As Integer
    Private kk100 As Integer
    Private kk89 As Integer
    Private kk38 As Integer
    Private kk36 As Integer
    Private kk35 As Integer
    Private kk34 As Integer
    Private kk33 As Integer
    Private kk32 As Integer
    Private kk30 As Integer
    Private kk25 As Integer
    Private kk22 As Integer
    Private kk21 As Integer
    Private kk20 As Integer
    Private kk19 As Integer
    Private kk18 As Integer
    Private kk17 As Integer
    Private kk16 As Integer
    Private kk15 As Integer
    Private kk14 As Integer
    Private kk13 As Integer
    Private kk12 As Integer
    Private kk11 As Integer
    Private kk10 As Integer
    Private kk5 As Integer
    Private kk4 As Integer
    Private k3 As Integer
    Private rd1 As String
    Private data_adapter24 As System.Data.SqlClient.SqlDataAdapter
    Private data_row24 As DataRow
    Private kk24 As Integer
    ''' <summary>
    ''' SQL text held in a string is parsed as written once it reaches the server. A single quote
    ''' inside joined-in text ends the literal early, so 'it's' splits into 'it' followed by a stray
    ''' s'. Values passed as SqlParameter are not parsed as SQL.
    ''' </summary>
    Dim strSQL24 As String
    Dim last_sel As String
    Dim selp1 As String
    Private str22 As String
    Dim datese As String
    Dim lastID As String
    Dim mtpx As String
    Dim con_sfr As String
    Dim datese4 As String
    Dim tt_time1 As String
    Dim mtgh4 As String
    ''' <summary>
    ''' Math.Round on a Decimal rounds halves to even by default: 2.345 to two places gives 2.34 and
    ''' 2.355 gives 2.36. With MidpointRounding.AwayFromZero the first gives 2.35.
    ''' </summary>
    Dim mjme As Decimal
    Dim mjme111 As Decimal
    Dim mjmer As Decimal
    ''' <summary>
    ''' Converting a fraction to an Integer rounds halves to even: CInt(2.5) is 2 and CInt(3.5) is
    ''' 4. The \ operator divides and drops the remainder instead, so 7 \ 2 is 3 while 7 / 2 is 3.5.
    ''' </summary>
    Dim vat_k As Integer
    Dim strSQL1 As String
    Dim strSQL13 As String
    Private data_adapter2 As System.Data.SqlClient.SqlDataAdapter
    Private data_row2 As DataRow
    Private kk2 As Integer
    Private data_adapter1 As System.Data.SqlClient.SqlDataAdapter
    Dim query1 As String
    ''' <summary>
    ''' One As at the end of a VB.NET Dim list gives every name in it that type, so wd1, wd2 and wd3
    ''' are all String. The same holds for each multi-name line below.
    ''' </summary>
    Dim wd1, wd2, wd3 As String
    Dim bd As Decimal
    Dim bc As Decimal
    Dim balance As Decimal
    Dim cost As Decimal
    Dim mjme1 As Decimal
    Dim mjmer1 As Decimal
    Dim mjmek As Decimal
    Dim v1per1 As Decimal
    Dim da1, kk1, lap1, halh, uu, ron As Integer
    Dim query101, query35, query34, query31, query22 As String
    Dim query21, query20, query19 As String
    Dim query17, query13, query9 As String
    Dim query8, query6, query4, query3 As String
    Dim strSQL45 As String
    Dim strSQL37 As String
    Dim strSQL23 As String
    Dim strSQL20 As String
    Dim strSQL100 As String
    Dim strSQL89 As String
    Dim strSQL38 As String
    Dim strSQL36 As String
    Dim strSQL32 As String
    Dim strSQL30 As String
    Dim strSQL25 As String
    Dim strSQL19 As String
    Dim strSQL18 As String
    Dim strSQL17 As String
    Dim strsql16 As String
    Dim strsql15 As String
    Dim strsql14 As String
    Dim strsql11 As String
    Dim strSQL10 As String
    Dim strSQL, strSQL2, strSQL5 As String
    Dim da9, da8, da6, da3 As Integer
    ''' <summary>
    ''' i, ii and it are form fields, not locals. A For loop that counts with one of them shares it
    ''' with every other method of this form. If the loop body calls a method that also loops on i,
    ''' the outer loop resumes from wherever the inner one stopped.
    ''' </summary>
    Dim a_in, a_out, i, ii, it As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. VB's = "" comparison and Len treat
    ''' Nothing as empty, but .Trim or .Length on it throws NullReferenceException.
    ''' </summary>
    Dim name1, name2, name3, name4, mc, tre As String
    Dim k_name1, k_name2 As String
    Dim now_orderz As String
    Dim br11 As String
    Dim name25 As String
    Dim name26 As String
    Dim name27 As String
    Dim name28 As String
    Dim name29 As String
    Dim name30 As String
    Dim wast1 As Decimal
    Dim wast2 As Decimal
    Dim efrad As Decimal
    Dim tot1 As Decimal
    Dim da34 As Integer
    Dim k, k2, car, h, da, unt, j, r, f, z, y, ch, nu As Integer
    Dim xx1, xxxl As Integer
    Dim acount_exist, na, new_number, dsd1, first, level, level1, msg1 As Integer
    Dim des, sto, wayp, matnamex, discou As String
    ''' <summary>
    ''' Dates kept as text are read back through the current culture by CDate, so the same
    ''' day-and-month string can become two different dates on machines set to different regions. A
    ''' yyyy-MM-dd form is read the same way everywhere.
    ''' </summary>
    Dim date_ss As String
    Dim old_name As String
    Dim gm_center, gm_discount, gm_tran As String
    Dim dates As String
    '*****global variable for voice*****
    Dim ch1, gr As Integer
    Dim amok, amok1 As Integer
    Dim rtty As Integer
    Dim rtty8 As Integer
    Dim rtty9 As Integer

    Dim ado, dao, rw, rw111 As Integer
    Dim dis As Decimal
    Dim ddd, dd1, dd2, dd, TEXTLIST, dname As String
    Dim lan As String
    Dim fath_farac As String
    Dim fath_name As String
    Dim Form_Load176, eei, dmad_teb As Integer
    Dim now_row As Integer
    Dim rt As String
    Dim pmony2, pmony1 As String
    Dim strsql12 As String
    Dim namem, rtd As String
    Dim namedd As String
    Dim declL, declL1, declL2, declL3 As String
    Dim zz, zzz, zz1, zz2, zz3 As String
    Dim naks, mmsg, kk31, ki, nateja, va, out, ee As Integer
    Dim out_end, eet, mad_teb, ie As Integer
    Dim n As Integer
    Dim l As Integer
    Dim XV As Integer
    Dim xx As Integer
    Dim lin As Integer
    Dim iw, ia, ib As Integer
    Dim cr1, x, ff, yn, xn, ty, bt, kk, mow_data1_row As Integer
    Dim dotext As Integer
    ''' <summary>
    ''' Decimal keeps sums exact in base ten: 0.1 + 0.2 gives 0.3, where Double gives
    ''' 0.30000000000000004. Division still rounds, so 10 / 3 stops at 28 significant digits rather
    ''' than being an exact third.
    ''' </summary>
    Dim bi, bbi, bib, bbii, prof, c, d, g_price, total, total1, total3 As Decimal
    ''' <summary>
    ''' Decimal reaches about 7.9 × 10^28. A sum or product beyond that raises OverflowException
    ''' instead of losing digits.
    ''' </summary>
    Dim tot, has, too, trans, hast, maj, toot, hasper As Decimal
    Dim matex, matex1, emte, do_what, m_count, da_v, add_update, come, action, now_number_bill As Integer
    Dim first_update, pay_ment, scub_exist, pay_push, nn, w As Integer
    Dim old_d, date_chek, date_chek1 As String
    Dim name17, name18 As String
    Dim bbdate As String
    Dim name34 As String
    Dim fff1, fff2 As String
    Dim bo1, msth As Decimal
    Dim pric_c, pric_e, dd15, dd10 As String
    Dim pric_d As Decimal
    Dim per_c As Decimal
    Dim ul, ll, amo3, amo4 As Decimal
    Dim qq As Decimal
    Dim d_price As Decimal
    Dim i2 As Integer
    Dim rj As Integer
    Dim haskind As Integer
    Dim n22, n23, nklf As String
    Dim dateh As String
    Dim Pvat As String
    ''' <summary>
    ''' A ListViewItem can sit in only one ListView at a time; adding it to a second list without
    ''' removing it from the first raises ArgumentException. Clone gives a copy that can be added.
    ''' </summary>
    Dim item As ListViewItem
    Dim mtt1, mtt2, mtt3, mtt4, mtt5, mtt6, mtt7, mtt8, mtt9 As String
    '*****global variable for Stock*****
    Dim box1, scub, box3 As String
    Dim decl As String
    Dim paypay As String
    Dim m_count1 As String
    Dim ACC_VAT As String
    Dim m_count11 As String
    Dim m_count2 As String
    Dim m_count3 As String
    Dim nm As String
    Dim m_count4 As String
    Dim mmed As Decimal
    ''' <summary>
    ''' Decimal products keep every digit of scale: 19.99 * 0.15 gives 2.9985, so an amount meant to
    ''' show two places needs an explicit round or format.
    ''' </summary>
    Dim per, aamount, per1, net, tran, desc, gpro As Decimal
    Dim net1 As Decimal
    Dim pre_invoce As Decimal
    Dim qn As Integer
    Dim q As Integer
    Dim qqq As Integer
    ''' <summary>
    ''' aout is Int16, so it holds only -32768 to 32767. Assigning 40000 to it raises an
    ''' OverflowException while integer overflow checks are on, as they are by default in VB; it
    ''' does not wrap.
    ''' </summary>
    Dim aout As Int16
    Dim da7 As Integer
    Dim query7 As String
    Dim matname As String
    Dim mtg As String
    Dim datese22 As String
    ''' <summary>
    ''' Each connection carries at most one open data reader unless multiple active result sets are
    ''' enabled. Separate connection objects do not share that limit, but each one needs its own
    ''' Close.
    ''' </summary>
    Private sql_connection6 As System.Data.SqlClient.SqlConnection
    Private sql_connection7 As System.Data.SqlClient.SqlConnection
    Dim a1, a2, has_jlsa, ajmal As Decimal
    Dim prii1, defaa As Decimal
    Dim per_ss As Decimal
    Dim d_price_i1 As Decimal
    Dim d_price_i As Decimal
    Dim msg2 As Integer
    Dim coust_p, coos2 As String
    ''' <summary>
    ''' This initializer runs when the form instance is created, so mtgg holds the text "-1" from
    ''' the start, unlike the other String fields. It is text, not a number: comparing it with -1
    ''' relies on VB converting one side.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Public, so code outside this form can set cli, i_name and i_kode directly. The form is not
    ''' their only writer, and each must hold its value before the form's own code reads it.
    ''' </summary>
    Public cli As Integer
    Public i_name As String
    Public i_kode As String
    Dim m400, h400, tt_time As String
    Dim mtw As Integer
    Dim basee As Integer
    Dim n_0, n_1 As String
    Dim pio As Integer
    Dim cr12 As Integer
    Dim drd As Integer
    Dim doun As Integer
    Dim defaa1 As Integer
    Dim clos1, depk As Integer
    Dim acc11 As String
    Dim box222 As String
    Dim dt2 As String
    Dim temp1 As String
    Dim save11 As Integer
    Dim dkyf As Integer
    Dim serch_name1 As String
    Dim from_row, to_row, row_voice As Integer
    Dim new_page As Boolean
    Dim r1_n2 As String
    Dim r1_n1 As String
    Dim l_u_nm1 As String
    Dim d_t As Integer
    Dim datese_ne, KIND_R, KIND_A, KIND_E, KIND_BA, KIND_BE As String
    ''' <summary>
    ''' per_bank is a String here, while per_bank1 further down is a Decimal. Arithmetic on per_bank
    ''' needs a conversion, and CDec or Decimal.Parse throws when the text is not a number, empty
    ''' text included.
    ''' </summary>
    Dim PRICE_A, PRICE_E, per_bank, ar_card, en_card, card_acc As String
    Dim per_acc, tper_acc, tcard_acc As String
    Dim now_date_exp As String
    Dim pr_un1 As Decimal
    Dim unit_2 As Decimal
    Dim d_mklfa, C_mklfa As String
    Dim sa12 As Decimal
    Dim dr12 As Integer
    Dim raes As Integer
    Dim txt_62 As String
    Dim Delivery_inv As String
    Dim mmma As Decimal
    Dim mmmaQ As Decimal
    Dim datese_vat As String
    ''' <summary>
    ''' Public like cli above, so other code can assign it too.
    ''' </summary>
    Public Lode_inv As String
    Dim ar_card1, en_card1, card_acc1, per_acc1, bank1_acc As String
    Dim bank1_Commission As String
    Dim per_bank1, Top_acc1 As Decimal
    ''' <summary>
    ''' On Windows, Environment.NewLine and vbCrLf are two characters, carriage return then line
    ''' feed, so trimming a single trailing character leaves a stray carriage return.
    ''' </summary>
    Dim nline As String 'New line character
    Dim qr001, qr002, qr003, qr004, qr005, qr006, qr007, qr008, qr009, qr010 As String
    ' Specifies the number of digits to display.
    Dim Print_b As Integer
    Dim unit_X As Decimal

End Class
