' Rebinds DataGrid1 to the first table of data_set and replaces the grid's table style so that
' only a chosen set of columns appears, each with a set header and width. Each method builds one
' DataGridTableStyle tied to that table's name. It adds four fixed columns (numb, name, amo,
' unite), then columns named place, place1 and onward whose headers are read from ListBox10 by
' position, and finally installs the style. The second method differs only by one extra place
' column, so ListBox10 must hold at least 22 items for it and 21 for the first, and data_set must
' already hold a table.
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

#Region "النواقص"


    ''' <summary>
    ''' Shows the first table of data_set with 25 styled columns: four fixed ones plus 21 place
    ''' columns whose headers come from ListBox10 items 0 to 20. It can be called again with new
    ''' data, because the old style is cleared before the new one is added.
    ''' </summary>
    Private Sub DisplayResults18915()

        ' Empty the DataGrid.
        DataGrid1.TableStyles.Clear()

        ' Bind the DataGrid to the DataTable.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a DataGridTableStyle and map the
        ' new style to the DataTable.
        Dim ts As New DataGridTableStyle
        ' The grid applies a table style only when its MappingName equals the bound table's name,
        ' so this is read from the same table that was just bound rather than typed in. With a
        ' mismatch the grid falls back to its default style, showing every column with raw column
        ' names.
        ts.MappingName = data_set.Tables(0).TableName

        ' Set the properties of the TableStyle.
        ts.BackColor = Color.White
        ' Odd rows are Lavender and even rows White, and the header uses the same Lavender so that
        ' it ties in with the striping.
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ' Lets the user click a column header to sort the bound rows by that column.
        ts.AllowSorting = True
        ' Keeps the row selector strip narrow, at 15 pixels, so more of the wide place columns fit
        ' on screen.
        ts.RowHeaderWidth = 15

        ' Set the properties of the columns and
        ' add them to the TableStyle.
        Dim col1 As New DataGridTextBoxColumn
        ' Each column's MappingName must match a column name in data_set.Tables(0). Under a custom
        ' table style, only the columns added here are shown, so any other columns in the table
        ' stay hidden.
        col1.MappingName = "numb"
        col1.HeaderText = "رمز المادة"
        ' An empty NullText makes DBNull cells show as blank instead of the grid's default
        ' "(null)" text.
        col1.NullText = ""
        ' Widths are in pixels. Here that gives 90 + 180 + 150 + 75 for the fixed columns plus 21
        ' × 75 for the place columns, 2070 pixels in all, so the grid scrolls sideways on normal
        ' screens.
        col1.Width = 90
        ts.GridColumnStyles.Add(col1)

        Dim col2 As New DataGridTextBoxColumn
        col2.MappingName = "name"
        col2.HeaderText = "اسم المادة"
        col2.NullText = ""
        col2.Width = 180
        ts.GridColumnStyles.Add(col2)

        Dim col3 As New DataGridTextBoxColumn
        col3.MappingName = "amo"
        col3.HeaderText = "مجموع ك"
        col3.NullText = ""
        col3.Width = 150
        ts.GridColumnStyles.Add(col3)

        Dim col4 As New DataGridTextBoxColumn
        col4.MappingName = "unite"
        col4.HeaderText = "الوحدة"
        col4.NullText = ""
        col4.Width = 75
        ts.GridColumnStyles.Add(col4)

        Dim col5 As New DataGridTextBoxColumn
        col5.MappingName = "place"
        ' The header for each place column is taken from ListBox10 by index, so the list order
        ' must match the column order: item 0 heads place, item 1 heads place1, and so on. If
        ' ListBox10 has fewer items than an index used here, Items.Item throws and no style is
        ' installed.
        col5.HeaderText = ListBox10.Items.Item(0)
        col5.NullText = ""
        col5.Width = 75
        ts.GridColumnStyles.Add(col5)

        Dim col6 As New DataGridTextBoxColumn
        col6.MappingName = "place1"
        col6.HeaderText = ListBox10.Items.Item(1)
        col6.NullText = ""
        col6.Width = 75
        ts.GridColumnStyles.Add(col6)

        Dim col7 As New DataGridTextBoxColumn
        col7.MappingName = "place2"
        col7.HeaderText = ListBox10.Items.Item(2)
        col7.NullText = ""
        col7.Width = 75
        ts.GridColumnStyles.Add(col7)

        Dim col8 As New DataGridTextBoxColumn
        col8.MappingName = "place3"
        col8.HeaderText = ListBox10.Items.Item(3)
        col8.NullText = ""
        col8.Width = 75
        ts.GridColumnStyles.Add(col8)

        Dim col9 As New DataGridTextBoxColumn
        col9.MappingName = "place4"
        col9.HeaderText = ListBox10.Items.Item(4)
        col9.NullText = ""
        col9.Width = 75
        ts.GridColumnStyles.Add(col9)

        Dim col11 As New DataGridTextBoxColumn
        col11.MappingName = "place5"
        col11.HeaderText = ListBox10.Items.Item(5)
        col11.NullText = ""
        col11.Width = 75
        ts.GridColumnStyles.Add(col11)

        Dim col10 As New DataGridTextBoxColumn
        col10.MappingName = "place6"
        col10.HeaderText = ListBox10.Items.Item(6)
        col10.NullText = ""
        col10.Width = 75
        ts.GridColumnStyles.Add(col10)

        Dim col12 As New DataGridTextBoxColumn
        col12.MappingName = "place7"
        col12.HeaderText = ListBox10.Items.Item(7)
        col12.NullText = ""
        col12.Width = 75
        ts.GridColumnStyles.Add(col12)

        Dim col13 As New DataGridTextBoxColumn
        col13.MappingName = "place8"
        col13.HeaderText = ListBox10.Items.Item(8)
        col13.NullText = ""
        col13.Width = 75
        ts.GridColumnStyles.Add(col13)

        Dim col14 As New DataGridTextBoxColumn
        col14.MappingName = "place9"
        col14.HeaderText = ListBox10.Items.Item(9)
        col14.NullText = ""
        col14.Width = 75
        ts.GridColumnStyles.Add(col14)

        Dim col15 As New DataGridTextBoxColumn
        col15.MappingName = "place10"
        col15.HeaderText = ListBox10.Items.Item(10)
        col15.NullText = ""
        col15.Width = 75
        ts.GridColumnStyles.Add(col15)

        Dim col16 As New DataGridTextBoxColumn
        col16.MappingName = "place11"
        col16.HeaderText = ListBox10.Items.Item(11)
        col16.NullText = ""
        col16.Width = 75
        ts.GridColumnStyles.Add(col16)

        Dim col17 As New DataGridTextBoxColumn
        col17.MappingName = "place12"
        col17.HeaderText = ListBox10.Items.Item(12)
        col17.NullText = ""
        col17.Width = 75
        ts.GridColumnStyles.Add(col17)

        Dim col18 As New DataGridTextBoxColumn
        col18.MappingName = "place13"
        col18.HeaderText = ListBox10.Items.Item(13)
        col18.NullText = ""
        col18.Width = 75
        ts.GridColumnStyles.Add(col18)

        Dim col19 As New DataGridTextBoxColumn
        col19.MappingName = "place14"
        col19.HeaderText = ListBox10.Items.Item(14)
        col19.NullText = ""
        col19.Width = 75
        ts.GridColumnStyles.Add(col19)

        Dim col20 As New DataGridTextBoxColumn
        col20.MappingName = "place15"
        col20.HeaderText = ListBox10.Items.Item(15)
        col20.NullText = ""
        col20.Width = 75
        ts.GridColumnStyles.Add(col20)

        Dim col21 As New DataGridTextBoxColumn
        col21.MappingName = "place17"
        ' From here the ListBox10 index and the column suffix are no longer equal. Item 16 heads
        ' place17, item 17 heads place18, and so on up to item 20 heading place21, and no column
        ' maps to place16.
        col21.HeaderText = ListBox10.Items.Item(16)
        col21.NullText = ""
        col21.Width = 75
        ts.GridColumnStyles.Add(col21)

        Dim col22 As New DataGridTextBoxColumn
        col22.MappingName = "place18"
        col22.HeaderText = ListBox10.Items.Item(17)
        col22.NullText = ""
        col22.Width = 75
        ts.GridColumnStyles.Add(col22)

        Dim col23 As New DataGridTextBoxColumn
        col23.MappingName = "place19"
        col23.HeaderText = ListBox10.Items.Item(18)
        col23.NullText = ""
        col23.Width = 75
        ts.GridColumnStyles.Add(col23)

        Dim col24 As New DataGridTextBoxColumn
        col24.MappingName = "place20"
        col24.HeaderText = ListBox10.Items.Item(19)
        col24.NullText = ""
        col24.Width = 75
        ts.GridColumnStyles.Add(col24)

        Dim col25 As New DataGridTextBoxColumn
        col25.MappingName = "place21"
        ' This is the highest index read in this method, so ListBox10 needs at least 21 items
        ' before the call.
        col25.HeaderText = ListBox10.Items.Item(20)
        col25.NullText = ""
        col25.Width = 75
        ts.GridColumnStyles.Add(col25)

        ' Add the new TableStyle to the
        ' GridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts)


    End Sub


    ''' <summary>
    ''' Does the same as DisplayResults18915 but adds a 22nd place column, place22, headed by
    ''' ListBox10 item 21. The total width becomes 495 + 22 × 75 = 2145 pixels, so which of the two
    ''' is called depends on how many place columns the current table holds.
    ''' </summary>
    Private Sub DisplayResults18916()

        ' Empty the DataGrid.
        DataGrid1.TableStyles.Clear()

        ' Bind the DataGrid to the DataTable.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a DataGridTableStyle and map the
        ' new style to the DataTable.
        Dim ts As New DataGridTableStyle
        ' The style must carry the current table's name, for the same reason as in the other
        ' method, or the grid ignores it.
        ts.MappingName = data_set.Tables(0).TableName

        ' Set the properties of the TableStyle.
        ts.BackColor = Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = True
        ts.RowHeaderWidth = 15

        ' Set the properties of the columns and
        ' add them to the TableStyle.
        Dim col1 As New DataGridTextBoxColumn
        col1.MappingName = "numb"
        col1.HeaderText = "رمز المادة"
        col1.NullText = ""
        col1.Width = 90
        ts.GridColumnStyles.Add(col1)

        Dim col2 As New DataGridTextBoxColumn
        col2.MappingName = "name"
        col2.HeaderText = "اسم المادة"
        col2.NullText = ""
        col2.Width = 180
        ts.GridColumnStyles.Add(col2)

        Dim col3 As New DataGridTextBoxColumn
        col3.MappingName = "amo"
        col3.HeaderText = "مجموع ك"
        col3.NullText = ""
        col3.Width = 150
        ts.GridColumnStyles.Add(col3)

        Dim col4 As New DataGridTextBoxColumn
        col4.MappingName = "unite"
        col4.HeaderText = "الوحدة"
        col4.NullText = ""
        col4.Width = 75
        ts.GridColumnStyles.Add(col4)

        Dim col5 As New DataGridTextBoxColumn
        col5.MappingName = "place"
        ' As before, place is headed by item 0 and each following placeN by item N, up to place15.
        col5.HeaderText = ListBox10.Items.Item(0)
        col5.NullText = ""
        col5.Width = 75
        ts.GridColumnStyles.Add(col5)

        Dim col6 As New DataGridTextBoxColumn
        col6.MappingName = "place1"
        col6.HeaderText = ListBox10.Items.Item(1)
        col6.NullText = ""
        col6.Width = 75
        ts.GridColumnStyles.Add(col6)

        Dim col7 As New DataGridTextBoxColumn
        col7.MappingName = "place2"
        col7.HeaderText = ListBox10.Items.Item(2)
        col7.NullText = ""
        col7.Width = 75
        ts.GridColumnStyles.Add(col7)

        Dim col8 As New DataGridTextBoxColumn
        col8.MappingName = "place3"
        col8.HeaderText = ListBox10.Items.Item(3)
        col8.NullText = ""
        col8.Width = 75
        ts.GridColumnStyles.Add(col8)

        Dim col9 As New DataGridTextBoxColumn
        col9.MappingName = "place4"
        col9.HeaderText = ListBox10.Items.Item(4)
        col9.NullText = ""
        col9.Width = 75
        ts.GridColumnStyles.Add(col9)

        Dim col11 As New DataGridTextBoxColumn
        col11.MappingName = "place5"
        col11.HeaderText = ListBox10.Items.Item(5)
        col11.NullText = ""
        col11.Width = 75
        ts.GridColumnStyles.Add(col11)

        Dim col10 As New DataGridTextBoxColumn
        col10.MappingName = "place6"
        col10.HeaderText = ListBox10.Items.Item(6)
        col10.NullText = ""
        col10.Width = 75
        ts.GridColumnStyles.Add(col10)

        Dim col12 As New DataGridTextBoxColumn
        col12.MappingName = "place7"
        col12.HeaderText = ListBox10.Items.Item(7)
        col12.NullText = ""
        col12.Width = 75
        ts.GridColumnStyles.Add(col12)

        Dim col13 As New DataGridTextBoxColumn
        col13.MappingName = "place8"
        col13.HeaderText = ListBox10.Items.Item(8)
        col13.NullText = ""
        col13.Width = 75
        ts.GridColumnStyles.Add(col13)

        Dim col14 As New DataGridTextBoxColumn
        col14.MappingName = "place9"
        col14.HeaderText = ListBox10.Items.Item(9)
        col14.NullText = ""
        col14.Width = 75
        ts.GridColumnStyles.Add(col14)

        Dim col15 As New DataGridTextBoxColumn
        col15.MappingName = "place10"
        col15.HeaderText = ListBox10.Items.Item(10)
        col15.NullText = ""
        col15.Width = 75
        ts.GridColumnStyles.Add(col15)

        Dim col16 As New DataGridTextBoxColumn
        col16.MappingName = "place11"
        col16.HeaderText = ListBox10.Items.Item(11)
        col16.NullText = ""
        col16.Width = 75
        ts.GridColumnStyles.Add(col16)

        Dim col17 As New DataGridTextBoxColumn
        col17.MappingName = "place12"
        col17.HeaderText = ListBox10.Items.Item(12)
        col17.NullText = ""
        col17.Width = 75
        ts.GridColumnStyles.Add(col17)

        Dim col18 As New DataGridTextBoxColumn
        col18.MappingName = "place13"
        col18.HeaderText = ListBox10.Items.Item(13)
        col18.NullText = ""
        col18.Width = 75
        ts.GridColumnStyles.Add(col18)

        Dim col19 As New DataGridTextBoxColumn
        col19.MappingName = "place14"
        col19.HeaderText = ListBox10.Items.Item(14)
        col19.NullText = ""
        col19.Width = 75
        ts.GridColumnStyles.Add(col19)

        Dim col20 As New DataGridTextBoxColumn
        col20.MappingName = "place15"
        col20.HeaderText = ListBox10.Items.Item(15)
        col20.NullText = ""
        col20.Width = 75
        ts.GridColumnStyles.Add(col20)

        Dim col21 As New DataGridTextBoxColumn
        col21.MappingName = "place17"
        ' The same one-step shift as in the first method: item 16 heads place17, and no column
        ' maps to place16.
        col21.HeaderText = ListBox10.Items.Item(16)
        col21.NullText = ""
        col21.Width = 75
        ts.GridColumnStyles.Add(col21)

        Dim col22 As New DataGridTextBoxColumn
        col22.MappingName = "place18"
        col22.HeaderText = ListBox10.Items.Item(17)
        col22.NullText = ""
        col22.Width = 75
        ts.GridColumnStyles.Add(col22)

        Dim col23 As New DataGridTextBoxColumn
        col23.MappingName = "place19"
        col23.HeaderText = ListBox10.Items.Item(18)
        col23.NullText = ""
        col23.Width = 75
        ts.GridColumnStyles.Add(col23)

        Dim col24 As New DataGridTextBoxColumn
        col24.MappingName = "place20"
        col24.HeaderText = ListBox10.Items.Item(19)
        col24.NullText = ""
        col24.Width = 75
        ts.GridColumnStyles.Add(col24)

        Dim col25 As New DataGridTextBoxColumn
        col25.MappingName = "place21"
        col25.HeaderText = ListBox10.Items.Item(20)
        col25.NullText = ""
        col25.Width = 75
        ts.GridColumnStyles.Add(col25)

        Dim col26 As New DataGridTextBoxColumn
        col26.MappingName = "place22"
        ' This is the only column not in the first method, and it raises the needed ListBox10 size
        ' to 22 items, since index 21 is read here.
        col26.HeaderText = ListBox10.Items.Item(21)
        col26.NullText = ""
        col26.Width = 75
        ts.GridColumnStyles.Add(col26)

        ' Add the new TableStyle to the
        ' GridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts)


    End Sub

#End Region
End Class
