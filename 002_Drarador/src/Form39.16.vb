' Form39 shows the first table of data_set in DataGrid1 using one of five column layouts, one per
' DisplayResults method. Each method removes the grid's existing table styles and binds the grid
' to data_set.Tables(0). It then builds a DataGridTableStyle named after that table, fills it with
' text-box columns, and adds it to the grid only at the end. All five share the same colours,
' sorting and fixed widths. They differ in whether a code column and a seventh place column
' appear, which field holds the item name, and the header of the pricing column. The place-column
' headers come from ListBox10's items by position, so that list must be filled before any of these
' methods runs.
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an eleven-column layout: material, quantity, unit, a price column headed "export",
    ''' total, then six place columns. data_set must hold at least one table, or reading Tables(0)
    ''' throws before the grid is changed. Calling the method again is fine, because clearing the
    ''' styles first avoids the ArgumentException that GridTableStylesCollection.Add raises for a
    ''' second style with the same mapping name. The widths add up to 180 + 4×75 + 6×75 = 930
    ''' pixels, plus the 15-pixel row header, so 945 pixels.
    ''' </summary>
    Private Sub DisplayResults20155()
        ' Initialize the DataGrid.
        DataGrid1.TableStyles.Clear()

        ' Initialize the columns
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle and name it.
        Dim ts1 As New DataGridTableStyle()
        ' A table style is applied only when its MappingName equals the name of the bound table.
        ' Taking the name from the same Tables(0) that was just made the DataSource keeps the two
        ' in step. If they differed, the grid would ignore the style and show every column with
        ' default headers.
        ts1.MappingName = data_set.Tables(0).TableName

        ' OTHER FORMATTING.
        ts1.BackColor = Color.White
        'Set the alternating back color
        ts1.AlternatingBackColor = Color.Lavender
        ' These colours are set once on the table style, so they cover every column added below,
        ' and no column sets its own.
        ts1.ForeColor = Color.Black
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ' The header background matches the alternating row colour, so the header band and every
        ' second row share the same tint.
        ts1.HeaderBackColor = Color.Lavender
        ts1.HeaderForeColor = Color.Black
        ' Clicking a column header sorts the rows shown in the grid by that column; the unsorted
        ' order returns only when the grid is rebound.
        ts1.AllowSorting = True
        ' Keeps the row selector strip at 15 pixels so that most of the width goes to data
        ' columns; this value is counted in the width totals given above each method.
        ts1.RowHeaderWidth = 15


        ' Add a GridColumnStyle and set its MappingName 
        ' to the name of a DataColumn in the DataTable.
        ' Set the HeaderText and Width properties.

        'NAME
        Dim TextCol3 As New DataGridTextBoxColumn()
        ' Column styles bind by DataColumn name, so the table must contain a column named
        ' "material". The layout in DisplayResults19761 reads "name" instead, so a table must be
        ' loaded in the shape that matches the method called.
        TextCol3.MappingName = "material"
        TextCol3.HeaderText = "اسم المادة"
        ' An empty NullText shows DBNull cells as blank instead of the grid's default "(null)"
        ' text. Every column in these layouts does the same.
        TextCol3.NullText = ""
        ' The name column gets 180 pixels, wider than the 75 given to each numeric column, because
        ' it holds free text.
        TextCol3.Width = 180
        ' The order of Add calls sets the order of the columns on screen. Columns are attached
        ' while ts1 is not yet in the grid, and only columns given a style are shown, so any other
        ' fields in the table stay hidden.
        ts1.GridColumnStyles.Add(TextCol3)

        Dim TextCol3A As New DataGridTextBoxColumn()
        TextCol3A.MappingName = "amo"
        TextCol3A.HeaderText = "الكمية"
        TextCol3A.NullText = ""
        TextCol3A.Width = 75
        ts1.GridColumnStyles.Add(TextCol3A)

        Dim TextCol3B As New DataGridTextBoxColumn()
        TextCol3B.MappingName = "unite"
        TextCol3B.HeaderText = "الوحدة"
        TextCol3B.NullText = ""
        TextCol3B.Width = 75
        ts1.GridColumnStyles.Add(TextCol3B)

        Dim TextCol3C As New DataGridTextBoxColumn()
        ' The field name "pricing" is the same in every layout; only its header changes, telling
        ' the user which price list the numbers come from.
        TextCol3C.MappingName = "pricing"
        TextCol3C.HeaderText = "تصدير"
        TextCol3C.NullText = ""
        TextCol3C.Width = 75
        ts1.GridColumnStyles.Add(TextCol3C)

        Dim TextCol3D As New DataGridTextBoxColumn()
        ' Shows the table's "sumprice" field as it is; nothing here computes the total from
        ' quantity and price.
        TextCol3D.MappingName = "sumprice"
        TextCol3D.HeaderText = "الإجمالي"
        TextCol3D.NullText = ""
        TextCol3D.Width = 75
        ts1.GridColumnStyles.Add(TextCol3D)

        Dim TextCol4 As New DataGridTextBoxColumn
        ' The place fields follow a positional pattern: "place" takes ListBox10 item 0, and
        ' "placeN" takes item N. For example, "place3" is headed by item 3.
        TextCol4.MappingName = "place"
        ' Items.Item returns an Object, and its value becomes the header text. If ListBox10 has
        ' fewer than six items, reading index 5 below throws ArgumentOutOfRangeException.
        ' TableStyles.Add is then never reached, and the grid stays bound with its styles cleared,
        ' so it shows its default columns.
        TextCol4.HeaderText = ListBox10.Items.Item(0)
        TextCol4.NullText = ""
        TextCol4.Width = 75
        ts1.GridColumnStyles.Add(TextCol4)

        Dim TextCol5 As New DataGridTextBoxColumn
        TextCol5.MappingName = "place1"
        TextCol5.HeaderText = ListBox10.Items.Item(1)
        TextCol5.NullText = ""
        TextCol5.Width = 75
        ts1.GridColumnStyles.Add(TextCol5)

        Dim TextCol6 As New DataGridTextBoxColumn
        TextCol6.MappingName = "place2"
        TextCol6.HeaderText = ListBox10.Items.Item(2)
        TextCol6.NullText = ""
        TextCol6.Width = 75
        ts1.GridColumnStyles.Add(TextCol6)

        Dim TextCol7 As New DataGridTextBoxColumn
        TextCol7.MappingName = "place3"
        TextCol7.HeaderText = ListBox10.Items.Item(3)
        TextCol7.NullText = ""
        TextCol7.Width = 75
        ts1.GridColumnStyles.Add(TextCol7)

        Dim TextCol8 As New DataGridTextBoxColumn
        TextCol8.MappingName = "place4"
        TextCol8.HeaderText = ListBox10.Items.Item(4)
        TextCol8.NullText = ""
        TextCol8.Width = 75
        ts1.GridColumnStyles.Add(TextCol8)

        Dim TextCol9 As New DataGridTextBoxColumn
        TextCol9.MappingName = "place5"
        TextCol9.HeaderText = ListBox10.Items.Item(5)
        TextCol9.NullText = ""
        TextCol9.Width = 75
        ' The last place column in this layout reads item 5, so six items in ListBox10 are enough
        ' here.
        ts1.GridColumnStyles.Add(TextCol9)

        ' Add the DataGridTableStyle object to the GridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts1)

    End Sub

    ''' <summary>
    ''' Same eleven columns, widths and ListBox10 requirement as DisplayResults20155. The only
    ''' difference is the pricing header, "retail", so the two methods stay interchangeable for a
    ''' table with the same fields.
    ''' </summary>
    Private Sub DisplayResults20256()
        ' Initialize the DataGrid.
        DataGrid1.TableStyles.Clear()

        ' Initialize the columns
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle and name it.
        Dim ts1 As New DataGridTableStyle()
        ' The same name-matching rule applies here: the style takes effect only because its
        ' MappingName is copied from the bound table.
        ts1.MappingName = data_set.Tables(0).TableName

        ' OTHER FORMATTING.
        ts1.BackColor = Color.White
        'Set the alternating back color
        ts1.AlternatingBackColor = Color.Lavender
        ts1.ForeColor = Color.Black
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.HeaderBackColor = Color.Lavender
        ts1.HeaderForeColor = Color.Black
        ts1.AllowSorting = True
        ts1.RowHeaderWidth = 15


        ' Add a GridColumnStyle and set its MappingName 
        ' to the name of a DataColumn in the DataTable.
        ' Set the HeaderText and Width properties.

        'NAME
        Dim TextCol3 As New DataGridTextBoxColumn()
        TextCol3.MappingName = "material"
        TextCol3.HeaderText = "اسم المادة"
        TextCol3.NullText = ""
        TextCol3.Width = 180
        ts1.GridColumnStyles.Add(TextCol3)

        Dim TextCol3A As New DataGridTextBoxColumn()
        TextCol3A.MappingName = "amo"
        TextCol3A.HeaderText = "الكمية"
        TextCol3A.NullText = ""
        TextCol3A.Width = 75
        ts1.GridColumnStyles.Add(TextCol3A)

        Dim TextCol3B As New DataGridTextBoxColumn()
        TextCol3B.MappingName = "unite"
        TextCol3B.HeaderText = "الوحدة"
        TextCol3B.NullText = ""
        TextCol3B.Width = 75
        ts1.GridColumnStyles.Add(TextCol3B)

        Dim TextCol3C As New DataGridTextBoxColumn()
        TextCol3C.MappingName = "pricing"
        ' This header is the only line that separates this method from DisplayResults20155.
        TextCol3C.HeaderText = "مفرق"
        TextCol3C.NullText = ""
        TextCol3C.Width = 75
        ts1.GridColumnStyles.Add(TextCol3C)

        Dim TextCol3D As New DataGridTextBoxColumn()
        TextCol3D.MappingName = "sumprice"
        TextCol3D.HeaderText = "الإجمالي"
        TextCol3D.NullText = ""
        TextCol3D.Width = 75
        ts1.GridColumnStyles.Add(TextCol3D)

        Dim TextCol4 As New DataGridTextBoxColumn
        TextCol4.MappingName = "place"
        ' As in the other layouts, ListBox10 must already hold at least six items when this runs.
        TextCol4.HeaderText = ListBox10.Items.Item(0)
        TextCol4.NullText = ""
        TextCol4.Width = 75
        ts1.GridColumnStyles.Add(TextCol4)

        Dim TextCol5 As New DataGridTextBoxColumn
        TextCol5.MappingName = "place1"
        TextCol5.HeaderText = ListBox10.Items.Item(1)
        TextCol5.NullText = ""
        TextCol5.Width = 75
        ts1.GridColumnStyles.Add(TextCol5)

        Dim TextCol6 As New DataGridTextBoxColumn
        TextCol6.MappingName = "place2"
        TextCol6.HeaderText = ListBox10.Items.Item(2)
        TextCol6.NullText = ""
        TextCol6.Width = 75
        ts1.GridColumnStyles.Add(TextCol6)

        Dim TextCol7 As New DataGridTextBoxColumn
        TextCol7.MappingName = "place3"
        TextCol7.HeaderText = ListBox10.Items.Item(3)
        TextCol7.NullText = ""
        TextCol7.Width = 75
        ts1.GridColumnStyles.Add(TextCol7)

        Dim TextCol8 As New DataGridTextBoxColumn
        TextCol8.MappingName = "place4"
        TextCol8.HeaderText = ListBox10.Items.Item(4)
        TextCol8.NullText = ""
        TextCol8.Width = 75
        ts1.GridColumnStyles.Add(TextCol8)

        Dim TextCol9 As New DataGridTextBoxColumn
        TextCol9.MappingName = "place5"
        TextCol9.HeaderText = ListBox10.Items.Item(5)
        TextCol9.NullText = ""
        TextCol9.Width = 75
        ts1.GridColumnStyles.Add(TextCol9)

        ' Add the DataGridTableStyle object to the GridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts1)

    End Sub
    ''' <summary>
    ''' A third copy of the eleven-column layout, with the pricing column headed "consumer". The
    ''' total width is again 945 pixels including the row header.
    ''' </summary>
    Private Sub DisplayResults20357()
        ' Initialize the DataGrid.
        DataGrid1.TableStyles.Clear()

        ' Initialize the columns
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle and name it.
        Dim ts1 As New DataGridTableStyle()
        ' If the table is renamed after this call, the style no longer matches and the grid falls
        ' back to default columns until a DisplayResults method runs again.
        ts1.MappingName = data_set.Tables(0).TableName

        ' OTHER FORMATTING.
        ts1.BackColor = Color.White
        'Set the alternating back color
        ts1.AlternatingBackColor = Color.Lavender
        ts1.ForeColor = Color.Black
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.HeaderBackColor = Color.Lavender
        ts1.HeaderForeColor = Color.Black
        ts1.AllowSorting = True
        ts1.RowHeaderWidth = 15


        ' Add a GridColumnStyle and set its MappingName 
        ' to the name of a DataColumn in the DataTable.
        ' Set the HeaderText and Width properties.

        'NAME
        Dim TextCol3 As New DataGridTextBoxColumn()
        TextCol3.MappingName = "material"
        TextCol3.HeaderText = "اسم المادة"
        TextCol3.NullText = ""
        TextCol3.Width = 180
        ts1.GridColumnStyles.Add(TextCol3)

        Dim TextCol3A As New DataGridTextBoxColumn()
        TextCol3A.MappingName = "amo"
        TextCol3A.HeaderText = "الكمية"
        TextCol3A.NullText = ""
        TextCol3A.Width = 75
        ts1.GridColumnStyles.Add(TextCol3A)

        Dim TextCol3B As New DataGridTextBoxColumn()
        TextCol3B.MappingName = "unite"
        TextCol3B.HeaderText = "الوحدة"
        TextCol3B.NullText = ""
        TextCol3B.Width = 75
        ts1.GridColumnStyles.Add(TextCol3B)

        Dim TextCol3C As New DataGridTextBoxColumn()
        TextCol3C.MappingName = "pricing"
        ' Only the header text differs; the data still comes from the table's "pricing" field.
        TextCol3C.HeaderText = "المستهلك"
        TextCol3C.NullText = ""
        TextCol3C.Width = 75
        ts1.GridColumnStyles.Add(TextCol3C)

        Dim TextCol3D As New DataGridTextBoxColumn()
        TextCol3D.MappingName = "sumprice"
        TextCol3D.HeaderText = "الإجمالي"
        TextCol3D.NullText = ""
        TextCol3D.Width = 75
        ts1.GridColumnStyles.Add(TextCol3D)

        Dim TextCol4 As New DataGridTextBoxColumn
        TextCol4.MappingName = "place"
        TextCol4.HeaderText = ListBox10.Items.Item(0)
        TextCol4.NullText = ""
        TextCol4.Width = 75
        ts1.GridColumnStyles.Add(TextCol4)

        Dim TextCol5 As New DataGridTextBoxColumn
        TextCol5.MappingName = "place1"
        TextCol5.HeaderText = ListBox10.Items.Item(1)
        TextCol5.NullText = ""
        TextCol5.Width = 75
        ts1.GridColumnStyles.Add(TextCol5)

        Dim TextCol6 As New DataGridTextBoxColumn
        TextCol6.MappingName = "place2"
        TextCol6.HeaderText = ListBox10.Items.Item(2)
        TextCol6.NullText = ""
        TextCol6.Width = 75
        ts1.GridColumnStyles.Add(TextCol6)

        Dim TextCol7 As New DataGridTextBoxColumn
        TextCol7.MappingName = "place3"
        TextCol7.HeaderText = ListBox10.Items.Item(3)
        TextCol7.NullText = ""
        TextCol7.Width = 75
        ts1.GridColumnStyles.Add(TextCol7)

        Dim TextCol8 As New DataGridTextBoxColumn
        TextCol8.MappingName = "place4"
        TextCol8.HeaderText = ListBox10.Items.Item(4)
        TextCol8.NullText = ""
        TextCol8.Width = 75
        ts1.GridColumnStyles.Add(TextCol8)

        Dim TextCol9 As New DataGridTextBoxColumn
        TextCol9.MappingName = "place5"
        TextCol9.HeaderText = ListBox10.Items.Item(5)
        TextCol9.NullText = ""
        TextCol9.Width = 75
        ts1.GridColumnStyles.Add(TextCol9)

        ' Add the DataGridTableStyle object to the GridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts1)

    End Sub
    ''' <summary>
    ''' The widest layout has thirteen columns: a code column, a 300-pixel name column read from
    ''' "name" rather than "material", a price column headed "cost", total, and seven place columns.
    ''' Its widths add up to 120 + 300 + 4×75 + 7×75 = 1245 pixels, plus the 15-pixel row header, so
    ''' 1260 pixels. ListBox10 needs at least seven items here.
    ''' </summary>
    Private Sub DisplayResults19761()
        ' Initialize the DataGrid.
        DataGrid1.TableStyles.Clear()

        ' Initialize the columns
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle and name it.
        Dim ts1 As New DataGridTableStyle()
        ' The same rule holds: the table loaded for this layout must carry the name given to the
        ' style, or none of the columns below apply.
        ts1.MappingName = data_set.Tables(0).TableName

        ' OTHER FORMATTING.
        ts1.BackColor = Color.White
        'Set the alternating back color
        ts1.AlternatingBackColor = Color.Lavender
        ts1.ForeColor = Color.Black
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.HeaderBackColor = Color.Lavender
        ts1.HeaderForeColor = Color.Black
        ts1.AllowSorting = True
        ts1.RowHeaderWidth = 15


        ' Add a GridColumnStyle and set its MappingName 
        ' to the name of a DataColumn in the DataTable.
        ' Set the HeaderText and Width properties.

        'ID
        Dim TextCol1 As New DataGridTextBoxColumn()
        ' The table must contain a "numb" field. Only this layout shows it, as the first column.
        TextCol1.MappingName = "numb"
        TextCol1.HeaderText = "رمز المادة"
        TextCol1.NullText = ""
        TextCol1.Width = 120
        ' Only this column sets Alignment, so item codes line up on the right while the other
        ' columns keep the default alignment.
        TextCol1.Alignment = HorizontalAlignment.Right
        ts1.GridColumnStyles.Add(TextCol1)

        'NAME
        Dim TextCol3 As New DataGridTextBoxColumn()
        TextCol3.MappingName = "name"
        TextCol3.HeaderText = "اسم المادة"
        TextCol3.NullText = ""
        ' The name column is 300 pixels wide here, against 180 in the other layouts, which take it
        ' from "material".
        TextCol3.Width = 300
        ts1.GridColumnStyles.Add(TextCol3)

        Dim TextCol3A As New DataGridTextBoxColumn()
        TextCol3A.MappingName = "amo"
        TextCol3A.HeaderText = "الكمية"
        TextCol3A.NullText = ""
        TextCol3A.Width = 75
        ts1.GridColumnStyles.Add(TextCol3A)

        Dim TextCol3B As New DataGridTextBoxColumn()
        TextCol3B.MappingName = "unite"
        TextCol3B.HeaderText = "الوحدة"
        TextCol3B.NullText = ""
        TextCol3B.Width = 75
        ts1.GridColumnStyles.Add(TextCol3B)

        Dim TextCol3C As New DataGridTextBoxColumn()
        TextCol3C.MappingName = "pricing"
        ' This is the only layout whose pricing header reads "cost".
        TextCol3C.HeaderText = "التكلفة"
        TextCol3C.NullText = ""
        TextCol3C.Width = 75
        ts1.GridColumnStyles.Add(TextCol3C)

        Dim TextCol3D As New DataGridTextBoxColumn()
        TextCol3D.MappingName = "sumprice"
        TextCol3D.HeaderText = "الإجمالي"
        TextCol3D.NullText = ""
        TextCol3D.Width = 75
        ts1.GridColumnStyles.Add(TextCol3D)


        Dim TextCol4 As New DataGridTextBoxColumn
        TextCol4.MappingName = "place"
        TextCol4.HeaderText = ListBox10.Items.Item(0)
        TextCol4.NullText = ""
        TextCol4.Width = 75
        ts1.GridColumnStyles.Add(TextCol4)

        Dim TextCol5 As New DataGridTextBoxColumn
        TextCol5.MappingName = "place1"
        TextCol5.HeaderText = ListBox10.Items.Item(1)
        TextCol5.NullText = ""
        TextCol5.Width = 75
        ts1.GridColumnStyles.Add(TextCol5)

        Dim TextCol6 As New DataGridTextBoxColumn
        TextCol6.MappingName = "place2"
        TextCol6.HeaderText = ListBox10.Items.Item(2)
        TextCol6.NullText = ""
        TextCol6.Width = 75
        ts1.GridColumnStyles.Add(TextCol6)

        Dim TextCol7 As New DataGridTextBoxColumn
        TextCol7.MappingName = "place3"
        TextCol7.HeaderText = ListBox10.Items.Item(3)
        TextCol7.NullText = ""
        TextCol7.Width = 75
        ts1.GridColumnStyles.Add(TextCol7)

        Dim TextCol8 As New DataGridTextBoxColumn
        TextCol8.MappingName = "place4"
        TextCol8.HeaderText = ListBox10.Items.Item(4)
        TextCol8.NullText = ""
        TextCol8.Width = 75
        ts1.GridColumnStyles.Add(TextCol8)

        Dim TextCol9 As New DataGridTextBoxColumn
        TextCol9.MappingName = "place5"
        TextCol9.HeaderText = ListBox10.Items.Item(5)
        TextCol9.NullText = ""
        TextCol9.Width = 75
        ts1.GridColumnStyles.Add(TextCol9)

        Dim TextCol10 As New DataGridTextBoxColumn
        TextCol10.MappingName = "place6"
        ' Reads ListBox10 item 6, so a list with only six items, which is enough for the first
        ' three methods, throws here. The style is then never added to the grid.
        TextCol10.HeaderText = ListBox10.Items.Item(6)
        TextCol10.NullText = ""
        TextCol10.Width = 75
        ts1.GridColumnStyles.Add(TextCol10)
        ' Add the DataGridTableStyle object to the GridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts1)
    End Sub
    ''' <summary>
    ''' Twelve columns: the "material" layout with the pricing header "wholesale", plus a seventh
    ''' place column. The widths add up to 180 + 4×75 + 7×75 = 1005 pixels, plus the row header, so
    ''' 1020 pixels. Like DisplayResults19761, it needs seven items in ListBox10.
    ''' </summary>
    Private Sub DisplayResults19862()
        ' Initialize the DataGrid.
        DataGrid1.TableStyles.Clear()

        ' Initialize the columns
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle and name it.
        Dim ts1 As New DataGridTableStyle()
        ' Copying the name from Tables(0) keeps the style matched even when different loads give
        ' the table different names.
        ts1.MappingName = data_set.Tables(0).TableName

        ' OTHER FORMATTING.
        ts1.BackColor = Color.White
        'Set the alternating back color
        ts1.AlternatingBackColor = Color.Lavender
        ts1.ForeColor = Color.Black
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.HeaderBackColor = Color.Lavender
        ts1.HeaderForeColor = Color.Black
        ts1.AllowSorting = True
        ts1.RowHeaderWidth = 15


        ' Add a GridColumnStyle and set its MappingName 
        ' to the name of a DataColumn in the DataTable.
        ' Set the HeaderText and Width properties.

        'NAME
        Dim TextCol3 As New DataGridTextBoxColumn()
        TextCol3.MappingName = "material"
        TextCol3.HeaderText = "اسم المادة"
        TextCol3.NullText = ""
        TextCol3.Width = 180
        ts1.GridColumnStyles.Add(TextCol3)

        Dim TextCol3A As New DataGridTextBoxColumn()
        TextCol3A.MappingName = "amo"
        TextCol3A.HeaderText = "الكمية"
        TextCol3A.NullText = ""
        TextCol3A.Width = 75
        ts1.GridColumnStyles.Add(TextCol3A)

        Dim TextCol3B As New DataGridTextBoxColumn()
        TextCol3B.MappingName = "unite"
        TextCol3B.HeaderText = "الوحدة"
        TextCol3B.NullText = ""
        TextCol3B.Width = 75
        ts1.GridColumnStyles.Add(TextCol3B)

        Dim TextCol3C As New DataGridTextBoxColumn()
        TextCol3C.MappingName = "pricing"
        ' Only this header separates the pricing column from that of the other "material" layouts.
        TextCol3C.HeaderText = "جملة"
        TextCol3C.NullText = ""
        TextCol3C.Width = 75
        ts1.GridColumnStyles.Add(TextCol3C)

        Dim TextCol3D As New DataGridTextBoxColumn()
        TextCol3D.MappingName = "sumprice"
        TextCol3D.HeaderText = "الإجمالي"
        TextCol3D.NullText = ""
        TextCol3D.Width = 75
        ts1.GridColumnStyles.Add(TextCol3D)


        Dim TextCol4 As New DataGridTextBoxColumn
        TextCol4.MappingName = "place"
        TextCol4.HeaderText = ListBox10.Items.Item(0)
        TextCol4.NullText = ""
        TextCol4.Width = 75
        ts1.GridColumnStyles.Add(TextCol4)

        Dim TextCol5 As New DataGridTextBoxColumn
        TextCol5.MappingName = "place1"
        TextCol5.HeaderText = ListBox10.Items.Item(1)
        TextCol5.NullText = ""
        TextCol5.Width = 75
        ts1.GridColumnStyles.Add(TextCol5)

        Dim TextCol6 As New DataGridTextBoxColumn
        TextCol6.MappingName = "place2"
        TextCol6.HeaderText = ListBox10.Items.Item(2)
        TextCol6.NullText = ""
        TextCol6.Width = 75
        ts1.GridColumnStyles.Add(TextCol6)

        Dim TextCol7 As New DataGridTextBoxColumn
        TextCol7.MappingName = "place3"
        TextCol7.HeaderText = ListBox10.Items.Item(3)
        TextCol7.NullText = ""
        TextCol7.Width = 75
        ts1.GridColumnStyles.Add(TextCol7)

        Dim TextCol8 As New DataGridTextBoxColumn
        TextCol8.MappingName = "place4"
        TextCol8.HeaderText = ListBox10.Items.Item(4)
        TextCol8.NullText = ""
        TextCol8.Width = 75
        ts1.GridColumnStyles.Add(TextCol8)

        Dim TextCol9 As New DataGridTextBoxColumn
        TextCol9.MappingName = "place5"
        TextCol9.HeaderText = ListBox10.Items.Item(5)
        TextCol9.NullText = ""
        TextCol9.Width = 75
        ts1.GridColumnStyles.Add(TextCol9)

        Dim TextCol10 As New DataGridTextBoxColumn
        TextCol10.MappingName = "place6"
        ' This is the seventh place column, headed by item 6; with fewer items in ListBox10 the
        ' call fails here, before the style is added to the grid.
        TextCol10.HeaderText = ListBox10.Items.Item(6)
        TextCol10.NullText = ""
        TextCol10.Width = 75
        ts1.GridColumnStyles.Add(TextCol10)
        ' Add the DataGridTableStyle object to the GridTableStylesCollection.
        DataGrid1.TableStyles.Add(ts1)

    End Sub

End Class
