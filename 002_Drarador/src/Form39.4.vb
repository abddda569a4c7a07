' Four near-identical routines rebind DataGrid1 to the first table of data_set and replace its
' look with a freshly built DataGridTableStyle. Each lays out the same four fixed columns (numb,
' name, amo, unite), then a run of per-place columns named place, place1, place2 and so on, whose
' captions are read from ListBox10 by position. They differ only in how many place columns they
' map (7, 8, 15 or 16) and in a few widths and captions. Both data_set and ListBox10 must be
' filled before any routine runs, because every one reads them directly.
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms

Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Data.OleDb


Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Styles the grid for a table carrying seven place columns (place through place6). The
    ''' existing styles are cleared first because the grid's style collection rejects a second style
    ''' with the same MappingName, so calling this twice on the same table would otherwise fail.
    ''' Column widths add up to 90+220+100+70+7*70 = 970 pixels, plus the 15-pixel row header.
    ''' </summary>
    Private Sub DisplayResults186()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        ' Add a DataGridTableStyle object.
        Dim table_style As New DataGridTableStyle
        ' The style is only applied when its MappingName equals the bound table's name. If the two
        ' differ, the grid ignores this style and keeps showing its default columns.
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        ' Rows alternate between white and lavender, and the header shares the lavender so it
        ' blends with the striping.
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.Lavender
        table_style.HeaderForeColor = Color.Black
        ' Lets the user sort by clicking a column header. Sorting changes only the view, not the
        ' order of rows in data_set.
        table_style.AllowSorting = True
        ' Keeps the row-selector strip narrow, leaving more room for the place columns.
        table_style.RowHeaderWidth = 15


        ' Namual Add Columns.
        Dim text_column As New DataGridTextBoxColumn
        ' Columns appear in the order they are added to GridColumnStyles. Once the style holds
        ' column styles, only these mapped columns are displayed and any other table columns stay
        ' hidden.
        text_column.MappingName = "numb"
        text_column.HeaderText = "رمز المادة"
        ' An empty NullText makes DBNull cells show blank instead of the default "(null)" text.
        text_column.NullText = ""
        text_column.Width = 90
        table_style.GridColumnStyles.Add(text_column)
        Dim text_column2 As New DataGridTextBoxColumn
        ' Item name gets the widest column in this routine, 220 pixels. The wider tables in the
        ' later routines shrink it to leave room for more place columns.
        text_column2.MappingName = "name"
        text_column2.HeaderText = "اسم المادة"
        text_column2.NullText = ""
        text_column2.Width = 220
        table_style.GridColumnStyles.Add(text_column2)
        Dim text_column9 As New DataGridTextBoxColumn
        text_column9.MappingName = "amo"
        ' The fixed captions are Arabic labels for item code, item name, total quantity and unit.
        text_column9.HeaderText = "مجموع الكمية"
        text_column9.NullText = ""
        text_column9.Width = 100
        table_style.GridColumnStyles.Add(text_column9)
        Dim text_column8 As New DataGridTextBoxColumn
        text_column8.MappingName = "unite"
        text_column8.HeaderText = "الوحدة"
        text_column8.NullText = ""
        text_column8.Width = 70
        table_style.GridColumnStyles.Add(text_column8)
        Dim text_column11 As New DataGridTextBoxColumn
        text_column11.MappingName = "place"
        ' Place captions come from ListBox10 by index: item 0 labels the column "place", and item
        ' k labels "placek". The list order must therefore match the table's place columns. If the
        ' list holds fewer than seven items, indexing throws ArgumentOutOfRangeException and the
        ' grid stays unstyled.
        text_column11.HeaderText = ListBox10.Items(0)
        text_column11.NullText = ""
        text_column11.Width = 70
        table_style.GridColumnStyles.Add(text_column11)
        Dim text_column111 As New DataGridTextBoxColumn
        text_column111.MappingName = "place1"
        text_column111.HeaderText = ListBox10.Items(1)
        text_column111.NullText = ""
        text_column111.Width = 70
        table_style.GridColumnStyles.Add(text_column111)
        Dim text_column112 As New DataGridTextBoxColumn
        text_column112.MappingName = "place2"
        text_column112.HeaderText = ListBox10.Items(2)
        text_column112.NullText = ""
        text_column112.Width = 70
        table_style.GridColumnStyles.Add(text_column112)
        Dim text_column113 As New DataGridTextBoxColumn
        text_column113.MappingName = "place3"
        text_column113.HeaderText = ListBox10.Items(3)
        text_column113.NullText = ""
        text_column113.Width = 70
        table_style.GridColumnStyles.Add(text_column113)
        Dim text_column114 As New DataGridTextBoxColumn
        text_column114.MappingName = "place4"
        text_column114.HeaderText = ListBox10.Items(4)
        text_column114.NullText = ""
        text_column114.Width = 70
        table_style.GridColumnStyles.Add(text_column114)


        ' The sixth place column needs ListBox10 item 5.
        Dim text_column115 As New DataGridTextBoxColumn
        text_column115.MappingName = "place5"
        text_column115.HeaderText = ListBox10.Items(5)
        text_column115.NullText = ""
        text_column115.Width = 70
        table_style.GridColumnStyles.Add(text_column115)

        Dim text_column116 As New DataGridTextBoxColumn
        text_column116.MappingName = "place6"
        ' Item 6 is the last one this routine reads, so ListBox10 needs at least seven entries
        ' here.
        text_column116.HeaderText = ListBox10.Items(6)
        text_column116.NullText = ""
        text_column116.Width = 70
        table_style.GridColumnStyles.Add(text_column116)


        ' The style is attached only after all its columns are built, so the grid lays out the
        ' finished column set in one step.
        DataGrid1.TableStyles.Add(table_style)

    End Sub


    ''' <summary>
    ''' Same layout as the seven-place version, extended to eight place columns (place through
    ''' place7). The name column is 20 pixels narrower to make room: 90+200+100+70+8*70 = 1020
    ''' pixels of columns.
    ''' </summary>
    Private Sub DisplayResults187()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' Clearing before rebinding matters here too. It lets this routine replace a style left by
        ' any of the other three routines for the same table name.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Add a DataGridTableStyle object.
        Dim table_style As New DataGridTableStyle
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.Lavender
        table_style.HeaderForeColor = Color.Black
        table_style.AllowSorting = True
        table_style.RowHeaderWidth = 15


        ' Namual Add Columns.
        Dim text_column As New DataGridTextBoxColumn
        text_column.MappingName = "numb"
        text_column.HeaderText = "رمز المادة"
        text_column.NullText = ""
        text_column.Width = 90
        table_style.GridColumnStyles.Add(text_column)
        Dim text_column2 As New DataGridTextBoxColumn
        text_column2.MappingName = "name"
        text_column2.HeaderText = "اسم المادة"
        text_column2.NullText = ""
        ' Name width drops from 220 to 200 to offset the extra place column.
        text_column2.Width = 200
        table_style.GridColumnStyles.Add(text_column2)
        Dim text_column9 As New DataGridTextBoxColumn
        text_column9.MappingName = "amo"
        text_column9.HeaderText = "مجموع الكمية"
        text_column9.NullText = ""
        text_column9.Width = 100
        table_style.GridColumnStyles.Add(text_column9)
        Dim text_column8 As New DataGridTextBoxColumn
        text_column8.MappingName = "unite"
        text_column8.HeaderText = "الوحدة"
        text_column8.NullText = ""
        text_column8.Width = 70
        table_style.GridColumnStyles.Add(text_column8)
        Dim text_column11 As New DataGridTextBoxColumn
        text_column11.MappingName = "place"
        ' The same index-to-name pairing holds: ListBox10 item k labels column placek, with item 0
        ' labelling the unsuffixed "place".
        text_column11.HeaderText = ListBox10.Items(0)
        text_column11.NullText = ""
        text_column11.Width = 70
        table_style.GridColumnStyles.Add(text_column11)
        Dim text_column111 As New DataGridTextBoxColumn
        text_column111.MappingName = "place1"
        text_column111.HeaderText = ListBox10.Items(1)
        text_column111.NullText = ""
        text_column111.Width = 70
        table_style.GridColumnStyles.Add(text_column111)
        Dim text_column112 As New DataGridTextBoxColumn
        text_column112.MappingName = "place2"
        text_column112.HeaderText = ListBox10.Items(2)
        text_column112.NullText = ""
        text_column112.Width = 70
        table_style.GridColumnStyles.Add(text_column112)
        Dim text_column113 As New DataGridTextBoxColumn
        text_column113.MappingName = "place3"
        text_column113.HeaderText = ListBox10.Items(3)
        text_column113.NullText = ""
        text_column113.Width = 70
        table_style.GridColumnStyles.Add(text_column113)
        Dim text_column114 As New DataGridTextBoxColumn
        text_column114.MappingName = "place4"
        text_column114.HeaderText = ListBox10.Items(4)
        text_column114.NullText = ""
        text_column114.Width = 70
        table_style.GridColumnStyles.Add(text_column114)


        Dim text_column115 As New DataGridTextBoxColumn
        text_column115.MappingName = "place5"
        text_column115.HeaderText = ListBox10.Items(5)
        text_column115.NullText = ""
        text_column115.Width = 70
        table_style.GridColumnStyles.Add(text_column115)

        Dim text_column116 As New DataGridTextBoxColumn
        text_column116.MappingName = "place6"
        text_column116.HeaderText = ListBox10.Items(6)
        text_column116.NullText = ""
        text_column116.Width = 70
        table_style.GridColumnStyles.Add(text_column116)

        ' Reading item 7 means ListBox10 must hold at least eight entries before this routine
        ' runs.
        Dim text_column117 As New DataGridTextBoxColumn
        text_column117.MappingName = "place7"
        text_column117.HeaderText = ListBox10.Items(7)
        text_column117.NullText = ""
        text_column117.Width = 70
        table_style.GridColumnStyles.Add(text_column117)


        ' If the table lacks a place7 column, this style still lists it. Its display then depends
        ' on how the grid handles a mapping name it cannot find.
        DataGrid1.TableStyles.Add(table_style)

    End Sub

    ''' <summary>
    ''' Fifteen place columns (place through place14) at 70 pixels each. Total column width is
    ''' 90+180+100+70+15*70 = 1490 pixels, so the grid will usually need horizontal scrolling.
    ''' </summary>
    Private Sub DisplayResults188()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' Binds to the same first table as the other routines, so data_set must be refilled with
        ' the wider result before this call.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Add a DataGridTableStyle object.
        Dim table_style As New DataGridTableStyle
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.Lavender
        table_style.HeaderForeColor = Color.Black
        table_style.AllowSorting = True
        table_style.RowHeaderWidth = 15


        ' Namual Add Columns.
        Dim text_column As New DataGridTextBoxColumn
        text_column.MappingName = "numb"
        text_column.HeaderText = "رمز المادة"
        text_column.NullText = ""
        text_column.Width = 90
        table_style.GridColumnStyles.Add(text_column)
        Dim text_column2 As New DataGridTextBoxColumn
        text_column2.MappingName = "name"
        text_column2.HeaderText = "اسم المادة"
        text_column2.NullText = ""
        ' Name shrinks further to 180 pixels because of the longer row of place columns.
        text_column2.Width = 180
        table_style.GridColumnStyles.Add(text_column2)
        Dim text_column9 As New DataGridTextBoxColumn
        text_column9.MappingName = "amo"
        text_column9.HeaderText = "مجموع الكمية"
        text_column9.NullText = ""
        text_column9.Width = 100
        table_style.GridColumnStyles.Add(text_column9)
        Dim text_column8 As New DataGridTextBoxColumn
        text_column8.MappingName = "unite"
        text_column8.HeaderText = "الوحدة"
        text_column8.NullText = ""
        text_column8.Width = 70
        table_style.GridColumnStyles.Add(text_column8)
        Dim text_column11 As New DataGridTextBoxColumn
        text_column11.MappingName = "place"
        ' ListBox10 must hold at least fifteen items (indexes 0 to 14). A shorter list throws
        ' partway through, before the style is added to the grid.
        text_column11.HeaderText = ListBox10.Items(0)
        text_column11.NullText = ""
        text_column11.Width = 70
        table_style.GridColumnStyles.Add(text_column11)
        Dim text_column111 As New DataGridTextBoxColumn
        text_column111.MappingName = "place1"
        text_column111.HeaderText = ListBox10.Items(1)
        text_column111.NullText = ""
        text_column111.Width = 70
        table_style.GridColumnStyles.Add(text_column111)
        Dim text_column112 As New DataGridTextBoxColumn
        text_column112.MappingName = "place2"
        text_column112.HeaderText = ListBox10.Items(2)
        text_column112.NullText = ""
        text_column112.Width = 70
        table_style.GridColumnStyles.Add(text_column112)
        Dim text_column113 As New DataGridTextBoxColumn
        text_column113.MappingName = "place3"
        text_column113.HeaderText = ListBox10.Items(3)
        text_column113.NullText = ""
        text_column113.Width = 70
        table_style.GridColumnStyles.Add(text_column113)
        Dim text_column114 As New DataGridTextBoxColumn
        text_column114.MappingName = "place4"
        text_column114.HeaderText = ListBox10.Items(4)
        text_column114.NullText = ""
        text_column114.Width = 70
        table_style.GridColumnStyles.Add(text_column114)


        Dim text_column115 As New DataGridTextBoxColumn
        text_column115.MappingName = "place5"
        text_column115.HeaderText = ListBox10.Items(5)
        text_column115.NullText = ""
        text_column115.Width = 70
        table_style.GridColumnStyles.Add(text_column115)

        Dim text_column116 As New DataGridTextBoxColumn
        text_column116.MappingName = "place6"
        text_column116.HeaderText = ListBox10.Items(6)
        text_column116.NullText = ""
        text_column116.Width = 70
        table_style.GridColumnStyles.Add(text_column116)

        Dim text_column117 As New DataGridTextBoxColumn
        text_column117.MappingName = "place7"
        text_column117.HeaderText = ListBox10.Items(7)
        text_column117.NullText = ""
        text_column117.Width = 70
        table_style.GridColumnStyles.Add(text_column117)

        ' From here on, the columns extend past the eight used by the previous routine.
        Dim text_column118 As New DataGridTextBoxColumn
        text_column118.MappingName = "place8"
        text_column118.HeaderText = ListBox10.Items(8)
        text_column118.NullText = ""
        text_column118.Width = 70
        table_style.GridColumnStyles.Add(text_column118)

        Dim text_column119 As New DataGridTextBoxColumn
        text_column119.MappingName = "place9"
        text_column119.HeaderText = ListBox10.Items(9)
        text_column119.NullText = ""
        text_column119.Width = 70
        table_style.GridColumnStyles.Add(text_column119)


        ' Suffixes are not zero-padded. Item 10 pairs with "place10", so the mapping names must
        ' match the table's column names exactly as written.
        Dim text_column1110 As New DataGridTextBoxColumn
        text_column1110.MappingName = "place10"
        text_column1110.HeaderText = ListBox10.Items(10)
        text_column1110.NullText = ""
        text_column1110.Width = 70
        table_style.GridColumnStyles.Add(text_column1110)


        Dim text_column1111 As New DataGridTextBoxColumn
        text_column1111.MappingName = "place11"
        text_column1111.HeaderText = ListBox10.Items(11)
        text_column1111.NullText = ""
        text_column1111.Width = 70
        table_style.GridColumnStyles.Add(text_column1111)

        ' Each place column repeats the same pattern: mapping name, caption from the list, blank
        ' NullText, 70-pixel width.
        Dim text_column1112 As New DataGridTextBoxColumn
        text_column1112.MappingName = "place12"
        text_column1112.HeaderText = ListBox10.Items(12)
        text_column1112.NullText = ""
        text_column1112.Width = 70
        table_style.GridColumnStyles.Add(text_column1112)

        Dim text_column1113 As New DataGridTextBoxColumn
        text_column1113.MappingName = "place13"
        text_column1113.HeaderText = ListBox10.Items(13)
        text_column1113.NullText = ""
        text_column1113.Width = 70
        table_style.GridColumnStyles.Add(text_column1113)


        ' Item 14 is the highest index read here, which is where the fifteen-item minimum comes
        ' from.
        Dim text_column1114 As New DataGridTextBoxColumn
        text_column1114.MappingName = "place14"
        text_column1114.HeaderText = ListBox10.Items(14)
        text_column1114.NullText = ""
        text_column1114.Width = 70
        table_style.GridColumnStyles.Add(text_column1114)


        ' Replaces any style removed by the Clear at the top, so only one style per table name is
        ' ever present after this call.
        DataGrid1.TableStyles.Add(table_style)

    End Sub

    ''' <summary>
    ''' Sixteen place columns (place through place15), all widened to 75 pixels. The total-quantity
    ''' column grows to 150 pixels, giving 90+180+150+75+16*75 = 1695 pixels of columns.
    ''' </summary>
    Private Sub DisplayResults189()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' Expects data_set's first table to be the sixteen-place result. The other routines bind
        ' that same table with fewer place columns.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Add a DataGridTableStyle object.
        Dim table_style As New DataGridTableStyle
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.Lavender
        table_style.HeaderForeColor = Color.Black
        table_style.AllowSorting = True
        table_style.RowHeaderWidth = 15


        ' Namual Add Columns.
        Dim text_column As New DataGridTextBoxColumn
        text_column.MappingName = "numb"
        text_column.HeaderText = "رمز المادة"
        text_column.NullText = ""
        text_column.Width = 90
        table_style.GridColumnStyles.Add(text_column)
        Dim text_column2 As New DataGridTextBoxColumn
        text_column2.MappingName = "name"
        text_column2.HeaderText = "اسم المادة"
        text_column2.NullText = ""
        text_column2.Width = 180
        table_style.GridColumnStyles.Add(text_column2)
        Dim text_column9 As New DataGridTextBoxColumn
        text_column9.MappingName = "amo"
        ' This routine uses a shortened total-quantity caption, though its column is wider than in
        ' the others.
        text_column9.HeaderText = "مجموع ك"
        text_column9.NullText = ""
        text_column9.Width = 150
        table_style.GridColumnStyles.Add(text_column9)
        Dim text_column8 As New DataGridTextBoxColumn
        text_column8.MappingName = "unite"
        text_column8.HeaderText = "الوحدة"
        text_column8.NullText = ""
        ' The unit column widens to 75 pixels to match the place columns in this layout.
        text_column8.Width = 75
        table_style.GridColumnStyles.Add(text_column8)
        Dim text_column11 As New DataGridTextBoxColumn
        text_column11.MappingName = "place"
        ' ListBox10 must hold at least sixteen items here, because indexes 0 through 15 are read.
        text_column11.HeaderText = ListBox10.Items(0)
        text_column11.NullText = ""
        text_column11.Width = 75
        table_style.GridColumnStyles.Add(text_column11)
        Dim text_column111 As New DataGridTextBoxColumn
        text_column111.MappingName = "place1"
        text_column111.HeaderText = ListBox10.Items(1)
        text_column111.NullText = ""
        text_column111.Width = 75
        table_style.GridColumnStyles.Add(text_column111)
        Dim text_column112 As New DataGridTextBoxColumn
        text_column112.MappingName = "place2"
        text_column112.HeaderText = ListBox10.Items(2)
        text_column112.NullText = ""
        text_column112.Width = 75
        table_style.GridColumnStyles.Add(text_column112)
        Dim text_column113 As New DataGridTextBoxColumn
        text_column113.MappingName = "place3"
        text_column113.HeaderText = ListBox10.Items(3)
        text_column113.NullText = ""
        text_column113.Width = 75
        table_style.GridColumnStyles.Add(text_column113)
        Dim text_column114 As New DataGridTextBoxColumn
        text_column114.MappingName = "place4"
        text_column114.HeaderText = ListBox10.Items(4)
        text_column114.NullText = ""
        text_column114.Width = 75
        table_style.GridColumnStyles.Add(text_column114)


        Dim text_column115 As New DataGridTextBoxColumn
        text_column115.MappingName = "place5"
        text_column115.HeaderText = ListBox10.Items(5)
        text_column115.NullText = ""
        ' All place columns in this routine share the 75-pixel width. The other three routines use
        ' 70 pixels instead.
        text_column115.Width = 75
        table_style.GridColumnStyles.Add(text_column115)

        Dim text_column116 As New DataGridTextBoxColumn
        text_column116.MappingName = "place6"
        text_column116.HeaderText = ListBox10.Items(6)
        text_column116.NullText = ""
        text_column116.Width = 75
        table_style.GridColumnStyles.Add(text_column116)

        Dim text_column117 As New DataGridTextBoxColumn
        text_column117.MappingName = "place7"
        text_column117.HeaderText = ListBox10.Items(7)
        text_column117.NullText = ""
        text_column117.Width = 75
        table_style.GridColumnStyles.Add(text_column117)

        Dim text_column118 As New DataGridTextBoxColumn
        text_column118.MappingName = "place8"
        text_column118.HeaderText = ListBox10.Items(8)
        text_column118.NullText = ""
        text_column118.Width = 75
        table_style.GridColumnStyles.Add(text_column118)

        Dim text_column119 As New DataGridTextBoxColumn
        text_column119.MappingName = "place9"
        text_column119.HeaderText = ListBox10.Items(9)
        text_column119.NullText = ""
        text_column119.Width = 75
        table_style.GridColumnStyles.Add(text_column119)


        ' As in the fifteen-place routine, item 10 pairs with the unpadded name "place10".
        Dim text_column1110 As New DataGridTextBoxColumn
        text_column1110.MappingName = "place10"
        text_column1110.HeaderText = ListBox10.Items(10)
        text_column1110.NullText = ""
        text_column1110.Width = 75
        table_style.GridColumnStyles.Add(text_column1110)


        Dim text_column1111 As New DataGridTextBoxColumn
        text_column1111.MappingName = "place11"
        text_column1111.HeaderText = ListBox10.Items(11)
        text_column1111.NullText = ""
        text_column1111.Width = 75
        table_style.GridColumnStyles.Add(text_column1111)

        Dim text_column1112 As New DataGridTextBoxColumn
        text_column1112.MappingName = "place12"
        text_column1112.HeaderText = ListBox10.Items(12)
        text_column1112.NullText = ""
        text_column1112.Width = 75
        table_style.GridColumnStyles.Add(text_column1112)

        Dim text_column1113 As New DataGridTextBoxColumn
        text_column1113.MappingName = "place13"
        text_column1113.HeaderText = ListBox10.Items(13)
        text_column1113.NullText = ""
        text_column1113.Width = 75
        table_style.GridColumnStyles.Add(text_column1113)


        Dim text_column1114 As New DataGridTextBoxColumn
        text_column1114.MappingName = "place14"
        text_column1114.HeaderText = ListBox10.Items(14)
        text_column1114.NullText = ""
        text_column1114.Width = 75
        table_style.GridColumnStyles.Add(text_column1114)

        ' The sixteenth place column is the only one added beyond the fifteen-place layout. It
        ' reads item 15, the last index this routine touches.
        Dim text_column1115 As New DataGridTextBoxColumn
        text_column1115.MappingName = "place15"
        text_column1115.HeaderText = ListBox10.Items(15)
        text_column1115.NullText = ""
        text_column1115.Width = 75
        table_style.GridColumnStyles.Add(text_column1115)

        ' Attaching the finished style switches the grid from its default columns to this
        ' sixteen-place layout.
        DataGrid1.TableStyles.Add(table_style)

    End Sub


End Class
