' Rebuilds DataGrid1's column layout over data_set.Tables(0) in one of four private variants that
' share the same steps: each clears the old table styles, rebinds the grid to the first table,
' builds a single DataGridTableStyle with a shared colour scheme, adds text-box columns for the
' item fields, then adds one column per warehouse and registers the style last. The variants
' differ in how many warehouse columns they add (ten, nine, twelve or eighteen), in column widths,
' and in whether the "pricing" and "sumprice" columns appear. All four read shared form state:
' data_set must already hold its first table, and ListBox10 must already hold the warehouse names
' in the same order as the place, place1, place2… columns of that table.
Partial Public Class Form39
    Inherits System.Windows.Forms.Form


    'تجهيز تكوين الشبكة
    Private Sub DisplayResults194()
        ' Builds the ten-warehouse layout with no cost columns. It needs data_set to hold at least
        ' one table and ListBox10 to hold at least ten items. Otherwise Tables(0) or Items(9)
        ' throws before the style is added, and the grid keeps the cleared, unstyled view.
        DataGrid1.TableStyles.Clear()
        ' The Clear above is required because the style collection rejects a second style with the
        ' same MappingName. Without it, the Add at the end would throw on the next call against
        ' the same table. Binding before adding the style means the grid briefly uses default
        ' columns built from the table until the style is registered.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Each call builds a new style object rather than editing the old one. After Clear and the
        ' final Add, the grid always holds exactly one style.
        Dim ts1 As New DataGridTableStyle
        ' The style applies only while its MappingName equals the bound table's TableName. If they
        ' differ, the grid shows its default columns built from the table.
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ' Rows alternate between white and lavender, and the header uses the same lavender, so the
        ' header blends with every second row.
        ts1.AlternatingBackColor = Color.Lavender
        ts1.ForeColor = Color.Black
        ' OldLace is a very pale colour, so solid grid lines show only faintly against the white
        ' rows.
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.HeaderBackColor = Color.Lavender
        ts1.HeaderForeColor = Color.Black
        ' With sorting on, a header click sorts the rows by that column. This includes the
        ' warehouse columns.
        ts1.AllowSorting = True
        ' Column widths plus this row header give the layout's total width: 90+180+100+70 + 10×70
        ' + 15 = 1155 pixels.
        ts1.RowHeaderWidth = 15

        ' None of the column styles or the table style sets ReadOnly here. Unless the grid itself
        ' is read-only, editing a cell writes the new value back into the matching row of
        ' data_set.Tables(0).
        Dim tsc1_1 As New DataGridTextBoxColumn
        ' A column style shows data only when its MappingName matches a column name in
        ' data_set.Tables(0). Renaming a query column means renaming it here in all four layouts.
        tsc1_1.MappingName = "numb"
        tsc1_1.HeaderText = "رمز المادة"
        ' An empty NullText shows DBNull cells as blank instead of the default "(null)" text.
        tsc1_1.NullText = ""
        ' Widths are fixed pixel values set once per call. Calling any layout method again resets
        ' widths the user has dragged.
        tsc1_1.Width = 90
        ts1.GridColumnStyles.Add(tsc1_1)

        Dim tsc1_2 As New DataGridTextBoxColumn
        tsc1_2.MappingName = "name"
        tsc1_2.HeaderText = "اسم المادة"
        tsc1_2.NullText = ""
        tsc1_2.Width = 180
        ts1.GridColumnStyles.Add(tsc1_2)

        Dim tsc1_3 As New DataGridTextBoxColumn
        tsc1_3.MappingName = "amo"
        tsc1_3.HeaderText = "مجموع الكمية"
        tsc1_3.NullText = ""
        tsc1_3.Width = 100
        ts1.GridColumnStyles.Add(tsc1_3)

        Dim tsc1_5 As New DataGridTextBoxColumn
        tsc1_5.MappingName = "unite"
        tsc1_5.HeaderText = "الوحدة"
        tsc1_5.NullText = ""
        tsc1_5.Width = 70
        ts1.GridColumnStyles.Add(tsc1_5)

        Dim tsc1_6 As New DataGridTextBoxColumn
        tsc1_6.MappingName = "place"
        ' Headers map to warehouse columns by position: Items(0) heads "place" and Items(n) heads
        ' "placeN", so Items(3) heads "place3". Reordering the list box changes only the labels;
        ' the data under each label stays where it is.
        tsc1_6.HeaderText = ListBox10.Items(0)
        tsc1_6.NullText = ""
        tsc1_6.Width = 70
        ' Only the first warehouse column is named "place" with no suffix. A loop that builds the
        ' names as "place" & n must treat n = 0 separately: n = 0 gives "place0", which matches no
        ' column and would leave the first warehouse blank.
        ts1.GridColumnStyles.Add(tsc1_6)

        Dim tsc1_6_1 As New DataGridTextBoxColumn
        tsc1_6_1.MappingName = "place1"
        tsc1_6_1.HeaderText = ListBox10.Items(1)
        tsc1_6_1.NullText = ""
        tsc1_6_1.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_1)

        Dim tsc1_6_2 As New DataGridTextBoxColumn
        tsc1_6_2.MappingName = "place2"
        tsc1_6_2.HeaderText = ListBox10.Items(2)
        tsc1_6_2.NullText = ""
        tsc1_6_2.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_2)

        Dim tsc1_6_3 As New DataGridTextBoxColumn
        tsc1_6_3.MappingName = "place3"
        tsc1_6_3.HeaderText = ListBox10.Items(3)
        tsc1_6_3.NullText = ""
        tsc1_6_3.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_3)

        Dim tsc1_6_4 As New DataGridTextBoxColumn
        tsc1_6_4.MappingName = "place4"
        tsc1_6_4.HeaderText = ListBox10.Items(4)
        tsc1_6_4.NullText = ""
        tsc1_6_4.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_4)

        Dim tsc1_6_5 As New DataGridTextBoxColumn
        tsc1_6_5.MappingName = "place5"
        tsc1_6_5.HeaderText = ListBox10.Items(5)
        tsc1_6_5.NullText = ""
        tsc1_6_5.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_5)

        Dim tsc1_6_6 As New DataGridTextBoxColumn
        tsc1_6_6.MappingName = "place6"
        tsc1_6_6.HeaderText = ListBox10.Items(6)
        tsc1_6_6.NullText = ""
        tsc1_6_6.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_6)

        Dim tsc1_6_7 As New DataGridTextBoxColumn
        tsc1_6_7.MappingName = "place7"
        tsc1_6_7.HeaderText = ListBox10.Items(7)
        tsc1_6_7.NullText = ""
        tsc1_6_7.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_7)

        Dim tsc1_6_8 As New DataGridTextBoxColumn
        tsc1_6_8.MappingName = "place8"
        tsc1_6_8.HeaderText = ListBox10.Items(8)
        tsc1_6_8.NullText = ""
        tsc1_6_8.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_8)

        Dim tsc1_6_9 As New DataGridTextBoxColumn
        tsc1_6_9.MappingName = "place9"
        ' Items(9) is the last index used, so this layout needs at least ten list items even when
        ' the table has fewer warehouse columns.
        tsc1_6_9.HeaderText = ListBox10.Items(9)
        tsc1_6_9.NullText = ""
        tsc1_6_9.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_9)

        ' Column styles are added in the order they appear on screen. Moving a block above changes
        ' the column order, not the data mapping.
        DataGrid1.TableStyles.Add(ts1)
    End Sub


    'تجهيز تكوين الشبكة
    Private Sub DisplayResults195()
        ' Same as DisplayResults194 but with nine warehouse columns, place through place8.
        ' ListBox10 needs only nine items here, and any extra items go unused.
        DataGrid1.TableStyles.Clear()
        ' This layout stops at place8. If the table also has place9 or later columns, they stay in
        ' the DataTable but are hidden, because a grid that has a table style shows only the
        ' column styles that style lists.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim ts1 As New DataGridTableStyle
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ts1.AlternatingBackColor = Color.Lavender
        ts1.ForeColor = Color.Black
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.HeaderBackColor = Color.Lavender
        ts1.HeaderForeColor = Color.Black
        ' Sorting a column reorders the rows on screen. Whether values sort as numbers or as text
        ' depends on the data type of the bound column.
        ts1.AllowSorting = True
        ' Total width here: 90+180+100+70 + 9×70 + 15 = 1085 pixels.
        ts1.RowHeaderWidth = 15

        Dim tsc1_1 As New DataGridTextBoxColumn
        tsc1_1.MappingName = "numb"
        tsc1_1.HeaderText = "رمز المادة"
        tsc1_1.NullText = ""
        tsc1_1.Width = 90
        ts1.GridColumnStyles.Add(tsc1_1)

        Dim tsc1_2 As New DataGridTextBoxColumn
        tsc1_2.MappingName = "name"
        tsc1_2.HeaderText = "اسم المادة"
        tsc1_2.NullText = ""
        tsc1_2.Width = 180
        ts1.GridColumnStyles.Add(tsc1_2)

        Dim tsc1_3 As New DataGridTextBoxColumn
        tsc1_3.MappingName = "amo"
        tsc1_3.HeaderText = "مجموع الكمية"
        tsc1_3.NullText = ""
        tsc1_3.Width = 100
        ts1.GridColumnStyles.Add(tsc1_3)

        Dim tsc1_5 As New DataGridTextBoxColumn
        tsc1_5.MappingName = "unite"
        tsc1_5.HeaderText = "الوحدة"
        tsc1_5.NullText = ""
        tsc1_5.Width = 70
        ts1.GridColumnStyles.Add(tsc1_5)

        Dim tsc1_6 As New DataGridTextBoxColumn
        tsc1_6.MappingName = "place"
        ' Headers are read by index as in DisplayResults194. Items(0) through Items(8) label place
        ' through place8, so this layout needs at least nine items.
        tsc1_6.HeaderText = ListBox10.Items(0)
        tsc1_6.NullText = ""
        tsc1_6.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6)

        Dim tsc1_6_1 As New DataGridTextBoxColumn
        tsc1_6_1.MappingName = "place1"
        tsc1_6_1.HeaderText = ListBox10.Items(1)
        tsc1_6_1.NullText = ""
        tsc1_6_1.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_1)

        Dim tsc1_6_2 As New DataGridTextBoxColumn
        tsc1_6_2.MappingName = "place2"
        tsc1_6_2.HeaderText = ListBox10.Items(2)
        tsc1_6_2.NullText = ""
        tsc1_6_2.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_2)

        Dim tsc1_6_3 As New DataGridTextBoxColumn
        tsc1_6_3.MappingName = "place3"
        tsc1_6_3.HeaderText = ListBox10.Items(3)
        tsc1_6_3.NullText = ""
        tsc1_6_3.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_3)

        Dim tsc1_6_4 As New DataGridTextBoxColumn
        tsc1_6_4.MappingName = "place4"
        tsc1_6_4.HeaderText = ListBox10.Items(4)
        tsc1_6_4.NullText = ""
        tsc1_6_4.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_4)

        Dim tsc1_6_5 As New DataGridTextBoxColumn
        tsc1_6_5.MappingName = "place5"
        tsc1_6_5.HeaderText = ListBox10.Items(5)
        tsc1_6_5.NullText = ""
        tsc1_6_5.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_5)

        Dim tsc1_6_6 As New DataGridTextBoxColumn
        tsc1_6_6.MappingName = "place6"
        tsc1_6_6.HeaderText = ListBox10.Items(6)
        tsc1_6_6.NullText = ""
        tsc1_6_6.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_6)

        Dim tsc1_6_7 As New DataGridTextBoxColumn
        tsc1_6_7.MappingName = "place7"
        tsc1_6_7.HeaderText = ListBox10.Items(7)
        tsc1_6_7.NullText = ""
        tsc1_6_7.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_7)

        Dim tsc1_6_8 As New DataGridTextBoxColumn
        tsc1_6_8.MappingName = "place8"
        ' This is the last list index this layout reads. If ListBox10 holds eight items, this line
        ' throws after the other blocks are built, and the grid keeps the default columns it got
        ' from the binding.
        tsc1_6_8.HeaderText = ListBox10.Items(8)
        tsc1_6_8.NullText = ""
        tsc1_6_8.Width = 70
        ts1.GridColumnStyles.Add(tsc1_6_8)

        ' With this style active, any "pricing" or "sumprice" columns in the table are not shown,
        ' even though they stay in the bound data.
        DataGrid1.TableStyles.Add(ts1)
    End Sub

    'تجهيز تكوين الشبكة
    Private Sub DisplayResults19801()
        ' Adds cost and total columns before twelve warehouse columns, place through place11.
        ' ListBox10 must hold at least twelve items, or Items(11) throws.
        DataGrid1.TableStyles.Clear()
        ' Rebinding gives this wider layout the same Clear-then-bind order as the first two. It
        ' relies on the same data_set table, which must now also hold "pricing" and "sumprice".
        DataGrid1.DataSource = data_set.Tables(0)

        Dim ts1 As New DataGridTableStyle
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ts1.AlternatingBackColor = Color.Lavender
        ts1.ForeColor = Color.Black
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.HeaderBackColor = Color.Lavender
        ts1.HeaderForeColor = Color.Black
        ts1.AllowSorting = True
        ' Total width here: 120+300 + 4×75 + 12×75 + 15 = 1635 pixels, so the grid scrolls
        ' sideways on narrower forms.
        ts1.RowHeaderWidth = 15

        Dim tsc1_1 As New DataGridTextBoxColumn
        tsc1_1.MappingName = "numb"
        tsc1_1.HeaderText = "رمز المادة"
        tsc1_1.NullText = ""
        ' The code and name columns are widened here to 120 and 300, compared with 90 and 180 in
        ' the first two layouts. Every other column in this layout is 75 pixels wide.
        tsc1_1.Width = 120
        ' Right alignment of the code column appears only in this layout and DisplayResults17001.
        ' The first two layouts keep the default alignment.
        tsc1_1.Alignment = HorizontalAlignment.Right
        ts1.GridColumnStyles.Add(tsc1_1)

        Dim tsc1_2 As New DataGridTextBoxColumn
        tsc1_2.MappingName = "name"
        tsc1_2.HeaderText = "اسم المادة"
        tsc1_2.NullText = ""
        tsc1_2.Width = 300
        ts1.GridColumnStyles.Add(tsc1_2)

        Dim tsc1_3 As New DataGridTextBoxColumn
        tsc1_3.MappingName = "amo"
        ' This is the same "amo" field shown in the first two layouts, under a shorter header.
        tsc1_3.HeaderText = "الكمية"
        tsc1_3.NullText = ""
        ' Quantity and unit share the 75-pixel width of the warehouse columns here, where the
        ' first two layouts used 100 and 70.
        tsc1_3.Width = 75
        ts1.GridColumnStyles.Add(tsc1_3)

        Dim tsc1_5 As New DataGridTextBoxColumn
        tsc1_5.MappingName = "unite"
        tsc1_5.HeaderText = "الوحدة"
        tsc1_5.NullText = ""
        tsc1_5.Width = 75
        ts1.GridColumnStyles.Add(tsc1_5)

        Dim tsc1_700 As New DataGridTextBoxColumn
        ' "pricing" and "sumprice" are mapped only by this layout and DisplayResults17001.
        tsc1_700.MappingName = "pricing"
        tsc1_700.HeaderText = "التكلفة"
        tsc1_700.NullText = ""
        tsc1_700.Width = 75
        ' The cost column shows the table's value as it is. The grid does no arithmetic on it.
        ts1.GridColumnStyles.Add(tsc1_700)

        Dim tsc1_800 As New DataGridTextBoxColumn
        tsc1_800.MappingName = "sumprice"
        ' The grid computes nothing for this column, so "sumprice" shows whatever the table
        ' already holds. Editing "amo" or "pricing" in a cell does not change this value.
        tsc1_800.HeaderText = "الإجمالي"
        tsc1_800.NullText = ""
        tsc1_800.Width = 75
        ts1.GridColumnStyles.Add(tsc1_800)

        Dim tsc1_6 As New DataGridTextBoxColumn
        tsc1_6.MappingName = "place"
        ' Because the cost columns come first, the first warehouse column is the seventh on screen
        ' here, not the fifth. Its header still comes from Items(0), since the list index follows
        ' the place name and not the screen position.
        tsc1_6.HeaderText = ListBox10.Items(0)
        tsc1_6.NullText = ""
        tsc1_6.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6)

        Dim tsc1_6_1 As New DataGridTextBoxColumn
        tsc1_6_1.MappingName = "place1"
        tsc1_6_1.HeaderText = ListBox10.Items(1)
        tsc1_6_1.NullText = ""
        tsc1_6_1.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_1)

        Dim tsc1_6_2 As New DataGridTextBoxColumn
        tsc1_6_2.MappingName = "place2"
        tsc1_6_2.HeaderText = ListBox10.Items(2)
        tsc1_6_2.NullText = ""
        tsc1_6_2.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_2)

        Dim tsc1_6_3 As New DataGridTextBoxColumn
        tsc1_6_3.MappingName = "place3"
        tsc1_6_3.HeaderText = ListBox10.Items(3)
        tsc1_6_3.NullText = ""
        tsc1_6_3.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_3)

        Dim tsc1_6_4 As New DataGridTextBoxColumn
        tsc1_6_4.MappingName = "place4"
        tsc1_6_4.HeaderText = ListBox10.Items(4)
        tsc1_6_4.NullText = ""
        tsc1_6_4.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_4)

        Dim tsc1_6_5 As New DataGridTextBoxColumn
        tsc1_6_5.MappingName = "place5"
        tsc1_6_5.HeaderText = ListBox10.Items(5)
        tsc1_6_5.NullText = ""
        tsc1_6_5.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_5)

        Dim tsc1_6_6 As New DataGridTextBoxColumn
        tsc1_6_6.MappingName = "place6"
        tsc1_6_6.HeaderText = ListBox10.Items(6)
        tsc1_6_6.NullText = ""
        tsc1_6_6.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_6)

        Dim tsc1_6_7 As New DataGridTextBoxColumn
        tsc1_6_7.MappingName = "place7"
        tsc1_6_7.HeaderText = ListBox10.Items(7)
        tsc1_6_7.NullText = ""
        tsc1_6_7.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_7)

        Dim tsc1_6_8 As New DataGridTextBoxColumn
        tsc1_6_8.MappingName = "place8"
        tsc1_6_8.HeaderText = ListBox10.Items(8)
        tsc1_6_8.NullText = ""
        tsc1_6_8.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_8)

        Dim tsc1_6_9 As New DataGridTextBoxColumn
        tsc1_6_9.MappingName = "place9"
        tsc1_6_9.HeaderText = ListBox10.Items(9)
        tsc1_6_9.NullText = ""
        tsc1_6_9.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_9)

        Dim tsc1_6_10 As New DataGridTextBoxColumn
        tsc1_6_10.MappingName = "place10"
        ' Items(10) and Items(11) are read only by this layout and DisplayResults17001. A list of
        ' exactly ten items works for DisplayResults194 but makes this line throw.
        tsc1_6_10.HeaderText = ListBox10.Items(10)
        tsc1_6_10.NullText = ""
        tsc1_6_10.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_10)

        Dim tsc1_6_11 As New DataGridTextBoxColumn
        tsc1_6_11.MappingName = "place11"
        tsc1_6_11.HeaderText = ListBox10.Items(11)
        tsc1_6_11.NullText = ""
        tsc1_6_11.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_11)

        ' The style is added only after all twelve warehouse columns are built. If any earlier
        ' Items index throws, none of this layout's headers, widths or colours reach the grid.
        DataGrid1.TableStyles.Add(ts1)
    End Sub

    'تجهيز تكوين الشبكة
    Private Sub DisplayResults17001()
        ' The widest layout has eighteen warehouse columns, place through place17. ListBox10 must
        ' hold at least eighteen items, or Items(17) throws partway through the build.
        DataGrid1.TableStyles.Clear()
        ' The binding and style settings match DisplayResults19801. Only the count of warehouse
        ' columns grows, from twelve to eighteen.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim ts1 As New DataGridTableStyle
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ts1.AlternatingBackColor = Color.Lavender
        ts1.ForeColor = Color.Black
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.HeaderBackColor = Color.Lavender
        ts1.HeaderForeColor = Color.Black
        ts1.AllowSorting = True
        ' Total width here: 120+300 + 4×75 + 18×75 + 15 = 2085 pixels.
        ts1.RowHeaderWidth = 15

        Dim tsc1_1 As New DataGridTextBoxColumn
        tsc1_1.MappingName = "numb"
        tsc1_1.HeaderText = "رمز المادة"
        tsc1_1.NullText = ""
        tsc1_1.Width = 120
        ' Right alignment keeps item codes of different lengths lined up at the right edge of the
        ' 120-pixel column.
        tsc1_1.Alignment = HorizontalAlignment.Right
        ts1.GridColumnStyles.Add(tsc1_1)

        Dim tsc1_2 As New DataGridTextBoxColumn
        tsc1_2.MappingName = "name"
        tsc1_2.HeaderText = "اسم المادة"
        tsc1_2.NullText = ""
        tsc1_2.Width = 300
        ts1.GridColumnStyles.Add(tsc1_2)

        Dim tsc1_3 As New DataGridTextBoxColumn
        tsc1_3.MappingName = "amo"
        tsc1_3.HeaderText = "الكمية"
        tsc1_3.NullText = ""
        tsc1_3.Width = 75
        ts1.GridColumnStyles.Add(tsc1_3)

        Dim tsc1_5 As New DataGridTextBoxColumn
        tsc1_5.MappingName = "unite"
        tsc1_5.HeaderText = "الوحدة"
        tsc1_5.NullText = ""
        tsc1_5.Width = 75
        ts1.GridColumnStyles.Add(tsc1_5)

        Dim tsc1_700 As New DataGridTextBoxColumn
        tsc1_700.MappingName = "pricing"
        tsc1_700.HeaderText = "التكلفة"
        tsc1_700.NullText = ""
        tsc1_700.Width = 75
        ts1.GridColumnStyles.Add(tsc1_700)

        Dim tsc1_800 As New DataGridTextBoxColumn
        tsc1_800.MappingName = "sumprice"
        tsc1_800.HeaderText = "الإجمالي"
        tsc1_800.NullText = ""
        tsc1_800.Width = 75
        ts1.GridColumnStyles.Add(tsc1_800)

        Dim tsc1_6 As New DataGridTextBoxColumn
        tsc1_6.MappingName = "place"
        ' The warehouse headers again start at Items(0) for "place", directly after the "sumprice"
        ' column.
        tsc1_6.HeaderText = ListBox10.Items(0)
        tsc1_6.NullText = ""
        tsc1_6.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6)

        Dim tsc1_6_1 As New DataGridTextBoxColumn
        tsc1_6_1.MappingName = "place1"
        tsc1_6_1.HeaderText = ListBox10.Items(1)
        tsc1_6_1.NullText = ""
        tsc1_6_1.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_1)

        Dim tsc1_6_2 As New DataGridTextBoxColumn
        tsc1_6_2.MappingName = "place2"
        tsc1_6_2.HeaderText = ListBox10.Items(2)
        tsc1_6_2.NullText = ""
        tsc1_6_2.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_2)

        Dim tsc1_6_3 As New DataGridTextBoxColumn
        tsc1_6_3.MappingName = "place3"
        tsc1_6_3.HeaderText = ListBox10.Items(3)
        tsc1_6_3.NullText = ""
        tsc1_6_3.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_3)

        Dim tsc1_6_4 As New DataGridTextBoxColumn
        tsc1_6_4.MappingName = "place4"
        tsc1_6_4.HeaderText = ListBox10.Items(4)
        tsc1_6_4.NullText = ""
        tsc1_6_4.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_4)

        Dim tsc1_6_5 As New DataGridTextBoxColumn
        tsc1_6_5.MappingName = "place5"
        tsc1_6_5.HeaderText = ListBox10.Items(5)
        tsc1_6_5.NullText = ""
        tsc1_6_5.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_5)

        Dim tsc1_6_6 As New DataGridTextBoxColumn
        tsc1_6_6.MappingName = "place6"
        tsc1_6_6.HeaderText = ListBox10.Items(6)
        tsc1_6_6.NullText = ""
        tsc1_6_6.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_6)

        Dim tsc1_6_7 As New DataGridTextBoxColumn
        tsc1_6_7.MappingName = "place7"
        tsc1_6_7.HeaderText = ListBox10.Items(7)
        tsc1_6_7.NullText = ""
        tsc1_6_7.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_7)

        Dim tsc1_6_8 As New DataGridTextBoxColumn
        tsc1_6_8.MappingName = "place8"
        tsc1_6_8.HeaderText = ListBox10.Items(8)
        tsc1_6_8.NullText = ""
        tsc1_6_8.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_8)

        Dim tsc1_6_9 As New DataGridTextBoxColumn
        tsc1_6_9.MappingName = "place9"
        tsc1_6_9.HeaderText = ListBox10.Items(9)
        tsc1_6_9.NullText = ""
        tsc1_6_9.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_9)

        Dim tsc1_6_10 As New DataGridTextBoxColumn
        tsc1_6_10.MappingName = "place10"
        tsc1_6_10.HeaderText = ListBox10.Items(10)
        tsc1_6_10.NullText = ""
        tsc1_6_10.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_10)

        Dim tsc1_6_11 As New DataGridTextBoxColumn
        tsc1_6_11.MappingName = "place11"
        tsc1_6_11.HeaderText = ListBox10.Items(11)
        tsc1_6_11.NullText = ""
        tsc1_6_11.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_11)

        Dim tsc1_6_12 As New DataGridTextBoxColumn
        tsc1_6_12.MappingName = "place12"
        ' From here on, indexes 12 to 17 are read only by this layout. They require that ListBox10
        ' and the table both describe at least eighteen warehouses.
        tsc1_6_12.HeaderText = ListBox10.Items(12)
        tsc1_6_12.NullText = ""
        tsc1_6_12.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_12)

        Dim tsc1_6_13 As New DataGridTextBoxColumn
        tsc1_6_13.MappingName = "place13"
        tsc1_6_13.HeaderText = ListBox10.Items(13)
        tsc1_6_13.NullText = ""
        tsc1_6_13.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_13)

        Dim tsc1_6_14 As New DataGridTextBoxColumn
        tsc1_6_14.MappingName = "place14"
        tsc1_6_14.HeaderText = ListBox10.Items(14)
        tsc1_6_14.NullText = ""
        tsc1_6_14.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_14)

        Dim tsc1_6_15 As New DataGridTextBoxColumn
        tsc1_6_15.MappingName = "place15"
        tsc1_6_15.HeaderText = ListBox10.Items(15)
        tsc1_6_15.NullText = ""
        tsc1_6_15.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_15)

        Dim tsc1_6_16 As New DataGridTextBoxColumn
        tsc1_6_16.MappingName = "place16"
        tsc1_6_16.HeaderText = ListBox10.Items(16)
        tsc1_6_16.NullText = ""
        tsc1_6_16.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_16)

        Dim tsc1_6_17 As New DataGridTextBoxColumn
        tsc1_6_17.MappingName = "place17"
        ' For example, with fifteen list items, the blocks for place through place14 are built.
        ' Items(15) then throws in the place15 block, this line is never reached, and the partly
        ' built style is dropped.
        tsc1_6_17.HeaderText = ListBox10.Items(17)
        tsc1_6_17.NullText = ""
        tsc1_6_17.Width = 75
        ts1.GridColumnStyles.Add(tsc1_6_17)

        ' Adding the finished style in one step switches the grid from default columns to this
        ' layout. Until this line runs, the bound table is shown with every one of its columns.
        DataGrid1.TableStyles.Add(ts1)
    End Sub

End Class
