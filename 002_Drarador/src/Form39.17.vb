' Builds a material inventory report form. Five display routines each bind the first table of
' data_set to DataGrid1 with the same twelve-column layout; they differ only in the header over
' the pricing column. On load, the form is sized and its date pickers are seeded, then store1 and
' lode_comp run. lode_comp fills ComboBoxEx1 with store names through the shared data_adapter2 and
' data_set2 fields. It then locks or unlocks the store choice and the three radio buttons
' according to uc135 and uc173. Every display routine reads seven header texts from ListBox10, so
' that list must hold at least seven items before any of them runs.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBoxEx1 As DevComponents.DotNetBar.Controls.ComboBoxEx

    ''' <summary>
    ''' Shows the report rows with the pricing column headed as the half-wholesale price level.
    ''' data_set must already be filled: if Tables(0) is missing, the access below throws after the
    ''' old style has already been cleared.
    ''' </summary>
    Private Sub DisplayResults19963()

        ' Removing the previous style is required because a DataGrid refuses a second table style
        ' with a mapping name it already holds. Without this line, a second call would throw an
        ' ArgumentException at the final Add.
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim myTableStyle As New DataGridTableStyle
        ' The style takes effect only when its MappingName equals the bound table's name, so the
        ' name is read from the table itself. For example, a table named Table gets a style mapped
        ' to Table.
        myTableStyle.MappingName = data_set.Tables(0).TableName

        myTableStyle.BackColor = Color.White
        myTableStyle.AlternatingBackColor = Color.Lavender
        myTableStyle.ForeColor = Color.Black
        myTableStyle.GridLineColor = Color.OldLace
        myTableStyle.GridLineStyle = DataGridLineStyle.Solid
        myTableStyle.HeaderBackColor = Color.Lavender
        myTableStyle.HeaderForeColor = Color.Black
        ' Clicking a column header sorts the rows shown in the grid's view; the table's own row
        ' order is not changed.
        myTableStyle.AllowSorting = True
        myTableStyle.RowHeaderWidth = 15

        ' Once a style holds column styles, the grid shows only those columns, in the order they
        ' are added here. Any other field returned by the query stays hidden.
        Dim myTextCol As New DataGridTextBoxColumn
        myTextCol.MappingName = "material"
        myTextCol.HeaderText = "اسم المادة"
        ' NullText is blanked so database nulls appear as empty cells rather than the grid's
        ' default (null) marker; every column below does the same.
        myTextCol.NullText = ""
        ' The material column is 180 pixels wide and each of the eleven other columns is 75. That
        ' gives 180 + 11 × 75 = 1005 pixels of columns plus the 15-pixel row header, far wider
        ' than the 459-pixel form width set in Form39_Load.
        myTextCol.Width = 180
        myTableStyle.GridColumnStyles.Add(myTextCol)

        Dim mynumberCol As New DataGridTextBoxColumn
        mynumberCol.MappingName = "amo"
        mynumberCol.HeaderText = "الكمية"
        mynumberCol.NullText = ""
        mynumberCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mynumberCol)

        Dim myunitCol As New DataGridTextBoxColumn
        myunitCol.MappingName = "unite"
        myunitCol.HeaderText = "الوحدة"
        myunitCol.NullText = ""
        myunitCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myunitCol)

        Dim myrateCol As New DataGridTextBoxColumn
        myrateCol.MappingName = "pricing"
        ' This header text is the only line that differs among the five display routines. The
        ' pricing field is the same column in each, so which price it holds depends on the query
        ' that filled data_set.
        myrateCol.HeaderText = "1/2جملة"
        myrateCol.NullText = ""
        myrateCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myrateCol)

        Dim mysumpriceCol As New DataGridTextBoxColumn
        mysumpriceCol.MappingName = "sumprice"
        ' No total is calculated here; sumprice is shown exactly as it arrives in the table.
        mysumpriceCol.HeaderText = "الإجمالي"
        mysumpriceCol.NullText = ""
        mysumpriceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mysumpriceCol)

        Dim myplaceCol As New DataGridTextBoxColumn
        myplaceCol.MappingName = "place"
        ' The seven place headers are taken by position from ListBox10: item 0 for place through
        ' item 6 for place6. With fewer than seven items, the Items indexer throws
        ' ArgumentOutOfRangeException and the style is never added. The grid is then left bound
        ' with its default columns.
        myplaceCol.HeaderText = ListBox10.Items.Item(0)
        myplaceCol.NullText = ""
        myplaceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol)

        Dim myplaceCol01 As New DataGridTextBoxColumn
        myplaceCol01.MappingName = "place1"
        myplaceCol01.HeaderText = ListBox10.Items.Item(1)
        myplaceCol01.NullText = ""
        myplaceCol01.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol01)

        Dim myplaceCol02 As New DataGridTextBoxColumn
        myplaceCol02.MappingName = "place2"
        myplaceCol02.HeaderText = ListBox10.Items.Item(2)
        myplaceCol02.NullText = ""
        myplaceCol02.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol02)

        Dim myplaceCol03 As New DataGridTextBoxColumn
        myplaceCol03.MappingName = "place3"
        myplaceCol03.HeaderText = ListBox10.Items.Item(3)
        myplaceCol03.NullText = ""
        myplaceCol03.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol03)

        Dim myplaceCol04 As New DataGridTextBoxColumn
        myplaceCol04.MappingName = "place4"
        myplaceCol04.HeaderText = ListBox10.Items.Item(4)
        myplaceCol04.NullText = ""
        myplaceCol04.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol04)

        Dim myplaceCol05 As New DataGridTextBoxColumn
        myplaceCol05.MappingName = "place5"
        myplaceCol05.HeaderText = ListBox10.Items.Item(5)
        myplaceCol05.NullText = ""
        myplaceCol05.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol05)

        Dim myplaceCol06 As New DataGridTextBoxColumn
        myplaceCol06.MappingName = "place6"
        myplaceCol06.HeaderText = ListBox10.Items.Item(6)
        myplaceCol06.NullText = ""
        myplaceCol06.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol06)

        ' Adding the style to the collection is what applies it; until this line the grid shows
        ' the bound table with default columns.
        DataGrid1.TableStyles.Add(myTableStyle)

    End Sub 'DisplayResults19963

    ''' <summary>
    ''' Same layout and preconditions as DisplayResults19963, except that the pricing column is
    ''' headed as the distributor price.
    ''' </summary>
    Private Sub DisplayResults20064()

        DataGrid1.TableStyles.Clear()

        ' The grid is bound directly to the table, not a copy, so edits made in the grid change
        ' the rows in data_set.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim myTableStyle As New DataGridTableStyle
        myTableStyle.MappingName = data_set.Tables(0).TableName

        myTableStyle.BackColor = Color.White
        myTableStyle.AlternatingBackColor = Color.Lavender
        myTableStyle.ForeColor = Color.Black
        myTableStyle.GridLineColor = Color.OldLace
        myTableStyle.GridLineStyle = DataGridLineStyle.Solid
        myTableStyle.HeaderBackColor = Color.Lavender
        myTableStyle.HeaderForeColor = Color.Black
        myTableStyle.AllowSorting = True
        myTableStyle.RowHeaderWidth = 15

        Dim myTextCol As New DataGridTextBoxColumn
        myTextCol.MappingName = "material"
        myTextCol.HeaderText = "اسم المادة"
        myTextCol.NullText = ""
        myTextCol.Width = 180
        myTableStyle.GridColumnStyles.Add(myTextCol)

        Dim mynumberCol As New DataGridTextBoxColumn
        mynumberCol.MappingName = "amo"
        mynumberCol.HeaderText = "الكمية"
        mynumberCol.NullText = ""
        mynumberCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mynumberCol)

        Dim myunitCol As New DataGridTextBoxColumn
        myunitCol.MappingName = "unite"
        myunitCol.HeaderText = "الوحدة"
        myunitCol.NullText = ""
        myunitCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myunitCol)

        Dim myrateCol As New DataGridTextBoxColumn
        myrateCol.MappingName = "pricing"
        ' Distributor header; the rest of the layout matches the other routines column for column.
        myrateCol.HeaderText = "موزع"
        myrateCol.NullText = ""
        myrateCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myrateCol)

        Dim mysumpriceCol As New DataGridTextBoxColumn
        mysumpriceCol.MappingName = "sumprice"
        mysumpriceCol.HeaderText = "الإجمالي"
        mysumpriceCol.NullText = ""
        mysumpriceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mysumpriceCol)

        Dim myplaceCol As New DataGridTextBoxColumn
        myplaceCol.MappingName = "place"
        ' As in every display routine, ListBox10 must already hold at least seven items here.
        myplaceCol.HeaderText = ListBox10.Items.Item(0)
        myplaceCol.NullText = ""
        myplaceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol)

        Dim myplaceCol01 As New DataGridTextBoxColumn
        myplaceCol01.MappingName = "place1"
        myplaceCol01.HeaderText = ListBox10.Items.Item(1)
        myplaceCol01.NullText = ""
        myplaceCol01.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol01)

        Dim myplaceCol02 As New DataGridTextBoxColumn
        myplaceCol02.MappingName = "place2"
        myplaceCol02.HeaderText = ListBox10.Items.Item(2)
        myplaceCol02.NullText = ""
        myplaceCol02.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol02)

        Dim myplaceCol03 As New DataGridTextBoxColumn
        myplaceCol03.MappingName = "place3"
        myplaceCol03.HeaderText = ListBox10.Items.Item(3)
        myplaceCol03.NullText = ""
        myplaceCol03.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol03)

        Dim myplaceCol04 As New DataGridTextBoxColumn
        myplaceCol04.MappingName = "place4"
        myplaceCol04.HeaderText = ListBox10.Items.Item(4)
        myplaceCol04.NullText = ""
        myplaceCol04.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol04)

        Dim myplaceCol05 As New DataGridTextBoxColumn
        myplaceCol05.MappingName = "place5"
        myplaceCol05.HeaderText = ListBox10.Items.Item(5)
        myplaceCol05.NullText = ""
        myplaceCol05.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol05)

        Dim myplaceCol06 As New DataGridTextBoxColumn
        myplaceCol06.MappingName = "place6"
        myplaceCol06.HeaderText = ListBox10.Items.Item(6)
        myplaceCol06.NullText = ""
        myplaceCol06.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol06)

        DataGrid1.TableStyles.Add(myTableStyle)

    End Sub 'DisplayResults20064

    ''' <summary>
    ''' Same layout as DisplayResults19963, except that the pricing column is headed as the export
    ''' price.
    ''' </summary>
    Private Sub DisplayResults20165()

        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim myTableStyle As New DataGridTableStyle
        ' The style must be mapped to the table's current name; if data_set is refilled with a
        ' differently named table, this routine has to run again.
        myTableStyle.MappingName = data_set.Tables(0).TableName

        myTableStyle.BackColor = Color.White
        myTableStyle.AlternatingBackColor = Color.Lavender
        myTableStyle.ForeColor = Color.Black
        myTableStyle.GridLineColor = Color.OldLace
        myTableStyle.GridLineStyle = DataGridLineStyle.Solid
        myTableStyle.HeaderBackColor = Color.Lavender
        myTableStyle.HeaderForeColor = Color.Black
        myTableStyle.AllowSorting = True
        myTableStyle.RowHeaderWidth = 15

        Dim myTextCol As New DataGridTextBoxColumn
        myTextCol.MappingName = "material"
        myTextCol.HeaderText = "اسم المادة"
        myTextCol.NullText = ""
        myTextCol.Width = 180
        myTableStyle.GridColumnStyles.Add(myTextCol)

        Dim mynumberCol As New DataGridTextBoxColumn
        mynumberCol.MappingName = "amo"
        mynumberCol.HeaderText = "الكمية"
        mynumberCol.NullText = ""
        mynumberCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mynumberCol)

        Dim myunitCol As New DataGridTextBoxColumn
        myunitCol.MappingName = "unite"
        myunitCol.HeaderText = "الوحدة"
        myunitCol.NullText = ""
        myunitCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myunitCol)

        Dim myrateCol As New DataGridTextBoxColumn
        myrateCol.MappingName = "pricing"
        ' Export header; only this text separates this routine from the other four.
        myrateCol.HeaderText = "تصدير"
        myrateCol.NullText = ""
        myrateCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myrateCol)

        Dim mysumpriceCol As New DataGridTextBoxColumn
        mysumpriceCol.MappingName = "sumprice"
        mysumpriceCol.HeaderText = "الإجمالي"
        mysumpriceCol.NullText = ""
        mysumpriceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mysumpriceCol)

        Dim myplaceCol As New DataGridTextBoxColumn
        myplaceCol.MappingName = "place"
        myplaceCol.HeaderText = ListBox10.Items.Item(0)
        myplaceCol.NullText = ""
        myplaceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol)

        Dim myplaceCol01 As New DataGridTextBoxColumn
        myplaceCol01.MappingName = "place1"
        myplaceCol01.HeaderText = ListBox10.Items.Item(1)
        myplaceCol01.NullText = ""
        myplaceCol01.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol01)

        Dim myplaceCol02 As New DataGridTextBoxColumn
        myplaceCol02.MappingName = "place2"
        myplaceCol02.HeaderText = ListBox10.Items.Item(2)
        myplaceCol02.NullText = ""
        myplaceCol02.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol02)

        Dim myplaceCol03 As New DataGridTextBoxColumn
        myplaceCol03.MappingName = "place3"
        myplaceCol03.HeaderText = ListBox10.Items.Item(3)
        myplaceCol03.NullText = ""
        myplaceCol03.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol03)

        Dim myplaceCol04 As New DataGridTextBoxColumn
        myplaceCol04.MappingName = "place4"
        myplaceCol04.HeaderText = ListBox10.Items.Item(4)
        myplaceCol04.NullText = ""
        myplaceCol04.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol04)

        Dim myplaceCol05 As New DataGridTextBoxColumn
        myplaceCol05.MappingName = "place5"
        myplaceCol05.HeaderText = ListBox10.Items.Item(5)
        myplaceCol05.NullText = ""
        myplaceCol05.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol05)

        Dim myplaceCol06 As New DataGridTextBoxColumn
        myplaceCol06.MappingName = "place6"
        myplaceCol06.HeaderText = ListBox10.Items.Item(6)
        myplaceCol06.NullText = ""
        myplaceCol06.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol06)

        DataGrid1.TableStyles.Add(myTableStyle)

    End Sub 'DisplayResults20165

    ''' <summary>
    ''' Same layout as DisplayResults19963, except that the pricing column is headed as the retail
    ''' price.
    ''' </summary>
    Private Sub DisplayResults20266()

        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim myTableStyle As New DataGridTableStyle
        myTableStyle.MappingName = data_set.Tables(0).TableName

        myTableStyle.BackColor = Color.White
        myTableStyle.AlternatingBackColor = Color.Lavender
        myTableStyle.ForeColor = Color.Black
        myTableStyle.GridLineColor = Color.OldLace
        myTableStyle.GridLineStyle = DataGridLineStyle.Solid
        myTableStyle.HeaderBackColor = Color.Lavender
        myTableStyle.HeaderForeColor = Color.Black
        myTableStyle.AllowSorting = True
        myTableStyle.RowHeaderWidth = 15

        Dim myTextCol As New DataGridTextBoxColumn
        myTextCol.MappingName = "material"
        myTextCol.HeaderText = "اسم المادة"
        myTextCol.NullText = ""
        myTextCol.Width = 180
        myTableStyle.GridColumnStyles.Add(myTextCol)

        Dim mynumberCol As New DataGridTextBoxColumn
        mynumberCol.MappingName = "amo"
        mynumberCol.HeaderText = "الكمية"
        mynumberCol.NullText = ""
        mynumberCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mynumberCol)

        Dim myunitCol As New DataGridTextBoxColumn
        myunitCol.MappingName = "unite"
        myunitCol.HeaderText = "الوحدة"
        myunitCol.NullText = ""
        myunitCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myunitCol)

        Dim myrateCol As New DataGridTextBoxColumn
        myrateCol.MappingName = "pricing"
        ' Retail header; the amo and sumprice columns are unchanged.
        myrateCol.HeaderText = "مفرق"
        myrateCol.NullText = ""
        myrateCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myrateCol)

        Dim mysumpriceCol As New DataGridTextBoxColumn
        mysumpriceCol.MappingName = "sumprice"
        mysumpriceCol.HeaderText = "الإجمالي"
        mysumpriceCol.NullText = ""
        mysumpriceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mysumpriceCol)

        Dim myplaceCol As New DataGridTextBoxColumn
        myplaceCol.MappingName = "place"
        myplaceCol.HeaderText = ListBox10.Items.Item(0)
        myplaceCol.NullText = ""
        myplaceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol)

        Dim myplaceCol01 As New DataGridTextBoxColumn
        myplaceCol01.MappingName = "place1"
        myplaceCol01.HeaderText = ListBox10.Items.Item(1)
        myplaceCol01.NullText = ""
        myplaceCol01.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol01)

        Dim myplaceCol02 As New DataGridTextBoxColumn
        myplaceCol02.MappingName = "place2"
        myplaceCol02.HeaderText = ListBox10.Items.Item(2)
        myplaceCol02.NullText = ""
        myplaceCol02.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol02)

        Dim myplaceCol03 As New DataGridTextBoxColumn
        myplaceCol03.MappingName = "place3"
        myplaceCol03.HeaderText = ListBox10.Items.Item(3)
        myplaceCol03.NullText = ""
        myplaceCol03.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol03)

        Dim myplaceCol04 As New DataGridTextBoxColumn
        myplaceCol04.MappingName = "place4"
        myplaceCol04.HeaderText = ListBox10.Items.Item(4)
        myplaceCol04.NullText = ""
        myplaceCol04.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol04)

        Dim myplaceCol05 As New DataGridTextBoxColumn
        myplaceCol05.MappingName = "place5"
        myplaceCol05.HeaderText = ListBox10.Items.Item(5)
        myplaceCol05.NullText = ""
        myplaceCol05.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol05)

        Dim myplaceCol06 As New DataGridTextBoxColumn
        myplaceCol06.MappingName = "place6"
        myplaceCol06.HeaderText = ListBox10.Items.Item(6)
        myplaceCol06.NullText = ""
        myplaceCol06.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol06)

        DataGrid1.TableStyles.Add(myTableStyle)

    End Sub 'DisplayResults20266

    ''' <summary>
    ''' Same layout as DisplayResults19963, except that the pricing column is headed as the consumer
    ''' price.
    ''' </summary>
    Private Sub DisplayResults20367()

        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim myTableStyle As New DataGridTableStyle
        myTableStyle.MappingName = data_set.Tables(0).TableName

        myTableStyle.BackColor = Color.White
        myTableStyle.AlternatingBackColor = Color.Lavender
        myTableStyle.ForeColor = Color.Black
        myTableStyle.GridLineColor = Color.OldLace
        myTableStyle.GridLineStyle = DataGridLineStyle.Solid
        myTableStyle.HeaderBackColor = Color.Lavender
        myTableStyle.HeaderForeColor = Color.Black
        myTableStyle.AllowSorting = True
        myTableStyle.RowHeaderWidth = 15

        Dim myTextCol As New DataGridTextBoxColumn
        myTextCol.MappingName = "material"
        myTextCol.HeaderText = "اسم المادة"
        myTextCol.NullText = ""
        myTextCol.Width = 180
        myTableStyle.GridColumnStyles.Add(myTextCol)

        Dim mynumberCol As New DataGridTextBoxColumn
        mynumberCol.MappingName = "amo"
        mynumberCol.HeaderText = "الكمية"
        mynumberCol.NullText = ""
        mynumberCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mynumberCol)

        Dim myunitCol As New DataGridTextBoxColumn
        myunitCol.MappingName = "unite"
        myunitCol.HeaderText = "الوحدة"
        myunitCol.NullText = ""
        myunitCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myunitCol)

        Dim myrateCol As New DataGridTextBoxColumn
        myrateCol.MappingName = "pricing"
        ' Consumer header for the pricing column.
        myrateCol.HeaderText = "المستهلك"
        myrateCol.NullText = ""
        myrateCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myrateCol)

        Dim mysumpriceCol As New DataGridTextBoxColumn
        mysumpriceCol.MappingName = "sumprice"
        mysumpriceCol.HeaderText = "الإجمالي"
        mysumpriceCol.NullText = ""
        mysumpriceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(mysumpriceCol)

        Dim myplaceCol As New DataGridTextBoxColumn
        myplaceCol.MappingName = "place"
        myplaceCol.HeaderText = ListBox10.Items.Item(0)
        myplaceCol.NullText = ""
        myplaceCol.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol)

        Dim myplaceCol01 As New DataGridTextBoxColumn
        myplaceCol01.MappingName = "place1"
        myplaceCol01.HeaderText = ListBox10.Items.Item(1)
        myplaceCol01.NullText = ""
        myplaceCol01.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol01)

        Dim myplaceCol02 As New DataGridTextBoxColumn
        myplaceCol02.MappingName = "place2"
        myplaceCol02.HeaderText = ListBox10.Items.Item(2)
        myplaceCol02.NullText = ""
        myplaceCol02.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol02)

        Dim myplaceCol03 As New DataGridTextBoxColumn
        myplaceCol03.MappingName = "place3"
        myplaceCol03.HeaderText = ListBox10.Items.Item(3)
        myplaceCol03.NullText = ""
        myplaceCol03.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol03)

        Dim myplaceCol04 As New DataGridTextBoxColumn
        myplaceCol04.MappingName = "place4"
        myplaceCol04.HeaderText = ListBox10.Items.Item(4)
        myplaceCol04.NullText = ""
        myplaceCol04.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol04)

        Dim myplaceCol05 As New DataGridTextBoxColumn
        myplaceCol05.MappingName = "place5"
        myplaceCol05.HeaderText = ListBox10.Items.Item(5)
        myplaceCol05.NullText = ""
        myplaceCol05.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol05)

        Dim myplaceCol06 As New DataGridTextBoxColumn
        myplaceCol06.MappingName = "place6"
        myplaceCol06.HeaderText = ListBox10.Items.Item(6)
        myplaceCol06.NullText = ""
        myplaceCol06.Width = 75
        myTableStyle.GridColumnStyles.Add(myplaceCol06)

        ' After this line the grid shows exactly the twelve styled columns.
        DataGrid1.TableStyles.Add(myTableStyle)

    End Sub 'DisplayResults20367

    ''' <summary>
    ''' Prepares the form each time it loads. If any step throws, every later step in the Try block
    ''' is skipped, but the form still opens after the message.
    ''' </summary>
    Private Sub Form39_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim Form1 As New Form1
            Dim f3 As New Form1
            f3 = ActiveForm

            GroupBox1.Top = 0
            GroupBox1.Left = 2
            ' The size is fixed in code at 580 pixels high by 459 wide, whatever the designer set.
            Me.Height = 580
            Me.Width = 459
            ' The date range starts from ffdate and new_date. A value outside a picker's
            ' MinDate/MaxDate range throws here, so store1, the title and lode_comp would not run.
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = new_date
            store1()
            TextBox1.Focus()
            ' The window title joins the report caption with comp_name.
            Me.Text = "تقرير جرد مادة " & comp_name
            ' lode_comp runs last, after store1, so the store list and the radio restrictions are
            ' applied to a form that is otherwise ready.
            lode_comp()
        Catch ex As Exception
            ' Errors are only reported; nothing is retried or undone.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4692")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the store list in ComboBoxEx1 and applies the store and radio-button restrictions.
    ''' It can run repeatedly because it starts by clearing the list.
    ''' </summary>
    Public Sub lode_comp()
        Try
            ' Without this clear, a second call would append every store name a second time.
            Me.ComboBoxEx1.Items.Clear()

            ' Stores with the larger sdef come first, and ties are ordered by ascending snumber.
            ' For example, rows (sdef 1, snumber 5), (0, 7) and (0, 2) are listed as (1,5), (0,2),
            ' (0,7).
            strSQL2 = "select * from stores1 order by sdef DESC,snumber ASC"
            ' The query, adapter and results live in shared fields, so each call overwrites
            ' whatever strSQL2, data_adapter2 and data_set2 held before.
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)

            ' kk2 is the last row index. With three stores it is 2, and the list ends up with four
            ' items: the show-all entry plus three names. With no stores it is -1, so the loop
            ' body never runs.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For rtt As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(rtt)
                ' The show-all entry is added inside the loop at rtt = 0, which puts it at index 0
                ' but only when at least one store exists.
                If rtt = 0 Then
                    ComboBoxEx1.Items.Add("عرض الكل")
                End If

                ' A null sname is added as DBNull, which the list shows as an empty entry.
                ComboBoxEx1.Items.Add(data_row2("sname"))
            Next rtt


            ' Or evaluates all three comparisons. Any of the three values leaves the store choice
            ' open with show-all selected; for example, uc135 = "1" gives show-all and an enabled
            ' list.
            If Module1.uc135 = "كل المستودعات" Or uc135 = "1" Or uc135 = "" Then

                Me.ComboBoxEx1.Text = "عرض الكل"
                Me.ComboBoxEx1.Enabled = True

            Else
                ' Any other value is used as a store name: it becomes the list's text and the list
                ' is disabled so the user cannot pick another store.
                Me.ComboBoxEx1.Text = Module1.uc135
                Me.ComboBoxEx1.Enabled = False
            End If

            ' "1" enables all three radio buttons. "2" checks RadioButton1 and disables the other
            ' two. Any other value leaves their checked and enabled states untouched.
            If uc173 = "1" Then
                Me.RadioButton1.Enabled = True
                Me.RadioButton2.Enabled = True
                Me.RadioButton12.Enabled = True


            ElseIf uc173 = "2" Then
                Me.RadioButton1.Checked = True
                Me.RadioButton1.Enabled = True
                Me.RadioButton2.Enabled = False
                Me.RadioButton12.Enabled = False
            End If
        Catch ex As Exception
            ' A failing query or connection lands here. The list may then be empty or hold only
            ' the names added before the failure, and the store and radio restrictions are not
            ' applied.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4693")
        End Try
    End Sub
End Class
