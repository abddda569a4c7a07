Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the first table of data_set to DataGrid1 and lays out the fifteen-location view. The
    ''' fields shown, in order, are numb, name, amo, unite, pricing, sumprice, then place and place1
    ''' to place14. Every call replaces any style set by the other DisplayResults methods.
    ''' </summary>
    Private Sub DisplayResults17002()

        ' Each call builds a new style with the same MappingName. The TableStyles collection
        ' rejects a second style with a name already in use, so without this clear a second call
        ' to the method would throw on the final Add.
        DataGrid1.TableStyles.Clear()

        ' data_set must already be set and hold at least one table. Only Tables(0) is shown, and
        ' any further tables are ignored.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim ts As New DataGridTableStyle()
        ' This name has to equal the TableName of the bound table. The grid applies a table style
        ' only when its MappingName matches the list it shows. If the names differ, the style is
        ' ignored and every column of the table appears with default headers and widths.
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = System.Drawing.Color.White
        ' Alternate rows use the same Lavender as the header background, so header and shaded rows
        ' match. Keep the two in step if the colour changes.
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid

        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ' With sorting allowed, a click on a column header sorts the displayed rows by that
        ' column.
        ts.AllowSorting = True
        ' The row header width is counted in the grid's total width. It is kept at 15 pixels in
        ' all four layouts.
        ts.RowHeaderWidth = 15

        ' On screen the columns follow the order in which their styles are added to
        ' GridColumnStyles, not the order of fields in the table. Moving an Add moves the column.
        ' Once this style is attached, fields of the table that have no column style here are not
        ' shown.
        Dim colTextPart0 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart0.MappingName = "numb"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart0.HeaderText = "رمز المادة"

        ' An empty NullText shows DBNull cells as blank instead of the grid's default "(null)"
        ' text. Every column in these layouts sets it the same way.
        colTextPart0.NullText = ""

        ' Set the Width

        colTextPart0.Width = 120

        ' Only the code column is right-aligned. The other columns keep the default left
        ' alignment.
        colTextPart0.Alignment = HorizontalAlignment.Right

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart0)

        ' The item name gets the widest column at 300 pixels. The code column before it is 120
        ' pixels.
        Dim colTextPart01 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart01.MappingName = "name"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart01.HeaderText = "اسم المادة"

        colTextPart01.NullText = ""

        ' Set the Width

        colTextPart01.Width = 300

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart01)

        Dim colTextPart1 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1.MappingName = "amo"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1.HeaderText = "الكمية"

        colTextPart1.NullText = ""

        ' Set the Width

        colTextPart1.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1)


        Dim colTextPart1h As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1h.MappingName = "unite"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1h.HeaderText = "الوحدة"

        colTextPart1h.NullText = ""

        ' Set the Width

        colTextPart1h.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1h)

        ' In this layout the "pricing" header reads as cost. The same field carries a different
        ' header in DisplayResults198 and DisplayResults199.
        Dim colTextPart1hj As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1hj.MappingName = "pricing"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1hj.HeaderText = "التكلفة"

        colTextPart1hj.NullText = ""

        ' Set the Width

        colTextPart1hj.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1hj)

        ' "sumprice" is displayed as it comes from the table. Nothing here multiplies "amo" by
        ' "pricing", so the total must already be in the data.
        Dim colTextPart1hjk As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1hjk.MappingName = "sumprice"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1hjk.HeaderText = "الإجمالي"

        colTextPart1hjk.NullText = ""

        ' Set the Width

        colTextPart1hjk.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1hjk)

        ' Each location column takes its header by position from ListBox10: "place" takes item 0
        ' and "placeN" takes item N. The list order must therefore match the order of the location
        ' fields in the table. This method reads items 0 through 14, so the list needs at least 15
        ' entries. With fewer, Items throws ArgumentOutOfRangeException after the clear and the
        ' rebind have already run, and the grid is left showing default columns.
        Dim colTextPart2 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2.MappingName = "place"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2.HeaderText = CStr(ListBox10.Items(0))

        colTextPart2.NullText = ""

        ' Set the Width

        colTextPart2.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2)
        ' "place1" pairs with item 1. The pattern continues one to one up to "place14" and item
        ' 14.
        Dim colTextPart22 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22.MappingName = "place1"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22.HeaderText = CStr(ListBox10.Items(1))

        colTextPart22.NullText = ""

        ' Set the Width

        colTextPart22.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22)
        Dim colTextPart222 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart222.MappingName = "place2"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart222.HeaderText = CStr(ListBox10.Items(2))

        colTextPart222.NullText = ""

        ' Set the Width

        colTextPart222.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart222)
        Dim colTextPart2222 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2222.MappingName = "place3"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2222.HeaderText = CStr(ListBox10.Items(3))

        colTextPart2222.NullText = ""

        ' Set the Width

        colTextPart2222.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2222)

        Dim colTextPart22224 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22224.MappingName = "place4"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22224.HeaderText = CStr(ListBox10.Items(4))

        colTextPart22224.NullText = ""

        ' Set the Width

        colTextPart22224.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22224)

        Dim colTextPart22225 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22225.MappingName = "place5"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22225.HeaderText = CStr(ListBox10.Items(5))

        colTextPart22225.NullText = ""

        ' Set the Width

        colTextPart22225.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22225)

        Dim colTextPart22226 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22226.MappingName = "place6"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22226.HeaderText = CStr(ListBox10.Items(6))

        colTextPart22226.NullText = ""

        ' Set the Width

        colTextPart22226.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22226)

        Dim colTextPart22227 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22227.MappingName = "place7"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22227.HeaderText = CStr(ListBox10.Items(7))

        colTextPart22227.NullText = ""

        ' Set the Width

        colTextPart22227.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22227)

        Dim colTextPart22228 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22228.MappingName = "place8"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22228.HeaderText = CStr(ListBox10.Items(8))

        colTextPart22228.NullText = ""

        ' Set the Width

        colTextPart22228.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22228)

        Dim colTextPart22229 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22229.MappingName = "place9"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22229.HeaderText = CStr(ListBox10.Items(9))

        colTextPart22229.NullText = ""

        ' Set the Width

        colTextPart22229.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22229)

        Dim colTextPart222210 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart222210.MappingName = "place10"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart222210.HeaderText = CStr(ListBox10.Items(10))

        colTextPart222210.NullText = ""

        ' Set the Width

        colTextPart222210.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart222210)

        Dim colTextPart2222101 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2222101.MappingName = "place11"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2222101.HeaderText = CStr(ListBox10.Items(11))

        colTextPart2222101.NullText = ""

        ' Set the Width

        colTextPart2222101.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2222101)

        Dim colTextPart22221012 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22221012.MappingName = "place12"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22221012.HeaderText = CStr(ListBox10.Items(12))

        colTextPart22221012.NullText = ""

        ' Set the Width

        colTextPart22221012.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22221012)

        Dim colTextPart222210123 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart222210123.MappingName = "place13"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart222210123.HeaderText = CStr(ListBox10.Items(13))

        colTextPart222210123.NullText = ""

        ' Set the Width

        colTextPart222210123.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart222210123)

        ' This is the last of fifteen location columns, "place" through "place14". The widths add
        ' up as 120 + 300 + 4 × 75 + 15 × 75 = 1845 pixels. The 15-pixel row header brings the
        ' total to 1860.
        Dim colTextPart2222101234 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2222101234.MappingName = "place14"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2222101234.HeaderText = CStr(ListBox10.Items(14))

        colTextPart2222101234.NullText = ""

        ' Set the Width

        colTextPart2222101234.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2222101234)

        ' Add the DataGridTableStyle instance to the DataGridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts)

    End Sub
    ''' <summary>
    ''' Eight-location view. It shows material, amo, unite, pricing and sumprice, then place through
    ''' place7. DisplayResults198 and DisplayResults199 build the same columns and widths and differ
    ''' only in the header text of "pricing", so a change to the shared columns has to be repeated
    ''' in all three.
    ''' </summary>
    Private Sub DisplayResults197()
        ' Clearing is needed here for the same reason as in DisplayResults17002. A style left by
        ' any DisplayResults method carries the same table MappingName and would make the Add
        ' below throw.
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim ts As New DataGridTableStyle()
        ' This must match the TableName of Tables(0) for these column styles to take effect.
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = System.Drawing.Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid

        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = True
        ts.RowHeaderWidth = 15


        ' In these three layouts the item appears in a single "material" column with no separate
        ' code column. The widths add up as 180 + 4 × 75 + 8 × 75 = 1080 pixels, or 1095 with the
        ' row header.
        Dim colTextPart01 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart01.MappingName = "material"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart01.HeaderText = "اسم المادة"

        colTextPart01.NullText = ""

        ' Set the Width

        colTextPart01.Width = 180

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart01)

        Dim colTextPart1 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1.MappingName = "amo"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1.HeaderText = "الكمية"

        colTextPart1.NullText = ""

        ' Set the Width

        colTextPart1.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1)


        Dim colTextPart1h As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1h.MappingName = "unite"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1h.HeaderText = "الوحدة"

        colTextPart1h.NullText = ""

        ' Set the Width

        colTextPart1h.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1h)

        Dim colTextPart1hj As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1hj.MappingName = "pricing"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1hj.HeaderText = "التكلفة"

        colTextPart1hj.NullText = ""

        ' Set the Width

        colTextPart1hj.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1hj)

        Dim colTextPart1hjk As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1hjk.MappingName = "sumprice"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1hjk.HeaderText = "الإجمالي"

        colTextPart1hjk.NullText = ""

        ' Set the Width

        colTextPart1hjk.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1hjk)

        ' These three layouts read items 0 through 7 of ListBox10, so the list needs at least
        ' eight entries. Any items from 8 on are not used here. As in DisplayResults17002, a short
        ' list throws after the styles were cleared.
        Dim colTextPart2 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2.MappingName = "place"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2.HeaderText = CStr(ListBox10.Items(0))

        colTextPart2.NullText = ""

        ' Set the Width

        colTextPart2.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2)
        Dim colTextPart22 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22.MappingName = "place1"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22.HeaderText = CStr(ListBox10.Items(1))

        colTextPart22.NullText = ""

        ' Set the Width

        colTextPart22.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22)
        Dim colTextPart222 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart222.MappingName = "place2"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart222.HeaderText = CStr(ListBox10.Items(2))

        colTextPart222.NullText = ""

        ' Set the Width

        colTextPart222.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart222)
        Dim colTextPart2222 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2222.MappingName = "place3"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2222.HeaderText = CStr(ListBox10.Items(3))

        colTextPart2222.NullText = ""

        ' Set the Width

        colTextPart2222.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2222)

        Dim colTextPart22224 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22224.MappingName = "place4"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22224.HeaderText = CStr(ListBox10.Items(4))

        colTextPart22224.NullText = ""

        ' Set the Width

        colTextPart22224.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22224)

        Dim colTextPart22225 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22225.MappingName = "place5"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22225.HeaderText = CStr(ListBox10.Items(5))

        colTextPart22225.NullText = ""

        ' Set the Width

        colTextPart22225.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22225)

        Dim colTextPart22226 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22226.MappingName = "place6"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22226.HeaderText = CStr(ListBox10.Items(6))

        colTextPart22226.NullText = ""

        ' Set the Width

        colTextPart22226.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22226)

        ' This is the last location column in this layout. A ninth column would need a "place8"
        ' field in the table and a ninth item in ListBox10.
        Dim colTextPart22227 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22227.MappingName = "place7"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22227.HeaderText = CStr(ListBox10.Items(7))

        colTextPart22227.NullText = ""

        ' Set the Width

        colTextPart22227.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22227)

        ' Add the DataGridTableStyle instance to the DataGridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts)

    End Sub

    ''' <summary>
    ''' Same columns, widths and colours as DisplayResults197. Only the header text of the "pricing"
    ''' column differs.
    ''' </summary>
    Private Sub DisplayResults198()
        ' Clearing removes a style left by any DisplayResults method for the same table, which
        ' would otherwise make the Add below throw.
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim ts As New DataGridTableStyle()
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = System.Drawing.Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid

        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = True
        ts.RowHeaderWidth = 15


        Dim colTextPart01 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart01.MappingName = "material"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart01.HeaderText = "اسم المادة"

        colTextPart01.NullText = ""

        ' Set the Width

        colTextPart01.Width = 180

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart01)

        Dim colTextPart1 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1.MappingName = "amo"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1.HeaderText = "الكمية"

        colTextPart1.NullText = ""

        ' Set the Width

        colTextPart1.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1)


        Dim colTextPart1h As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1h.MappingName = "unite"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1h.HeaderText = "الوحدة"

        colTextPart1h.NullText = ""

        ' Set the Width

        colTextPart1h.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1h)

        ' The field name stays "pricing" and only its header changes. The table bound for this
        ' view must carry the price it means to show under that same field name.
        Dim colTextPart1hj As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1hj.MappingName = "pricing"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1hj.HeaderText = "جملة"

        colTextPart1hj.NullText = ""

        ' Set the Width

        colTextPart1hj.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1hj)

        Dim colTextPart1hjk As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1hjk.MappingName = "sumprice"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1hjk.HeaderText = "الإجمالي"

        colTextPart1hjk.NullText = ""

        ' Set the Width

        colTextPart1hjk.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1hjk)

        Dim colTextPart2 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2.MappingName = "place"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2.HeaderText = CStr(ListBox10.Items(0))

        colTextPart2.NullText = ""

        ' Set the Width

        colTextPart2.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2)
        Dim colTextPart22 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22.MappingName = "place1"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22.HeaderText = CStr(ListBox10.Items(1))

        colTextPart22.NullText = ""

        ' Set the Width

        colTextPart22.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22)
        Dim colTextPart222 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart222.MappingName = "place2"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart222.HeaderText = CStr(ListBox10.Items(2))

        colTextPart222.NullText = ""

        ' Set the Width

        colTextPart222.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart222)
        Dim colTextPart2222 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2222.MappingName = "place3"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2222.HeaderText = CStr(ListBox10.Items(3))

        colTextPart2222.NullText = ""

        ' Set the Width

        colTextPart2222.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2222)

        Dim colTextPart22224 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22224.MappingName = "place4"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22224.HeaderText = CStr(ListBox10.Items(4))

        colTextPart22224.NullText = ""

        ' Set the Width

        colTextPart22224.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22224)

        Dim colTextPart22225 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22225.MappingName = "place5"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22225.HeaderText = CStr(ListBox10.Items(5))

        colTextPart22225.NullText = ""

        ' Set the Width

        colTextPart22225.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22225)

        Dim colTextPart22226 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22226.MappingName = "place6"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22226.HeaderText = CStr(ListBox10.Items(6))

        colTextPart22226.NullText = ""

        ' Set the Width

        colTextPart22226.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22226)

        ' This is the last location column in this layout, so item 7 is the highest index this
        ' method reads from ListBox10.
        Dim colTextPart22227 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22227.MappingName = "place7"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22227.HeaderText = CStr(ListBox10.Items(7))

        colTextPart22227.NullText = ""

        ' Set the Width

        colTextPart22227.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22227)

        ' Add the DataGridTableStyle instance to the DataGridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts)

    End Sub
    ''' <summary>
    ''' Same columns, widths and colours as DisplayResults197. Only the header text of the "pricing"
    ''' column differs.
    ''' </summary>
    Private Sub DisplayResults199()
        ' Clearing removes a style left by any DisplayResults method for the same table, which
        ' would otherwise make the Add below throw.
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim ts As New DataGridTableStyle()
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = System.Drawing.Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid

        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = True
        ts.RowHeaderWidth = 15


        Dim colTextPart01 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart01.MappingName = "material"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart01.HeaderText = "اسم المادة"

        colTextPart01.NullText = ""

        ' Set the Width

        colTextPart01.Width = 180

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart01)

        Dim colTextPart1 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1.MappingName = "amo"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1.HeaderText = "الكمية"

        colTextPart1.NullText = ""

        ' Set the Width

        colTextPart1.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1)


        Dim colTextPart1h As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1h.MappingName = "unite"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1h.HeaderText = "الوحدة"

        colTextPart1h.NullText = ""

        ' Set the Width

        colTextPart1h.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1h)

        ' As in DisplayResults198, only the header text changes. The value still comes from the
        ' "pricing" field.
        Dim colTextPart1hj As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1hj.MappingName = "pricing"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1hj.HeaderText = "1/2جملة"

        colTextPart1hj.NullText = ""

        ' Set the Width

        colTextPart1hj.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1hj)

        Dim colTextPart1hjk As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart1hjk.MappingName = "sumprice"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart1hjk.HeaderText = "الإجمالي"

        colTextPart1hjk.NullText = ""

        ' Set the Width

        colTextPart1hjk.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart1hjk)

        Dim colTextPart2 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2.MappingName = "place"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2.HeaderText = CStr(ListBox10.Items(0))

        colTextPart2.NullText = ""

        ' Set the Width

        colTextPart2.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2)
        Dim colTextPart22 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22.MappingName = "place1"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22.HeaderText = CStr(ListBox10.Items(1))

        colTextPart22.NullText = ""

        ' Set the Width

        colTextPart22.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22)
        Dim colTextPart222 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart222.MappingName = "place2"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart222.HeaderText = CStr(ListBox10.Items(2))

        colTextPart222.NullText = ""

        ' Set the Width

        colTextPart222.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart222)
        Dim colTextPart2222 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart2222.MappingName = "place3"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart2222.HeaderText = CStr(ListBox10.Items(3))

        colTextPart2222.NullText = ""

        ' Set the Width

        colTextPart2222.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart2222)

        Dim colTextPart22224 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22224.MappingName = "place4"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22224.HeaderText = CStr(ListBox10.Items(4))

        colTextPart22224.NullText = ""

        ' Set the Width

        colTextPart22224.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22224)

        Dim colTextPart22225 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22225.MappingName = "place5"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22225.HeaderText = CStr(ListBox10.Items(5))

        colTextPart22225.NullText = ""

        ' Set the Width

        colTextPart22225.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22225)

        Dim colTextPart22226 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22226.MappingName = "place6"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22226.HeaderText = CStr(ListBox10.Items(6))

        colTextPart22226.NullText = ""

        ' Set the Width

        colTextPart22226.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22226)

        ' This is the last location column in this layout, so item 7 is the highest index this
        ' method reads from ListBox10.
        Dim colTextPart22227 As New DataGridTextBoxColumn()

        ' Set the MappingName as the corresponding Field Name


        colTextPart22227.MappingName = "place7"

        ' Set the HeaderText which appears in datagrid columns

        colTextPart22227.HeaderText = CStr(ListBox10.Items(7))

        colTextPart22227.NullText = ""

        ' Set the Width

        colTextPart22227.Width = 75

        ' Add the column style to GridColumnStyles for dataset table style
        ts.GridColumnStyles.Add(colTextPart22227)

        ' Add the DataGridTableStyle instance to the DataGridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts)

    End Sub

End Class
