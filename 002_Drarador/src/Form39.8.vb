' Four routines on the form rebind DataGrid1 to the first table of data_set and replace the grid's
' layout with a newly built DataGridTableStyle. Each one clears the existing styles, points the
' grid at the table, applies shared colours and sorting, adds text-box column styles in a fixed
' order, and then registers the style. The leading columns use literal Arabic headers. The columns
' named place, place1, place2 and so on take their headers from ListBox10: item 0 heads place and
' item N heads placeN. The routines differ only in their leading columns, their widths and how
' many place columns follow, so ListBox10 must be filled before any of them runs.
Imports System.Data.SqlClient
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the total-quantity layout: code, name, summed quantity and unit, then twelve place
    ''' columns, place through place11, headed by ListBox10 items 0 to 11. ListBox10 must hold at
    ''' least twelve items, or the Items(11) lookup throws before the style is added, leaving the
    ''' grid bound with its default generated columns. The styles are cleared first because the
    ''' grid's style collection rejects a second style with the same mapping name, so calling this
    ''' twice, or after another routine, would otherwise fail.
    ''' </summary>
    Private Sub DisplayResults192()
        ' Display the data in a table style.
        DataGrid1.TableStyles.Clear()

        ' Use total data set.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Assign styles.
        Dim table_style As New DataGridTableStyle
        ' The style only applies when its mapping name equals the bound table's TableName, and
        ' copying the name from the same table keeps the two in step whatever the table is called.
        ' Once the style applies, only the column styles added below are shown, and any other
        ' column in the table stays hidden.
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        ' Rows alternate between white and lavender, and the header uses the same lavender so it
        ' matches every second row.
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.Lavender
        table_style.HeaderForeColor = Color.Black
        ' Clicking a column header sorts the displayed rows by that column.
        table_style.AllowSorting = True
        ' A 15-pixel row header leaves room for little more than the row marker. Worked total: 90
        ' + 180 + 100 + 70 for the leading columns plus 12 × 70 for the place columns gives 1280
        ' pixels of data, or 1295 with the row header, so a narrower grid scrolls sideways.
        table_style.RowHeaderWidth = 15

        ' Add columns.
        Dim format_column As DataGridTextBoxColumn

        ' One DataGridTextBoxColumn is built for each shown column, reusing the same variable. The
        ' order of the Add calls is the display order, and each MappingName must match a column
        ' name in the table for its data to appear.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "numb"
        format_column.HeaderText = "رمز المادة"
        ' An empty NullText shows database nulls as blank cells instead of the grid's default null
        ' marker, and every column in these routines does the same.
        format_column.NullText = ""
        format_column.Width = 90
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "name"
        format_column.HeaderText = "اسم المادة"
        format_column.NullText = ""
        format_column.Width = 180
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "amo"
        format_column.HeaderText = "مجموع الكمية"
        format_column.NullText = ""
        format_column.Width = 100
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "unite"
        format_column.HeaderText = "الوحدة"
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place"
        ' From here on, headers come from ListBox10 at run time: item 0 heads place and item N
        ' heads placeN. Items returns Object, which is converted to the header string when
        ' assigned.
        format_column.HeaderText = ListBox10.Items(0)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place1"
        format_column.HeaderText = ListBox10.Items(1)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place2"
        format_column.HeaderText = ListBox10.Items(2)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place3"
        format_column.HeaderText = ListBox10.Items(3)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place4"
        format_column.HeaderText = ListBox10.Items(4)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place5"
        format_column.HeaderText = ListBox10.Items(5)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place6"
        format_column.HeaderText = ListBox10.Items(6)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place7"
        format_column.HeaderText = ListBox10.Items(7)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place8"
        format_column.HeaderText = ListBox10.Items(8)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place9"
        format_column.HeaderText = ListBox10.Items(9)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place10"
        format_column.HeaderText = ListBox10.Items(10)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place11"
        ' This is the last place column, and it reads ListBox10.Items(11), the twelfth item, which
        ' sets the minimum list size for this routine.
        format_column.HeaderText = ListBox10.Items(11)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        ' Add the TableStyle to the grid.
        DataGrid1.TableStyles.Add(table_style)
    End Sub
    ''' <summary>
    ''' Same leading columns and widths as DisplayResults192, but with eleven place columns, place
    ''' through place10, so ListBox10 needs only eleven items and any place11 column in the table is
    ''' not shown. Total width is 440 for the leading columns plus 11 × 70 = 770, which gives 1210
    ''' pixels, or 1225 with the row header.
    ''' </summary>
    Private Sub DisplayResults193()
        ' Display the data in a table style.
        DataGrid1.TableStyles.Clear()

        ' Use total data set.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Assign styles.
        Dim table_style As New DataGridTableStyle
        ' As in the other routines, the style must carry the bound table's name, or the grid falls
        ' back to its default generated columns.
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

        ' Add columns.
        Dim format_column As DataGridTextBoxColumn

        ' Leading columns are numb at 90, name at 180, summed amo at 100 and unite at 70, with
        ' literal Arabic headers for material code, material name, total quantity and unit.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "numb"
        format_column.HeaderText = "رمز المادة"
        format_column.NullText = ""
        format_column.Width = 90
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "name"
        format_column.HeaderText = "اسم المادة"
        format_column.NullText = ""
        format_column.Width = 180
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "amo"
        format_column.HeaderText = "مجموع الكمية"
        format_column.NullText = ""
        format_column.Width = 100
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "unite"
        format_column.HeaderText = "الوحدة"
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        ' Place columns stay 70 wide here. Headers follow ListBox10 order, so reordering the list
        ' relabels the columns without moving any data.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place"
        format_column.HeaderText = ListBox10.Items(0)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place1"
        format_column.HeaderText = ListBox10.Items(1)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place2"
        format_column.HeaderText = ListBox10.Items(2)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place3"
        format_column.HeaderText = ListBox10.Items(3)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place4"
        format_column.HeaderText = ListBox10.Items(4)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place5"
        format_column.HeaderText = ListBox10.Items(5)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place6"
        format_column.HeaderText = ListBox10.Items(6)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place7"
        format_column.HeaderText = ListBox10.Items(7)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place8"
        format_column.HeaderText = ListBox10.Items(8)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place9"
        format_column.HeaderText = ListBox10.Items(9)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        ' The run ends at place10 and Items(10); showing place11 as well would also require a
        ' twelfth list item.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place10"
        format_column.HeaderText = ListBox10.Items(10)
        format_column.NullText = ""
        format_column.Width = 70
        table_style.GridColumnStyles.Add(format_column)

        ' Add the TableStyle to the Grid.
        DataGrid1.TableStyles.Add(table_style)
    End Sub

    ''' <summary>
    ''' Purchase layout: the table is expected to expose material, place16, amo and unite instead of
    ''' numb and name. Their headers read material name, purchase quantity, current quantity and
    ''' unit. Ten place columns follow, place through place9, headed by ListBox10 items 0 to 9.
    ''' Every column after the name is 75 wide, so the data width is 180 + 3 × 75 + 10 × 75 = 1155
    ''' pixels, or 1170 with the row header.
    ''' </summary>
    Private Sub DisplayResults1941()
        ' Display the data in a table style.
        DataGrid1.TableStyles.Clear()

        ' Use total data set.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Assign styles.
        Dim table_style As New DataGridTableStyle
        ' The shared appearance settings are identical in all four routines, so changing the
        ' colours means editing each copy.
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

        ' Add columns.
        Dim format_column As DataGridTextBoxColumn

        ' No code column is shown in this layout, which leaves the 180-pixel material column as
        ' the only identifier on each row.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "material"
        format_column.HeaderText = "اسم المادة"
        format_column.NullText = ""
        format_column.Width = 180
        table_style.GridColumnStyles.Add(format_column)

        ' place16 sits second, between the name and amo, and has its own literal header rather
        ' than a ListBox10 item. It is therefore outside the indexed place run below, and its
        ' number does not tie it to any list item.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place16"
        format_column.HeaderText = "كمية الشراء"
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "amo"
        format_column.HeaderText = "الكمية الحالية"
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "unite"
        format_column.HeaderText = "الوحدة"
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        ' The indexed run restarts at place with ListBox10.Items(0), exactly as in the
        ' total-quantity layouts, so the same list labels both kinds of grid.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place"
        format_column.HeaderText = ListBox10.Items(0)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place1"
        format_column.HeaderText = ListBox10.Items(1)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place2"
        format_column.HeaderText = ListBox10.Items(2)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place3"
        format_column.HeaderText = ListBox10.Items(3)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place4"
        format_column.HeaderText = ListBox10.Items(4)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place5"
        format_column.HeaderText = ListBox10.Items(5)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place6"
        format_column.HeaderText = ListBox10.Items(6)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place7"
        format_column.HeaderText = ListBox10.Items(7)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place8"
        format_column.HeaderText = ListBox10.Items(8)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        ' The run stops at place9 and Items(9), so this routine needs ten list items, fewer than
        ' any other routine here.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place9"
        format_column.HeaderText = ListBox10.Items(9)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        ' Add the TableStyle to the Grid.
        DataGrid1.TableStyles.Add(table_style)
    End Sub
    ''' <summary>
    ''' Identical to DisplayResults1941 except for one more place column, place10 from Items(10). It
    ''' therefore needs eleven list items and spans 180 + 3 × 75 + 11 × 75 = 1230 pixels of data, or
    ''' 1245 with the row header.
    ''' </summary>
    Private Sub DisplayResults19411()
        ' Display the data in a table style.
        DataGrid1.TableStyles.Clear()

        ' Use total data set.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Assign styles.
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

        ' Add columns.
        Dim format_column As DataGridTextBoxColumn

        ' The leading columns match the purchase layout above in names, headers, order and widths.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "material"
        format_column.HeaderText = "اسم المادة"
        format_column.NullText = ""
        format_column.Width = 180
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place16"
        format_column.HeaderText = "كمية الشراء"
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "amo"
        format_column.HeaderText = "الكمية الحالية"
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "unite"
        format_column.HeaderText = "الوحدة"
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place"
        format_column.HeaderText = ListBox10.Items(0)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place1"
        format_column.HeaderText = ListBox10.Items(1)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place2"
        format_column.HeaderText = ListBox10.Items(2)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place3"
        format_column.HeaderText = ListBox10.Items(3)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place4"
        format_column.HeaderText = ListBox10.Items(4)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place5"
        format_column.HeaderText = ListBox10.Items(5)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place6"
        format_column.HeaderText = ListBox10.Items(6)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place7"
        format_column.HeaderText = ListBox10.Items(7)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place8"
        format_column.HeaderText = ListBox10.Items(8)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place9"
        format_column.HeaderText = ListBox10.Items(9)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        ' This extra column is the only difference from DisplayResults1941; removing it would make
        ' the two purchase layouts identical.
        format_column = New DataGridTextBoxColumn
        format_column.MappingName = "place10"
        format_column.HeaderText = ListBox10.Items(10)
        format_column.NullText = ""
        format_column.Width = 75
        table_style.GridColumnStyles.Add(format_column)

        ' Add the TableStyle to the Grid.
        DataGrid1.TableStyles.Add(table_style)
    End Sub

End Class
