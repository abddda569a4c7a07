' Formats DataGrid1 for whatever table the last fill left in data_set.Tables(0), picking one of
' nine fixed column layouts. Each routine runs the same sequence: clear the grid's table styles,
' bind Tables(0), build a fresh DataGridTableStyle with a shared colour scheme, add text-box
' column styles in display order, and finally add that table style to the grid. DisplayResults75,
' 76 and 77 show quantity and unit followed by six, seven or eight warehouse columns, and read
' those headers by position from ListBox10. DisplayResults11 through 16 show an item list and
' differ only in the header above the pricing column. The caller must fill data_set first, because
' each routine reads Tables(0) and its column names without checking them.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Management
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

#Region "funct"
    ''' <summary>
    ''' Per-warehouse layout for six warehouses: quantity, unit, then one column per warehouse at
    ''' 100 px. Worked width: 80 + 80 + 6 × 100 = 760 px of columns plus the 15 px row header.
    ''' </summary>
    Private Sub DisplayResults75()
        ' Clear comes first because TableStyles rejects a second style with the same MappingName.
        ' Without it, calling a layout twice for the same table throws, and a previous layout for
        ' another table name would stay in the collection.
        DataGrid1.TableStyles.Clear()
        ' With an empty data_set, Tables(0) throws IndexOutOfRangeException here. The old styles
        ' have already been cleared by then, so the grid keeps its previous source with no table
        ' style.
        DataGrid1.DataSource = data_set.Tables(0)

        ' A new style object is built on every call, so no column, width or header from an earlier
        ' layout carries over into this one.
        Dim Table0 As New DataGridTableStyle
        ' The style applies only while this equals the bound table's TableName. If the fill gives
        ' the table another name, the grid falls back to showing every column with default headers
        ' and widths.
        Table0.MappingName = data_set.Tables(0).TableName
        ' Alternating rows reuse the header's Lavender, so the banding matches the header strip.
        ' All nine routines here repeat this exact scheme, so a colour change must be made in each
        ' of them.
        Table0.BackColor = Color.White
        Table0.AlternatingBackColor = Color.Lavender
        Table0.ForeColor = Color.Black
        Table0.GridLineColor = Color.OldLace
        Table0.GridLineStyle = DataGridLineStyle.Solid
        Table0.HeaderBackColor = Color.Lavender
        Table0.HeaderForeColor = Color.Black
        ' Header clicks sort the rows through the table's view. Row positions in the grid then
        ' differ from positions in Tables(0).Rows.
        Table0.AllowSorting = True
        ' These 15 px are the last term of the width sums given in each summary.
        Table0.RowHeaderWidth = 15

        ' Column styles appear left to right in the order they are added, so this layout shows
        ' amo, unite, then the warehouse columns. A material, pricing or sumprice column in the
        ' table would stay hidden here.
        Dim mStyle0 As New Windows.Forms.DataGridTextBoxColumn
        mStyle0.MappingName = "amo"
        ' The two leading headers are fixed literals, not entries from ListBox10, so they do not
        ' change when the warehouse list changes.
        mStyle0.HeaderText = "الكمية"
        ' An empty NullText shows DBNull cells blank instead of the default "(null)".
        mStyle0.NullText = ""
        ' Widths are fixed pixel values; nothing here resizes a column to fit its content.
        mStyle0.Width = 80
        ' Each column style goes into Table0 before Table0 reaches the grid, so the grid receives
        ' the finished set in one step.
        Table0.GridColumnStyles.Add(mStyle0)

        Dim mStyle1 As New Windows.Forms.DataGridTextBoxColumn
        ' unite follows amo in every layout here, and in the per-warehouse family both get 80 px.
        mStyle1.MappingName = "unite"
        mStyle1.HeaderText = "الوحدة"
        mStyle1.NullText = ""
        mStyle1.Width = 80
        Table0.GridColumnStyles.Add(mStyle1)

        Dim mStyle2 As New Windows.Forms.DataGridTextBoxColumn
        ' The first warehouse column has no numeric suffix. Entry k of ListBox10 heads "place" for
        ' k = 0 and "place" & k for k = 1 to 5, so entry 3 heads place3.
        mStyle2.MappingName = "place"
        ' Warehouse headers are taken by position, so ListBox10 must hold at least six entries
        ' here, in the same order as place, place1 … place5. A shorter list throws
        ' ArgumentOutOfRangeException. Items returns Object, which is converted to the header
        ' string.
        mStyle2.HeaderText = ListBox10.Items(0)
        mStyle2.NullText = ""
        ' Six warehouse columns at 100 px make up 600 of the 760 px of columns.
        mStyle2.Width = 100
        Table0.GridColumnStyles.Add(mStyle2)

        Dim mStyle101 As New Windows.Forms.DataGridTextBoxColumn
        mStyle101.MappingName = "place1"
        ' The same position rule continues: Items(1) labels place1. Reordering ListBox10 relabels
        ' the columns without moving their data, so headers and values can fall out of step.
        mStyle101.HeaderText = ListBox10.Items(1)
        mStyle101.NullText = ""
        mStyle101.Width = 100
        Table0.GridColumnStyles.Add(mStyle101)

        Dim mStyle102 As New Windows.Forms.DataGridTextBoxColumn
        mStyle102.MappingName = "place2"
        mStyle102.HeaderText = ListBox10.Items(2)
        mStyle102.NullText = ""
        mStyle102.Width = 100
        Table0.GridColumnStyles.Add(mStyle102)

        Dim mStyle103 As New Windows.Forms.DataGridTextBoxColumn
        mStyle103.MappingName = "place3"
        mStyle103.HeaderText = ListBox10.Items(3)
        mStyle103.NullText = ""
        mStyle103.Width = 100
        Table0.GridColumnStyles.Add(mStyle103)

        Dim mStyle104 As New Windows.Forms.DataGridTextBoxColumn
        mStyle104.MappingName = "place4"
        mStyle104.HeaderText = ListBox10.Items(4)
        mStyle104.NullText = ""
        mStyle104.Width = 100
        Table0.GridColumnStyles.Add(mStyle104)

        Dim mStyle105 As New Windows.Forms.DataGridTextBoxColumn
        mStyle105.MappingName = "place5"
        mStyle105.HeaderText = ListBox10.Items(5)
        mStyle105.NullText = ""
        mStyle105.Width = 100
        Table0.GridColumnStyles.Add(mStyle105)
        ' Added last, the style is matched to the bound table by MappingName, and the grid redraws
        ' with exactly the eight columns built above: amo, unite, and place through place5.
        DataGrid1.TableStyles.Add(Table0)
    End Sub
    ''' <summary>
    ''' Seven-warehouse variant. Warehouse columns shrink to 80 px so the grid stays narrower than
    ''' the six-warehouse one: 80 + 80 + 7 × 80 = 720 px plus the 15 px row header.
    ''' </summary>
    Private Sub DisplayResults76()
        ' Same steps and colour scheme as DisplayResults75; only the number of warehouse columns
        ' and their width differ.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Table0 As New DataGridTableStyle
        Table0.MappingName = data_set.Tables(0).TableName
        Table0.BackColor = Color.White
        Table0.AlternatingBackColor = Color.Lavender
        Table0.ForeColor = Color.Black
        Table0.GridLineColor = Color.OldLace
        Table0.GridLineStyle = DataGridLineStyle.Solid
        Table0.HeaderBackColor = Color.Lavender
        Table0.HeaderForeColor = Color.Black
        Table0.AllowSorting = True
        Table0.RowHeaderWidth = 15

        Dim mStyle0 As New Windows.Forms.DataGridTextBoxColumn
        mStyle0.MappingName = "amo"
        mStyle0.HeaderText = "الكمية"
        mStyle0.NullText = ""
        mStyle0.Width = 80
        Table0.GridColumnStyles.Add(mStyle0)

        Dim mStyle1 As New Windows.Forms.DataGridTextBoxColumn
        mStyle1.MappingName = "unite"
        mStyle1.HeaderText = "الوحدة"
        mStyle1.NullText = ""
        mStyle1.Width = 80
        Table0.GridColumnStyles.Add(mStyle1)

        Dim mStyle2 As New Windows.Forms.DataGridTextBoxColumn
        mStyle2.MappingName = "place"
        ' This layout reads seven ListBox10 entries (indexes 0 to 6); fewer throws
        ' ArgumentOutOfRangeException.
        mStyle2.HeaderText = ListBox10.Items(0)
        mStyle2.NullText = ""
        ' Warehouse columns are 80 px here against 100 px in the six-warehouse layout, so each
        ' header has 20 px less room.
        mStyle2.Width = 80
        Table0.GridColumnStyles.Add(mStyle2)

        Dim mStyle101 As New Windows.Forms.DataGridTextBoxColumn
        mStyle101.MappingName = "place1"
        mStyle101.HeaderText = ListBox10.Items(1)
        mStyle101.NullText = ""
        mStyle101.Width = 80
        Table0.GridColumnStyles.Add(mStyle101)

        Dim mStyle102 As New Windows.Forms.DataGridTextBoxColumn
        mStyle102.MappingName = "place2"
        mStyle102.HeaderText = ListBox10.Items(2)
        mStyle102.NullText = ""
        mStyle102.Width = 80
        Table0.GridColumnStyles.Add(mStyle102)

        Dim mStyle103 As New Windows.Forms.DataGridTextBoxColumn
        mStyle103.MappingName = "place3"
        mStyle103.HeaderText = ListBox10.Items(3)
        mStyle103.NullText = ""
        mStyle103.Width = 80
        Table0.GridColumnStyles.Add(mStyle103)

        Dim mStyle104 As New Windows.Forms.DataGridTextBoxColumn
        mStyle104.MappingName = "place4"
        mStyle104.HeaderText = ListBox10.Items(4)
        mStyle104.NullText = ""
        mStyle104.Width = 80
        Table0.GridColumnStyles.Add(mStyle104)

        Dim mStyle105 As New Windows.Forms.DataGridTextBoxColumn
        mStyle105.MappingName = "place5"
        mStyle105.HeaderText = ListBox10.Items(5)
        mStyle105.NullText = ""
        mStyle105.Width = 80
        Table0.GridColumnStyles.Add(mStyle105)

        ' This seventh warehouse column is what separates this layout from DisplayResults75. It
        ' maps to place6 and takes its header from ListBox10 entry 6.
        Dim mStyle106 As New Windows.Forms.DataGridTextBoxColumn
        mStyle106.MappingName = "place6"
        mStyle106.HeaderText = ListBox10.Items(6)
        mStyle106.NullText = ""
        mStyle106.Width = 80
        Table0.GridColumnStyles.Add(mStyle106)

        ' The finished style carries nine columns: amo, unite, and place through place6.
        DataGrid1.TableStyles.Add(Table0)
    End Sub
    ''' <summary>
    ''' Eight-warehouse variant at 80 px per warehouse: 80 + 80 + 8 × 80 = 800 px plus the 15 px row
    ''' header. A ninth warehouse has no layout here.
    ''' </summary>
    Private Sub DisplayResults77()
        ' Same sequence as the other two per-warehouse layouts, with one more column than
        ' DisplayResults76.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Table0 As New DataGridTableStyle
        Table0.MappingName = data_set.Tables(0).TableName
        Table0.BackColor = Color.White
        Table0.AlternatingBackColor = Color.Lavender
        Table0.ForeColor = Color.Black
        Table0.GridLineColor = Color.OldLace
        Table0.GridLineStyle = DataGridLineStyle.Solid
        Table0.HeaderBackColor = Color.Lavender
        Table0.HeaderForeColor = Color.Black
        Table0.AllowSorting = True
        Table0.RowHeaderWidth = 15

        Dim mStyle0 As New Windows.Forms.DataGridTextBoxColumn
        mStyle0.MappingName = "amo"
        mStyle0.HeaderText = "الكمية"
        mStyle0.NullText = ""
        mStyle0.Width = 80
        Table0.GridColumnStyles.Add(mStyle0)

        Dim mStyle1 As New Windows.Forms.DataGridTextBoxColumn
        mStyle1.MappingName = "unite"
        mStyle1.HeaderText = "الوحدة"
        mStyle1.NullText = ""
        mStyle1.Width = 80
        Table0.GridColumnStyles.Add(mStyle1)

        Dim mStyle2 As New Windows.Forms.DataGridTextBoxColumn
        mStyle2.MappingName = "place"
        ' This layout reads eight ListBox10 entries (indexes 0 to 7); fewer throws
        ' ArgumentOutOfRangeException.
        mStyle2.HeaderText = ListBox10.Items(0)
        mStyle2.NullText = ""
        ' The width stays at 80 px as in the seven-warehouse layout; the extra column alone raises
        ' the total from 720 to 800 px.
        mStyle2.Width = 80
        Table0.GridColumnStyles.Add(mStyle2)

        Dim mStyle101 As New Windows.Forms.DataGridTextBoxColumn
        mStyle101.MappingName = "place1"
        mStyle101.HeaderText = ListBox10.Items(1)
        mStyle101.NullText = ""
        mStyle101.Width = 80
        Table0.GridColumnStyles.Add(mStyle101)

        Dim mStyle102 As New Windows.Forms.DataGridTextBoxColumn
        mStyle102.MappingName = "place2"
        mStyle102.HeaderText = ListBox10.Items(2)
        mStyle102.NullText = ""
        mStyle102.Width = 80
        Table0.GridColumnStyles.Add(mStyle102)

        Dim mStyle103 As New Windows.Forms.DataGridTextBoxColumn
        mStyle103.MappingName = "place3"
        mStyle103.HeaderText = ListBox10.Items(3)
        mStyle103.NullText = ""
        mStyle103.Width = 80
        Table0.GridColumnStyles.Add(mStyle103)

        Dim mStyle104 As New Windows.Forms.DataGridTextBoxColumn
        mStyle104.MappingName = "place4"
        mStyle104.HeaderText = ListBox10.Items(4)
        mStyle104.NullText = ""
        mStyle104.Width = 80
        Table0.GridColumnStyles.Add(mStyle104)

        Dim mStyle105 As New Windows.Forms.DataGridTextBoxColumn
        mStyle105.MappingName = "place5"
        mStyle105.HeaderText = ListBox10.Items(5)
        mStyle105.NullText = ""
        mStyle105.Width = 80
        Table0.GridColumnStyles.Add(mStyle105)

        Dim mStyle106 As New Windows.Forms.DataGridTextBoxColumn
        mStyle106.MappingName = "place6"
        mStyle106.HeaderText = ListBox10.Items(6)
        mStyle106.NullText = ""
        mStyle106.Width = 80
        Table0.GridColumnStyles.Add(mStyle106)

        ' place7 is the last warehouse column mapped anywhere in this file. ListBox10 entries past
        ' index 7 are never read by these routines.
        Dim mStyle107 As New Windows.Forms.DataGridTextBoxColumn
        mStyle107.MappingName = "place7"
        mStyle107.HeaderText = ListBox10.Items(7)
        mStyle107.NullText = ""
        mStyle107.Width = 80
        Table0.GridColumnStyles.Add(mStyle107)

        ' Ten columns in total: amo, unite, and place through place7.
        DataGrid1.TableStyles.Add(Table0)
    End Sub

    ''' <summary>
    ''' Item list priced at cost. Only columns added to GridColumnStyles are shown, in the order
    ''' added, so any other column of the table stays hidden. Worked width: 260 + 75 + 85 + 110 +
    ''' 110 + 100 = 750 px plus the 15 px row header.
    ''' </summary>
    Private Sub DisplayResults11()
        ' The list layouts begin exactly like the per-warehouse ones, so the clear-then-bind order
        ' and the need for a filled Tables(0) apply here too.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Table0 As New DataGridTableStyle
        Table0.MappingName = data_set.Tables(0).TableName
        Table0.BackColor = Color.White
        Table0.AlternatingBackColor = Color.Lavender
        Table0.ForeColor = Color.Black
        Table0.GridLineColor = Color.OldLace
        Table0.GridLineStyle = DataGridLineStyle.Solid
        Table0.HeaderBackColor = Color.Lavender
        Table0.HeaderForeColor = Color.Black
        Table0.AllowSorting = True
        Table0.RowHeaderWidth = 15

        Dim mStyle0 As New Windows.Forms.DataGridTextBoxColumn
        ' material leads the list layouts and gets the widest column, 260 of the 750 px of
        ' columns.
        mStyle0.MappingName = "material"
        mStyle0.HeaderText = "اسم المادة"
        mStyle0.NullText = ""
        mStyle0.Width = 260
        Table0.GridColumnStyles.Add(mStyle0)

        Dim mStyle1 As New Windows.Forms.DataGridTextBoxColumn
        mStyle1.MappingName = "amo"
        mStyle1.HeaderText = "الكمية"
        mStyle1.NullText = ""
        ' Quantity is 75 px here but 80 px in the per-warehouse layouts, and unit is 85 px instead
        ' of 80, so the two families do not line up column for column.
        mStyle1.Width = 75
        Table0.GridColumnStyles.Add(mStyle1)

        Dim mStyle2 As New Windows.Forms.DataGridTextBoxColumn
        mStyle2.MappingName = "unite"
        mStyle2.HeaderText = "الوحدة"
        mStyle2.NullText = ""
        mStyle2.Width = 85
        Table0.GridColumnStyles.Add(mStyle2)

        Dim mStyle3 As New Windows.Forms.DataGridTextBoxColumn
        ' The header only labels this column; which price the "pricing" column holds depends on
        ' how data_set was filled, not on which layout is chosen.
        mStyle3.MappingName = "pricing"
        mStyle3.HeaderText = "التكلفة"
        mStyle3.NullText = ""
        mStyle3.Width = 110
        ' pricing and sumprice share the same 110 px, giving the two money columns equal room.
        Table0.GridColumnStyles.Add(mStyle3)

        Dim mStyle4 As New Windows.Forms.DataGridTextBoxColumn
        ' sumprice is shown as stored. Nothing here computes it from amo and pricing, so a wrong
        ' total must be traced back to how data_set was filled.
        mStyle4.MappingName = "sumprice"
        mStyle4.HeaderText = "الاجمالي"
        mStyle4.NullText = ""
        mStyle4.Width = 110
        Table0.GridColumnStyles.Add(mStyle4)

        Dim mStyle5 As New Windows.Forms.DataGridTextBoxColumn
        ' In the list layouts "place" is headed as the warehouse, while the per-warehouse layouts
        ' give the same column name the first ListBox10 entry as header.
        mStyle5.MappingName = "place"
        ' This header is a fixed literal and reads nothing from ListBox10. The list layouts
        ' therefore do not depend on how many warehouse entries ListBox10 holds.
        mStyle5.HeaderText = "المستودع"
        mStyle5.NullText = ""
        mStyle5.Width = 100
        Table0.GridColumnStyles.Add(mStyle5)

        ' Six columns in total, in this order: material, amo, unite, pricing, sumprice, place.
        DataGrid1.TableStyles.Add(Table0)
    End Sub
    ''' <summary>
    ''' Same as DisplayResults11 except the price header reads wholesale; widths and column order
    ''' are identical.
    ''' </summary>
    Private Sub DisplayResults12()
        ' From here down this matches DisplayResults11 line for line except one header, so any
        ' change to the shared columns must be repeated in all six list layouts.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Table0 As New DataGridTableStyle
        Table0.MappingName = data_set.Tables(0).TableName
        Table0.BackColor = Color.White
        Table0.AlternatingBackColor = Color.Lavender
        Table0.ForeColor = Color.Black
        Table0.GridLineColor = Color.OldLace
        Table0.GridLineStyle = DataGridLineStyle.Solid
        Table0.HeaderBackColor = Color.Lavender
        Table0.HeaderForeColor = Color.Black
        Table0.AllowSorting = True
        Table0.RowHeaderWidth = 15

        Dim mStyle0 As New Windows.Forms.DataGridTextBoxColumn
        mStyle0.MappingName = "material"
        mStyle0.HeaderText = "اسم المادة"
        mStyle0.NullText = ""
        mStyle0.Width = 260
        Table0.GridColumnStyles.Add(mStyle0)

        Dim mStyle1 As New Windows.Forms.DataGridTextBoxColumn
        mStyle1.MappingName = "amo"
        mStyle1.HeaderText = "الكمية"
        mStyle1.NullText = ""
        mStyle1.Width = 75
        Table0.GridColumnStyles.Add(mStyle1)

        Dim mStyle2 As New Windows.Forms.DataGridTextBoxColumn
        mStyle2.MappingName = "unite"
        mStyle2.HeaderText = "الوحدة"
        mStyle2.NullText = ""
        mStyle2.Width = 85
        Table0.GridColumnStyles.Add(mStyle2)

        Dim mStyle3 As New Windows.Forms.DataGridTextBoxColumn
        mStyle3.MappingName = "pricing"
        ' This header text is the only difference from DisplayResults11; the column still maps to
        ' pricing.
        mStyle3.HeaderText = "الجملة"
        mStyle3.NullText = ""
        mStyle3.Width = 110
        Table0.GridColumnStyles.Add(mStyle3)

        Dim mStyle4 As New Windows.Forms.DataGridTextBoxColumn
        mStyle4.MappingName = "sumprice"
        mStyle4.HeaderText = "الاجمالي"
        mStyle4.NullText = ""
        mStyle4.Width = 110
        Table0.GridColumnStyles.Add(mStyle4)

        Dim mStyle5 As New Windows.Forms.DataGridTextBoxColumn
        mStyle5.MappingName = "place"
        mStyle5.HeaderText = "المستودع"
        mStyle5.NullText = ""
        mStyle5.Width = 100
        Table0.GridColumnStyles.Add(mStyle5)

        DataGrid1.TableStyles.Add(Table0)
    End Sub
    ''' <summary>
    ''' Same as DisplayResults11 except the price header reads half wholesale.
    ''' </summary>
    Private Sub DisplayResults13()
        ' Another copy of the list layout. Choosing among DisplayResults11 to 16 decides nothing
        ' but the price label.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Table0 As New DataGridTableStyle
        Table0.MappingName = data_set.Tables(0).TableName
        Table0.BackColor = Color.White
        Table0.AlternatingBackColor = Color.Lavender
        Table0.ForeColor = Color.Black
        Table0.GridLineColor = Color.OldLace
        Table0.GridLineStyle = DataGridLineStyle.Solid
        Table0.HeaderBackColor = Color.Lavender
        Table0.HeaderForeColor = Color.Black
        Table0.AllowSorting = True
        Table0.RowHeaderWidth = 15

        Dim mStyle0 As New Windows.Forms.DataGridTextBoxColumn
        mStyle0.MappingName = "material"
        mStyle0.HeaderText = "اسم المادة"
        mStyle0.NullText = ""
        mStyle0.Width = 260
        Table0.GridColumnStyles.Add(mStyle0)

        Dim mStyle1 As New Windows.Forms.DataGridTextBoxColumn
        mStyle1.MappingName = "amo"
        mStyle1.HeaderText = "الكمية"
        mStyle1.NullText = ""
        mStyle1.Width = 75
        Table0.GridColumnStyles.Add(mStyle1)

        Dim mStyle2 As New Windows.Forms.DataGridTextBoxColumn
        mStyle2.MappingName = "unite"
        mStyle2.HeaderText = "الوحدة"
        mStyle2.NullText = ""
        mStyle2.Width = 85
        Table0.GridColumnStyles.Add(mStyle2)

        Dim mStyle3 As New Windows.Forms.DataGridTextBoxColumn
        mStyle3.MappingName = "pricing"
        ' The header mixes the characters 1/2 with Arabic text. It is passed to the grid as is and
        ' never parsed.
        mStyle3.HeaderText = "1/2 جملة"
        mStyle3.NullText = ""
        mStyle3.Width = 110
        Table0.GridColumnStyles.Add(mStyle3)

        Dim mStyle4 As New Windows.Forms.DataGridTextBoxColumn
        mStyle4.MappingName = "sumprice"
        mStyle4.HeaderText = "الاجمالي"
        mStyle4.NullText = ""
        mStyle4.Width = 110
        Table0.GridColumnStyles.Add(mStyle4)

        Dim mStyle5 As New Windows.Forms.DataGridTextBoxColumn
        mStyle5.MappingName = "place"
        mStyle5.HeaderText = "المستودع"
        mStyle5.NullText = ""
        mStyle5.Width = 100
        Table0.GridColumnStyles.Add(mStyle5)

        DataGrid1.TableStyles.Add(Table0)
    End Sub

    ''' <summary>
    ''' Same as DisplayResults11 except the price header reads distributor.
    ''' </summary>
    Private Sub DisplayResults14()
        ' Same shape as DisplayResults11: six columns, 750 px of columns plus the row header.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Table0 As New DataGridTableStyle
        Table0.MappingName = data_set.Tables(0).TableName
        Table0.BackColor = Color.White
        Table0.AlternatingBackColor = Color.Lavender
        Table0.ForeColor = Color.Black
        Table0.GridLineColor = Color.OldLace
        Table0.GridLineStyle = DataGridLineStyle.Solid
        Table0.HeaderBackColor = Color.Lavender
        Table0.HeaderForeColor = Color.Black
        Table0.AllowSorting = True
        Table0.RowHeaderWidth = 15

        Dim mStyle0 As New Windows.Forms.DataGridTextBoxColumn
        mStyle0.MappingName = "material"
        mStyle0.HeaderText = "اسم المادة"
        mStyle0.NullText = ""
        mStyle0.Width = 260
        Table0.GridColumnStyles.Add(mStyle0)

        Dim mStyle1 As New Windows.Forms.DataGridTextBoxColumn
        mStyle1.MappingName = "amo"
        mStyle1.HeaderText = "الكمية"
        mStyle1.NullText = ""
        mStyle1.Width = 75
        Table0.GridColumnStyles.Add(mStyle1)

        Dim mStyle2 As New Windows.Forms.DataGridTextBoxColumn
        mStyle2.MappingName = "unite"
        mStyle2.HeaderText = "الوحدة"
        mStyle2.NullText = ""
        mStyle2.Width = 85
        Table0.GridColumnStyles.Add(mStyle2)

        Dim mStyle3 As New Windows.Forms.DataGridTextBoxColumn
        mStyle3.MappingName = "pricing"
        ' Only the label changes; the values under it are whatever the fill placed in pricing.
        mStyle3.HeaderText = "الموزع"
        mStyle3.NullText = ""
        mStyle3.Width = 110
        Table0.GridColumnStyles.Add(mStyle3)

        Dim mStyle4 As New Windows.Forms.DataGridTextBoxColumn
        mStyle4.MappingName = "sumprice"
        mStyle4.HeaderText = "الاجمالي"
        mStyle4.NullText = ""
        mStyle4.Width = 110
        Table0.GridColumnStyles.Add(mStyle4)

        Dim mStyle5 As New Windows.Forms.DataGridTextBoxColumn
        mStyle5.MappingName = "place"
        mStyle5.HeaderText = "المستودع"
        mStyle5.NullText = ""
        mStyle5.Width = 100
        Table0.GridColumnStyles.Add(mStyle5)

        DataGrid1.TableStyles.Add(Table0)
    End Sub
    ''' <summary>
    ''' Same as DisplayResults11 except the price header reads export.
    ''' </summary>
    Private Sub DisplayResults15()
        ' Same six-column list layout as DisplayResults11, built from the same column names and
        ' widths.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Table0 As New DataGridTableStyle
        Table0.MappingName = data_set.Tables(0).TableName
        Table0.BackColor = Color.White
        Table0.AlternatingBackColor = Color.Lavender
        Table0.ForeColor = Color.Black
        Table0.GridLineColor = Color.OldLace
        Table0.GridLineStyle = DataGridLineStyle.Solid
        Table0.HeaderBackColor = Color.Lavender
        Table0.HeaderForeColor = Color.Black
        Table0.AllowSorting = True
        Table0.RowHeaderWidth = 15

        Dim mStyle0 As New Windows.Forms.DataGridTextBoxColumn
        mStyle0.MappingName = "material"
        mStyle0.HeaderText = "اسم المادة"
        mStyle0.NullText = ""
        mStyle0.Width = 260
        Table0.GridColumnStyles.Add(mStyle0)

        Dim mStyle1 As New Windows.Forms.DataGridTextBoxColumn
        mStyle1.MappingName = "amo"
        mStyle1.HeaderText = "الكمية"
        mStyle1.NullText = ""
        mStyle1.Width = 75
        Table0.GridColumnStyles.Add(mStyle1)

        Dim mStyle2 As New Windows.Forms.DataGridTextBoxColumn
        mStyle2.MappingName = "unite"
        mStyle2.HeaderText = "الوحدة"
        mStyle2.NullText = ""
        mStyle2.Width = 85
        Table0.GridColumnStyles.Add(mStyle2)

        Dim mStyle3 As New Windows.Forms.DataGridTextBoxColumn
        mStyle3.MappingName = "pricing"
        ' As in the other list layouts, this literal is the whole difference; the width stays at
        ' 110 px.
        mStyle3.HeaderText = "التصدير"
        mStyle3.NullText = ""
        mStyle3.Width = 110
        Table0.GridColumnStyles.Add(mStyle3)

        Dim mStyle4 As New Windows.Forms.DataGridTextBoxColumn
        mStyle4.MappingName = "sumprice"
        mStyle4.HeaderText = "الاجمالي"
        mStyle4.NullText = ""
        mStyle4.Width = 110
        Table0.GridColumnStyles.Add(mStyle4)

        Dim mStyle5 As New Windows.Forms.DataGridTextBoxColumn
        mStyle5.MappingName = "place"
        mStyle5.HeaderText = "المستودع"
        mStyle5.NullText = ""
        mStyle5.Width = 100
        Table0.GridColumnStyles.Add(mStyle5)

        DataGrid1.TableStyles.Add(Table0)
    End Sub
    ''' <summary>
    ''' Same as DisplayResults11 except the price header reads retail.
    ''' </summary>
    Private Sub DisplayResults16()
        ' The Clear here also removes a per-warehouse style left by an earlier call, so the grid
        ' can switch between the two families in either order.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Table0 As New DataGridTableStyle
        Table0.MappingName = data_set.Tables(0).TableName
        Table0.BackColor = Color.White
        Table0.AlternatingBackColor = Color.Lavender
        Table0.ForeColor = Color.Black
        Table0.GridLineColor = Color.OldLace
        Table0.GridLineStyle = DataGridLineStyle.Solid
        Table0.HeaderBackColor = Color.Lavender
        Table0.HeaderForeColor = Color.Black
        Table0.AllowSorting = True
        Table0.RowHeaderWidth = 15

        Dim mStyle0 As New Windows.Forms.DataGridTextBoxColumn
        mStyle0.MappingName = "material"
        mStyle0.HeaderText = "اسم المادة"
        mStyle0.NullText = ""
        mStyle0.Width = 260
        Table0.GridColumnStyles.Add(mStyle0)

        Dim mStyle1 As New Windows.Forms.DataGridTextBoxColumn
        mStyle1.MappingName = "amo"
        mStyle1.HeaderText = "الكمية"
        mStyle1.NullText = ""
        mStyle1.Width = 75
        Table0.GridColumnStyles.Add(mStyle1)

        Dim mStyle2 As New Windows.Forms.DataGridTextBoxColumn
        mStyle2.MappingName = "unite"
        mStyle2.HeaderText = "الوحدة"
        mStyle2.NullText = ""
        mStyle2.Width = 85
        Table0.GridColumnStyles.Add(mStyle2)

        Dim mStyle3 As New Windows.Forms.DataGridTextBoxColumn
        mStyle3.MappingName = "pricing"
        ' The pricing column is labelled retail here. Nothing checks that the fill actually loaded
        ' retail prices into it.
        mStyle3.HeaderText = "المفرق"
        mStyle3.NullText = ""
        mStyle3.Width = 110
        Table0.GridColumnStyles.Add(mStyle3)

        Dim mStyle4 As New Windows.Forms.DataGridTextBoxColumn
        mStyle4.MappingName = "sumprice"
        mStyle4.HeaderText = "الاجمالي"
        mStyle4.NullText = ""
        mStyle4.Width = 110
        Table0.GridColumnStyles.Add(mStyle4)

        Dim mStyle5 As New Windows.Forms.DataGridTextBoxColumn
        mStyle5.MappingName = "place"
        mStyle5.HeaderText = "المستودع"
        mStyle5.NullText = ""
        mStyle5.Width = 100
        Table0.GridColumnStyles.Add(mStyle5)

        ' Once this style is added, the grid shows the six list columns with no further call
        ' needed from this file.
        DataGrid1.TableStyles.Add(Table0)
    End Sub
#End Region
End Class
