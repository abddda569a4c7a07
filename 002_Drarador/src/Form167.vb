' Declares the controls of a Windows Forms form and a large set of form-level fields that its
' event handlers share: SQL Server connections, commands, data adapters, readers, data rows, SQL
' text, counters and Decimal amounts. Each of these is a field and not a local, so a value set in
' one handler is still there when another handler runs. The order in which handlers run therefore
' decides what each one sees. Controls declared WithEvents can have their events bound with
' Handles clauses. A Shared wrapper passes a keyboard layout handle and flags to the user32
' ActivateKeyboardLayout function and returns its result as a Long.
Imports Drarador.JbsaPrintDataGridView
Imports System.IO.Ports
Imports System.Resources
Imports zxing
Imports zxing.Common
Imports zxing.QrCode
Imports com.google.zxing
Imports System.IO.File
Imports System.Drawing.Color
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.Data.OleDb
Imports System.Management


Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-created components, so disposing this container disposes them too.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches the handlers bound by Handles from
    ''' the old object and attaches them to the new one, and setting the field to Nothing removes
    ''' them. The handlers follow the field, not the control instance.
    ''' </summary>
    Friend WithEvents ToolStripComboBox1 As ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As ToolStripMenuItem
    ''' <summary>
    ''' With the default DropDown style the user can type text that matches no item. SelectedIndex
    ''' is then -1 and only Text holds the typed value, so code reading SelectedItem must handle
    ''' Nothing.
    ''' </summary>
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents CalendarColumn1 As CalendarColumn
    Friend WithEvents Column16 As CalendarColumn
    ''' <summary>
    ''' When AllowUserToAddRows is True, Rows.Count includes the empty new row at the end. With
    ''' three data rows, Count is 4 and the last data row has index 2, so loops over Rows must skip
    ''' the row whose IsNewRow is True, since its cell values are normally Nothing.
    ''' </summary>
    Friend WithEvents DataGridView1 As DataGridView
    ''' <summary>
    ''' Windows.Forms.ListBox here and plain ListBox elsewhere name the same type, because the
    ''' shorter partly qualified form resolves through the imported System namespace. The two
    ''' spellings can be mixed.
    ''' </summary>
    Friend WithEvents ListBox2 As Windows.Forms.ListBox
    ''' <summary>
    ''' Assigning Text from code raises TextChanged just as typing does, so a handler on that event
    ''' also runs while the form fills the box, not only on user input.
    ''' </summary>
    Friend WithEvents TextBox7 As Windows.Forms.TextBox
    Friend WithEvents Label27 As Windows.Forms.Label
    Friend WithEvents TextBox6 As Windows.Forms.TextBox
    Friend WithEvents Label22 As Windows.Forms.Label
    Friend WithEvents Label20 As Windows.Forms.Label
    Friend WithEvents Label19 As Windows.Forms.Label
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents TextBox2 As Windows.Forms.TextBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents TextBox8 As Windows.Forms.TextBox
    Friend WithEvents Label30 As Windows.Forms.Label
    Friend WithEvents ComboBox2 As Windows.Forms.ComboBox
    Friend WithEvents ListBox4 As Windows.Forms.ListBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label45 As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label48 As Windows.Forms.Label
    Friend WithEvents Label49 As Windows.Forms.Label
    ''' <summary>
    ''' Items can hold any objects and the control shows their ToString text. SelectedIndex is -1
    ''' until an entry is chosen.
    ''' </summary>
    Friend WithEvents DomainUpDown1 As Windows.Forms.DomainUpDown
    Friend WithEvents Label207 As Windows.Forms.Label
    Friend WithEvents ListBox13 As Windows.Forms.ListBox
    Friend WithEvents TextBox3 As Windows.Forms.TextBox
    Friend WithEvents TextBox5 As Windows.Forms.TextBox
    ''' <summary>
    ''' Value carries the time of day as well as the date even when only the date is shown, so
    ''' comparisons or SQL parameters meant to match whole days need Value.Date.
    ''' </summary>
    Friend WithEvents DateTimePicker2 As Windows.Forms.DateTimePicker
    Friend WithEvents Button4 As Windows.Forms.Button
    ''' <summary>
    ''' A menu item raises Click only while it is Enabled. A disabled item still shows in the menu,
    ''' but its handler does not run.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem19 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As Windows.Forms.ToolStripSeparator
    Friend WithEvents Button5 As Windows.Forms.Button

    Friend WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem21 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As ToolStripMenuItem
    ''' <summary>
    ''' Controls placed on a panel are its children. Hiding or disabling the panel hides or disables
    ''' all of them, and their Location is measured from the panel's corner, not the form's.
    ''' </summary>
    Friend WithEvents Panel3 As Panel
    Friend WithEvents DataGridViewTextBoxColumn42 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label43 As Label
    ''' <summary>
    ''' A check box cell's new value is not committed while the cell is still in edit mode, so
    ''' CellValueChanged does not fire on the click itself. Calling CommitEdit from
    ''' CurrentCellDirtyStateChanged makes the tick take effect at once.
    ''' </summary>
    Friend WithEvents Column53 As DataGridViewCheckBoxColumn
    ''' <summary>
    ''' A cell can be reached by column Name or by column Index. Index follows the column's position
    ''' in the Columns collection, so inserting a column ahead of it shifts every later index.
    ''' DisplayIndex changes when the user drags columns and leaves Index alone.
    ''' </summary>
    Friend WithEvents Column54 As DataGridViewTextBoxColumn
    Friend WithEvents Column30 As DataGridViewTextBoxColumn
    Friend WithEvents Column50 As DataGridViewTextBoxColumn
    Friend WithEvents Column51 As DataGridViewTextBoxColumn
    Friend WithEvents Column52 As DataGridViewTextBoxColumn
    Friend WithEvents Column31 As DataGridViewTextBoxColumn
    Friend WithEvents Column33 As DataGridViewTextBoxColumn
    Friend WithEvents Column34 As DataGridViewTextBoxColumn
    Friend WithEvents Column35 As DataGridViewTextBoxColumn
    Friend WithEvents Column36 As DataGridViewTextBoxColumn
    Friend WithEvents Column37 As DataGridViewTextBoxColumn
    Friend WithEvents Column38 As DataGridViewTextBoxColumn
    Friend WithEvents Column39 As DataGridViewTextBoxColumn
    Friend WithEvents Column40 As DataGridViewTextBoxColumn
    Friend WithEvents Column41 As DataGridViewTextBoxColumn
    Friend WithEvents Column42 As DataGridViewTextBoxColumn
    Friend WithEvents Column45 As DataGridViewTextBoxColumn
    Friend WithEvents Column46 As DataGridViewTextBoxColumn
    Friend WithEvents Column47 As DataGridViewTextBoxColumn
    Friend WithEvents Column48 As DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton10 As ToolStripButton
    Friend WithEvents ToolStripMenuItem30 As ToolStripMenuItem
    Friend WithEvents Label25 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Panel4 As Panel
    ''' <summary>
    ''' SubItems(0) is the item's own Text, so the second column is SubItems(1).
    ''' </summary>
    Friend WithEvents ListView1 As ListView
    ''' <summary>
    ''' In Details view, setting a header's Width at run time to -1 sizes the column to its longest
    ''' item, and -2 sizes it to fit the header text. Either only works once the items are in place.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    ''' <summary>
    ''' Setting Image to a new picture does not dispose the one it replaces. Code that loads images
    ''' repeatedly, for example with Image.FromFile, has to dispose the old Image itself, or its
    ''' memory and file lock stay held until garbage collection.
    ''' </summary>
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents TextBox40 As TextBox
    Friend WithEvents TextBox28 As TextBox
    ''' <summary>
    ''' Setting SelectedIndex, SelectedItem or DataSource from code also raises
    ''' SelectedIndexChanged, so a handler can run while the list is still being filled. A guard
    ''' flag, or detaching the handler during loading, keeps it from acting on a half-loaded list.
    ''' </summary>
    Friend WithEvents ComboBox21 As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents DataGridViewTextBoxColumn43 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As DataGridViewTextBoxColumn
    Friend WithEvents Label106 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Button16 As Button
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing when no line is selected. Check for that
    ''' before indexing with either.
    ''' </summary>
    Friend WithEvents ListBox1 As ListBox
    ''' <summary>
    ''' Radio buttons that share a parent container form one group in which only one can be checked.
    ''' Checking one raises CheckedChanged twice, once for the button turned off and once for the
    ''' button turned on, so a handler must test Checked before acting.
    ''' </summary>
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents Button14 As Button
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GalleryContainer1 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents Label7 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents PictureBox9 As PictureBox
    ''' <summary>
    ''' Adding many items one at a time repaints the list after each one. Wrapping the additions in
    ''' BeginUpdate and EndUpdate defers drawing until the end, and EndUpdate must still be reached
    ''' if an exception occurs.
    ''' </summary>
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents Column25 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo box cell whose value is not among the column's items raises the grid's DataError
    ''' event. When no handler is attached, the grid shows its default error dialog. Every value
    ''' loaded into this column must therefore also be in its item list.
    ''' </summary>
    Friend WithEvents Column21 As DataGridViewComboBoxColumn
    Friend WithEvents Column22 As DataGridViewTextBoxColumn
    Friend WithEvents Column23 As DataGridViewTextBoxColumn
    Friend WithEvents Column57 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The item-list rule noted on Column21 applies equally to this combo box column and to
    ''' Column19, Column11 and Column18: a cell value absent from Items raises DataError.
    ''' </summary>
    Friend WithEvents Column4 As DataGridViewComboBoxColumn
    Friend WithEvents Column19 As DataGridViewComboBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column29 As DataGridViewTextBoxColumn
    Friend WithEvents Column43 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column44 As DataGridViewTextBoxColumn
    Friend WithEvents Column49 As DataGridViewTextBoxColumn
    Friend WithEvents Column55 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewComboBoxColumn
    Friend WithEvents Column18 As DataGridViewComboBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column20 As DataGridViewTextBoxColumn
    Friend WithEvents Column24 As DataGridViewTextBoxColumn
    Friend WithEvents Column26 As DataGridViewTextBoxColumn
    Friend WithEvents Column27 As DataGridViewTextBoxColumn
    Friend WithEvents Column28 As DataGridViewTextBoxColumn
    Friend WithEvents Column60 As DataGridViewTextBoxColumn
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents RadioButton9 As RadioButton
    ''' <summary>
    ''' Items keeps the objects added and shows each one's ToString text. An object whose ToString
    ''' is not overridden is therefore displayed as its type name.
    ''' </summary>
    Friend WithEvents ListBox7 As ListBox
    Friend WithEvents ListBox6 As ListBox
    Friend WithEvents ListBox5 As ListBox
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents PictureBox8 As PictureBox
    ''' <summary>
    ''' Headers and subitems are counted separately. Reading SubItems(n) beyond the number of
    ''' subitems an item actually has throws ArgumentOutOfRangeException, even when the list has
    ''' that many column headers.
    ''' </summary>
    Friend WithEvents ListView7 As ListView
    Friend WithEvents ColumnHeader34 As ColumnHeader
    Friend WithEvents ColumnHeader36 As ColumnHeader
    Friend WithEvents ColumnHeader37 As ColumnHeader
    Friend WithEvents ColumnHeader38 As ColumnHeader
    Friend WithEvents ColumnHeader39 As ColumnHeader
    Friend WithEvents ColumnHeader40 As ColumnHeader
    Friend WithEvents ColumnHeader41 As ColumnHeader
    Friend WithEvents TabControl2 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents ListBox8 As ListBox
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents RadioButton11 As RadioButton
    Friend WithEvents RadioButton12 As RadioButton
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem5 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel8 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem8 As DevComponents.DotNetBar.TabItem
    ''' <summary>
    ''' One ToolTip component serves every control on the form. Each control's text is set with
    ''' SetToolTip, and a later call for the same control replaces it.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' Images are scaled to the list's ImageSize when added, and controls that use the list refer
    ''' to them by index or key. Removing an image shifts the index of every later one.
    ''' </summary>
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label120 As Label

    ''' <summary>
    ''' Fields declared with Dim at class level are Private, the same as those declared Private
    ''' below. A DataView filters and sorts the rows of its table without copying them, so edits
    ''' made through the view change the table.
    ''' </summary>
    Dim data_table As DataTable
    Dim data_view As DataView
    ''' <summary>
    ''' Unlike SqlDataAdapter.Fill, ExecuteReader, ExecuteScalar and ExecuteNonQuery do not open the
    ''' connection themselves. They throw InvalidOperationException if the command's Connection is
    ''' closed.
    ''' </summary>
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' A SqlDataReader keeps its connection busy until the reader is closed. Running another
    ''' command on the same connection while it is open throws InvalidOperationException, unless the
    ''' connection string enables MultipleActiveResultSets. Close the reader in a Finally block so
    ''' an exception during reading does not leave the connection locked.
    ''' </summary>
    Dim DBR As SqlDataReader
    ''' <summary>
    ''' This connection is a field shared by several methods. SqlConnection is not thread-safe.
    ''' Close returns the underlying connection to the pool rather than ending it, so closing after
    ''' each use is cheap, and it avoids holding a connection open across events.
    ''' </summary>
    Dim sql_connection34 As SqlConnection
    ''' <summary>
    ''' SQL text kept in a field holds its last value between calls. A method that builds onto one
    ''' of these strings with &amp;= without first resetting it appends to whatever the previous
    ''' call left.
    ''' </summary>
    Dim strSQL46 As String
    Dim strSQL45 As String
    Dim strSQL40 As String
    Dim strSQL37 As String
    Dim strSQL23 As String
    Dim strSQL20 As String
    Dim strSQL100 As String
    Dim strSQL89 As String
    Dim strSQL36 As String
    Dim strSQL35 As String
    Dim strSQL34 As String
    Dim strSQL32 As String
    Dim strSQL30 As String
    Dim data_adapter24 As String
    Dim strSQL19 As String
    Dim strSQL18 As String
    Dim strSQL17 As String
    Dim strsql16 As String
    Dim strsql15 As String
    Dim strsql14 As String
    Dim strsql11 As String
    Dim strSQL10 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    Dim strSQL As String
    ''' <summary>
    ''' Fill appends rows to a DataTable that already holds rows instead of replacing them. Unless
    ''' the table has a primary key, refilling without calling Clear first doubles the rows: 5 rows
    ''' filled twice give 10.
    ''' </summary>
    Dim data_adapter46 As SqlDataAdapter
    Dim data_adapter45 As SqlDataAdapter
    Dim data_adapter40 As SqlDataAdapter
    Dim data_adapter37 As SqlDataAdapter
    Dim data_adapter23 As SqlDataAdapter
    Dim data_adapter101 As SqlDataAdapter
    Dim data_adapter100 As SqlDataAdapter
    Dim data_adapter89 As SqlDataAdapter
    Dim data_adapter36 As SqlDataAdapter
    Dim data_adapter35 As SqlDataAdapter
    Dim data_adapter34 As SqlDataAdapter
    Dim data_adapter33 As SqlDataAdapter
    Dim data_adapter32 As SqlDataAdapter
    Dim data_adapter31 As SqlDataAdapter
    Dim data_adapter30 As SqlDataAdapter
    Dim data_adapter22 As SqlDataAdapter
    Dim data_adapter21 As SqlDataAdapter
    Dim data_adapter20 As SqlDataAdapter
    Dim data_adapter19 As SqlDataAdapter
    Dim data_adapter18 As SqlDataAdapter
    Dim data_adapter17 As SqlDataAdapter
    Dim data_adapter16 As SqlDataAdapter
    Dim data_adapter15 As SqlDataAdapter
    Dim data_adapter14 As SqlDataAdapter
    Dim data_adapter13 As SqlDataAdapter
    Dim data_adapter12 As SqlDataAdapter
    Dim data_adapter11 As SqlDataAdapter
    Dim data_adapter10 As SqlDataAdapter
    Dim data_adapter9 As SqlDataAdapter
    Dim data_adapter8 As SqlDataAdapter
    Dim data_adapter7 As SqlDataAdapter
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    ''' <summary>
    ''' SqlDataAdapter.Fill opens a closed connection itself and closes it again afterwards, but it
    ''' leaves an already open connection open. Code that opens the connection by hand therefore
    ''' also has to close it.
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    ''' <summary>
    ''' A SQL NULL column reads back as DBNull.Value, not Nothing or zero, and CDec or CStr on it
    ''' throws InvalidCastException. Check IsDBNull or the row's IsNull before converting an amount.
    ''' </summary>
    Dim data_row46 As DataRow
    ''' <summary>
    ''' A DataRow field keeps pointing at the row it was given. Refilling or clearing the table does
    ''' not move it to the new data, so it must be fetched again after each Fill.
    ''' </summary>
    Dim data_row45 As DataRow
    Dim data_row40 As DataRow
    Dim data_row37 As DataRow
    Dim data_row10 As DataRow
    Dim data_row101 As DataRow
    Dim data_row23 As DataRow
    Dim data_row100 As DataRow
    Dim data_row89 As DataRow
    Dim data_row36 As DataRow
    Dim data_row35 As DataRow
    Dim data_row34 As DataRow
    Dim data_row33 As DataRow
    Dim data_row32 As DataRow
    Dim data_row31 As DataRow
    Dim data_row30 As DataRow
    Dim data_row24 As DataRow
    Dim data_row22 As DataRow
    Dim data_row21 As DataRow
    Dim data_row20 As DataRow
    Dim data_row19 As DataRow
    Dim data_row18 As DataRow
    Dim data_row17 As DataRow
    Dim data_row16 As DataRow
    Dim data_row15 As DataRow
    Dim data_row14 As DataRow
    Dim data_row12 As DataRow
    Dim data_row11 As DataRow
    Dim data_row13 As DataRow
    Dim data_row9 As DataRow
    Dim data_row8 As DataRow
    Dim data_row7 As DataRow
    Dim data_row6 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim data_row As DataRow
    ''' <summary>
    ''' Integer fields start at 0. By default VB checks integer arithmetic for overflow, so adding 1
    ''' to 2147483647 throws OverflowException instead of wrapping to a negative value.
    ''' </summary>
    Dim kk46 As Integer
    Dim kk45 As Integer
    Dim kk40 As Integer
    Dim kk37 As Integer
    Dim kk23 As Integer
    Dim kk101 As Integer
    Dim kk100 As Integer
    Dim kk89 As Integer
    Dim kk36 As Integer
    Dim kk35 As Integer
    Dim kk34 As Integer
    Dim kk33 As Integer
    Dim kk32 As Integer
    Dim kk30 As Integer
    Dim kk24 As Integer
    Dim kk22 As Integer
    Dim kk21 As Integer
    Dim kk20 As Integer
    Dim kk19 As Integer
    Dim kk18 As Integer
    Dim kk17 As Integer
    Dim kk16 As Integer
    Dim kk15 As Integer
    Dim kk14 As Integer
    Dim kk13 As Integer
    Dim kk12 As Integer
    Dim kk11 As Integer
    Dim kk10 As Integer
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim k3 As Integer
    ''' <summary>
    ''' Amounts are held as Decimal so that values such as 0.1 stay exact: 0.1 + 0.2 is exactly 0.3
    ''' in Decimal but 0.30000000000000004 in Double. In VB any arithmetic with a Double operand
    ''' makes the result Double. Literals mixed into these sums therefore need the D suffix, as in
    ''' 0.15D, to keep that exactness.
    ''' </summary>
    Dim bd As Decimal
    Dim bc As Decimal
    ''' <summary>
    ''' Math.Round on a Decimal rounds halves to the nearest even digit unless
    ''' MidpointRounding.AwayFromZero is passed. Math.Round(2.5D) is 2, Math.Round(3.5D) is 4, and
    ''' Math.Round(1.005D, 2) is 1.00.
    ''' </summary>
    Dim balance As Decimal
    Dim cost As Decimal
    Dim mjme1 As Decimal
    Dim mjmer1 As Decimal
    Dim mjmek As Decimal
    Dim v1per1 As Decimal
    Dim mjme111 As Decimal
    ''' <summary>
    ''' String fields start as Nothing. VB's = operator and Len treat Nothing as an empty string,
    ''' but calling a method on such a field, such as Trim or Substring, throws
    ''' NullReferenceException until something is assigned.
    ''' </summary>
    Dim Top_acc1 As String
    Dim Top_acc2 As String
    Dim Top_acc3 As String
    Dim per_acc1 As String
    Dim per_acc2 As String
    Dim per_acc3 As String
    Dim rd1 As String
    Dim bas30_1 As Integer
    Dim strSQL24 As String
    Dim last_sel As String
    Dim selp167 As String
    Dim str22 As String
    ''' <summary>
    ''' Dates held as String compare as text, character by character. Text order matches date order
    ''' only when the year comes first and every part has a fixed width, so a day-first string puts
    ''' every day 01 ahead of every day 02 regardless of year.
    ''' </summary>
    Dim datese As String
    Dim lastID As String
    Dim mtpx As String
    Dim con_sfr As String
    Dim datese4 As String
    Dim tt_time1 As String
    Dim mtgh4 As String
    Dim mjme As Decimal
    Dim mjmer As Decimal
    Dim strSQL13 As String
    Dim query1 As String
    Dim wd1 As String
    Dim wd2 As String
    Dim wd3 As String
    ''' <summary>
    ''' CDec and CDbl read a string using the current culture's decimal separator, so the same text
    ''' can convert differently on another machine. Val always reads a period as the separator and
    ''' stops at the first character it cannot use, so Val("12abc") is 12.
    ''' </summary>
    Dim Pvat As String
    Dim da1 As Integer
    Dim lap1 As Integer
    Dim halh As Integer
    Dim uu As Integer
    Dim ron As Integer
    Dim query101 As String
    Dim query35 As String
    Dim query34 As String
    Dim query31 As String
    Dim query22 As String
    Dim query21 As String
    Dim query20 As String
    Dim query19 As String
    Dim query17 As String
    Dim query13 As String
    Dim query9 As String
    Dim query8 As String
    Dim query6 As String
    Dim query4 As String
    Dim query3 As String
    Dim da9 As Integer
    Dim da8 As Integer
    Dim da6 As Integer
    Dim da3 As Integer
    Dim a_in As Integer
    Dim a_out As Integer
    ''' <summary>
    ''' This is a field rather than a local. Any method that uses it as a loop counter shares the
    ''' value with every other method that does, including event handlers raised in the middle of
    ''' the loop.
    ''' </summary>
    Dim i As Integer
    Dim ii As Integer
    Dim it As Integer
    Dim name1 As String
    Dim name2 As String
    Dim name3 As String
    Dim name4 As String
    Dim mc As String
    Dim tre As String
    Dim k_name1 As String
    Dim k_name2 As String
    Dim now_orderz As String
    Private m_FormId As String
    Private m_ConnectString As String
    ''' <summary>
    ''' If these clause strings are joined into one statement, SQL requires the order FROM, then any
    ''' JOIN, then WHERE, GROUP BY and ORDER BY. Each piece also needs a separating space where it
    ''' meets the next.
    ''' </summary>
    Private m_FromClause As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String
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
    Dim k As Integer
    Dim k2 As Integer
    Dim car As Integer
    Dim h As Integer
    Dim da As Integer
    Dim unt As Integer
    Dim j As Integer
    Dim r As Integer
    Dim f As Integer
    Dim z As Integer
    Dim y As Integer
    Dim ch As Integer
    Dim nu As Integer
    Dim xx1 As Integer
    Dim xxxl As Integer
    Dim acount_exist As Integer
    Dim na As Integer
    Dim new_number As Integer
    Dim dsd1 As Integer
    Dim first As Integer
    Dim level As Integer
    Dim level1 As Integer
    Dim msg1 As Integer
    Dim des As String
    Dim sto As String
    Dim wayp As String
    Dim matnamex As String
    Dim discou As String
    Dim date_ss As String
    Dim old_name As String
    Dim gm_center As String
    Dim gm_discount As String
    Dim gm_tran As String
    Dim dates As String
    ''' <summary>
    ''' Decimal division keeps 28 to 29 significant digits, so 10D / 3D gives
    ''' 3.3333333333333333333333333333, and three of those add up to 9.9999999999999999999999999999,
    ''' not 10. Splitting an amount and adding the parts back can therefore miss the whole in the
    ''' last digit. Rounding each part to the currency's places and putting the remainder on one
    ''' part keeps the total exact.
    ''' </summary>
    Dim pric_d As Decimal
    Dim per_c As Decimal
    Dim ul As Decimal
    Dim ll As Decimal
    Dim amo3 As Decimal
    Dim amo4 As Decimal
    Dim qq As Decimal
    Dim d_price As Decimal
    Dim d_price_i As Decimal
    Dim d_price_i1 As Decimal
    Dim d_price_A As Decimal
    Dim bbb103 As String
    Dim qqq103 As String
    Dim datese_vat As String
    Dim unit_X As Decimal
    Dim ddd As String
    Dim dd1 As String
    Dim dd2 As String
    Dim dd As String
    Dim TEXTLIST As String
    Dim dname As String
    Dim lan As String
    Dim fath_farac As String
    Dim fath_name As String
    Dim eei As Integer
    Dim dmad_teb As Integer
    Dim now_row As Integer
    Dim rt As String
    Dim pmony2 As String
    Dim pmony1 As String
    Dim strsql12 As String
    Dim namem As String
    Dim rtd As String
    Dim namedd As String
    Dim declL As String
    Dim declL1 As String
    Dim declL2 As String
    Dim declL3 As String
    Dim zz As String
    Dim zzz As String
    Dim zz1 As String
    Dim zz2 As String
    Dim zz3 As String
    Dim naks As Integer
    Dim mmsg As Integer
    Dim kk31 As Integer
    Dim ki As Integer
    Dim nateja As Integer
    Dim va As Integer
    Dim out As Integer
    Dim ee As Integer
    Dim out_end As Integer
    Dim eet As Integer
    Dim mad_teb As Integer
    Dim ie As Integer
    Dim n As Integer
    Dim l As Integer
    Dim XV As Integer
    Dim iw As Integer
    Dim ia As Integer
    Dim ib As Integer
    Dim cr1 As Integer
    Dim x As Integer
    Dim ff As Integer
    Dim yn As Integer
    Dim xn As Integer
    Dim ty As Integer
    Dim bt As Integer
    Dim kk As Integer
    Dim mow_data1_row As Integer
    Dim dotext As Integer
    Dim bi As Decimal
    Dim bbi As Decimal
    Dim bib As Decimal
    Dim bbii As Decimal
    Dim prof As Decimal
    Dim c As Decimal
    Dim d As Decimal
    Dim g_price As Decimal
    Dim total As Decimal
    Dim total1 As Decimal
    Dim total3 As Decimal
    Dim tot As Decimal
    Dim has As Decimal
    Dim too As Decimal
    Dim trans As Decimal
    Dim hast As Decimal
    Dim maj As Decimal
    Dim toot As Decimal
    Dim hasper As Decimal
    Dim matex As Integer
    Dim matex1 As Integer
    Dim emte As Integer
    Dim do_what As Integer
    Dim m_count As Integer
    Dim da_v As Integer
    Dim add_update As Integer
    Dim come As Integer
    Dim action As Integer
    Dim now_number_bill As Integer
    Dim first_update As Integer
    Dim pay_ment As Integer
    Dim scub_exist As Integer
    Dim pay_push As Integer
    Dim nn As Integer
    Dim w As Integer
    Dim old_d As String
    Dim date_chek As String
    Dim date_chek1 As String
    Dim name17 As String
    Dim name18 As String
    Dim bbdate As String
    Dim name34 As String
    Dim fff1 As String
    Dim fff2 As String
    Dim bo1 As Decimal
    Dim msth As Decimal
    Dim pric_c As String
    Dim pric_e As String
    Dim dd15 As String
    Dim dd10 As String
    Dim i2 As Integer
    Dim rj As Integer
    Dim haskind As Integer
    Dim n22 As String
    Dim n23 As String
    Dim nklf As String
    Dim dateh As String
    ''' <summary>
    ''' A ListViewItem can belong to only one ListView at a time. Adding the same instance again, to
    ''' this list or another, throws ArgumentException, so each added row needs a new item.
    ''' </summary>
    Dim item As ListViewItem
    Dim mtt1 As String
    Dim mtt2 As String
    Dim mtt3 As String
    Dim mtt4 As String
    Dim mtt5 As String
    Dim mtt6 As String
    Dim mtt7 As String
    Dim mtt8 As String
    Dim mtt9 As String
    Dim box1 As String
    Dim scub As String
    Dim box3 As String
    Dim decl As String
    Dim paypay As String
    Dim m_count1 As String
    Dim m_count11 As String
    Dim m_count2 As String
    Dim m_count3 As String
    Dim nm As String
    Dim m_count4 As String
    Dim mmed As Decimal
    Dim per As Decimal
    Dim aamount As Decimal
    Dim per1 As Decimal
    Dim net As Decimal
    Dim tran As Decimal
    Dim desc As Decimal
    Dim gpro As Decimal
    Dim net1 As Decimal
    Dim pre_invoce As Decimal
    Dim qn As Integer
    Dim q As Integer
    Dim qqq As Integer
    Dim da7 As Integer
    Dim query7 As String
    Dim matname As String
    Dim mtg As String

    Dim datese22 As String
    ''' <summary>
    ''' Each SqlConnection is separate. A SqlTransaction started on one does not cover commands run
    ''' on another. A command given a transaction must use that transaction's own connection, or it
    ''' throws InvalidOperationException.
    ''' </summary>
    Dim sql_connection6 As SqlConnection
    Dim sql_connection7 As SqlConnection
    Dim a1 As Decimal
    Dim a2 As Decimal
    Dim has_jlsa As Decimal
    Dim ajmal As Decimal
    Dim prii1 As Decimal
    Dim defaa As Decimal
    Dim per_ss As Decimal
    Dim msg2 As Integer
    Dim coust_p As String
    Dim coos2 As String
    ''' <summary>
    ''' Unlike the other String fields, which start as Nothing, this one starts as "-1". Field
    ''' initializers run in every constructor right after the base Form constructor and before the
    ''' constructor's own statements.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Other forms can set these public fields before or after this form is shown. Code here sees
    ''' whatever value was last assigned, and Nothing if none was.
    ''' </summary>
    Public i_name As String
    Public i_kode As String
    Dim m400 As String
    Dim h400 As String
    Dim tt_time As String

    Dim n_0 As String
    Dim n_1 As String
    Dim pio As Integer
    Dim cr12 As Integer
    Dim doun As Integer
    Dim defaa1 As Integer
    Dim clos1 As Integer
    Dim depk As Integer
    Dim acc11 As String
    Dim box222 As String
    Dim dt2 As String
    Dim temp1 As String
    Dim serch_name1 As String
    Dim from_row As Integer
    Dim to_row As Integer
    Dim row_voice As Integer
    Dim new_page As Boolean
    Dim r1_n2 As String
    Dim r1_n1 As String
    Dim l_u_nm1 As String
    Dim d_t As Integer
    Dim datese_ne As String
    Dim KIND_R As String
    Dim KIND_A As String
    Dim KIND_E As String
    Dim KIND_BA As String
    Dim KIND_BE As String
    Dim PRICE_A As String
    Dim PRICE_E As String
    Dim per_bank As String
    Dim ar_card As String
    Dim en_card As String
    Dim card_acc As String
    Dim per_acc As String
    Dim tper_acc As String
    Dim tcard_acc As String
    Dim now_date_exp As String

    Dim pr_un1 As Decimal
    Dim unit_2 As Decimal

    Dim d_mklfa As String
    Dim C_mklfa As String
    Dim sa12 As Decimal
    Dim dr12 As Integer
    Dim raes As Integer
    Dim txt_62 As String
    Dim mmma As Decimal
    Dim vat_k As Integer
    Dim tut_01 As Integer


    ''' <summary>
    ''' This is Public, so code outside the form can read and set it directly.
    ''' </summary>
    Public invoice_id1 As String

    Dim PRLOG As Integer

    Dim nline As String


    Dim qr001 As String
    Dim qr002 As String
    Dim qr003 As String
    Dim qr004 As String
    Dim qr005 As String
    Dim qr006 As String
    Dim qr007 As String
    Dim qr008 As String
    Dim qr009 As String
    Dim qr010 As String
    Dim Print_b As Integer


    ''' <summary>
    ''' Win32 call from user32 that switches the active input language to the layout handle passed
    ''' in. Whether the switch applies to the calling thread or the whole process depends on the
    ''' flags. It returns the previously active layout handle, or zero on failure. A caller that
    ''' wants to restore the old layout has to keep that return value.
    ''' </summary>
    Public Shared Function ActivateKeyboardLayout(ByVal HKL As Long, ByVal flags As Long) As Long
        ' New IntPtr(Long) throws OverflowException in a 32-bit process when the value needs more
        ' than 32 bits. The mask keeps only the low 32 bits of flags, so CUInt cannot overflow:
        ' flags of -1 become 4294967295, whereas CUInt(-1) on its own throws. ToInt64 widens the
        ' returned handle back to Long.
        Return ActivateKeyboardLayoutNative(New IntPtr(HKL), CUInt(flags And &HFFFFFFFFL)).ToInt64()
    End Function

    ''' <summary>
    ''' A Declare statement inside a class is implicitly Shared. This one is Private, so outside
    ''' code reaches it only through the Long-based wrapper above. Its IntPtr parameter and result
    ''' match the native handle width in both 32-bit and 64-bit processes.
    ''' </summary>
    Private Declare Auto Function ActivateKeyboardLayoutNative Lib "user32" Alias "ActivateKeyboardLayout" (ByVal HKL As IntPtr, ByVal flags As UInteger) As IntPtr


End Class
