' Configures DataGrid1 to show the first table of the shared data_set in one of six fixed column
' layouts, one layout per method. Each method runs the same steps in the same order: drop any
' existing table styles, bind the grid to data_set.Tables(0), build a DataGridTableStyle keyed to
' that table's name with a shared color scheme, append text-box column styles in display order,
' and finally register the style with the grid. The layouts differ in the header shown over the
' pricing column, in whether rows are identified by a single material column or by numb plus name,
' and in whether five or six place columns are shown. Headers of the place columns are read from
' the first five or six items of ListBox10 each time a method runs, so that list must already be
' filled before any of these methods is called.
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the layout whose pricing column is headed مفرق (retail): item name, quantity, unit,
    ''' price, total, then five place columns, place through place4, titled from ListBox10 items 0
    ''' to 4. Visible width is 180 + 4×75 + 5×75 = 855 pixels, plus the 15-pixel row header for 870
    ''' in all.
    ''' </summary>
    Private Sub DisplayResults20246()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' Display the results.
        DataGrid1.DataSource = data_set.Tables(0)
        Dim table_style20 As New DataGridTableStyle
        ' The MappingName must equal the bound table's TableName exactly. If it differs, the grid
        ' ignores this style and falls back to its default layout, which shows every column of the
        ' table.
        table_style20.MappingName = data_set.Tables(0).TableName
        ' The colors are set the same way in every method, so switching between layouts changes
        ' only the columns, never the look. Rows alternate between white and lavender to match the
        ' header.
        table_style20.BackColor = Color.White
        table_style20.AlternatingBackColor = Color.Lavender
        table_style20.ForeColor = Color.Black
        table_style20.GridLineColor = Color.OldLace
        table_style20.GridLineStyle = DataGridLineStyle.Solid
        table_style20.HeaderBackColor = Color.Lavender
        table_style20.HeaderForeColor = Color.Black
        ' Lets the user sort by clicking a column header. Sorting reorders the displayed view, not
        ' the rows stored in the table.
        table_style20.AllowSorting = True
        ' The 15-pixel row header is counted in the total widths given for each layout.
        table_style20.RowHeaderWidth = 15

        ' Column styles appear in the order they are added. Once a table style holds any column
        ' styles, only those columns are displayed and any other columns in the table stay hidden.
        ' Each MappingName here must match a column name in data_set.Tables(0).
        Dim column_style As New DataGridTextBoxColumn
        column_style.MappingName = "material"
        column_style.HeaderText = "اسم المادة"
        ' An empty NullText makes DBNull cells show blank instead of the default "(null)" text,
        ' and every column in this layout does the same.
        column_style.NullText = ""
        ' Widths are in pixels. The name column gets 180, while all other columns in this layout
        ' get 75.
        column_style.Width = 180
        table_style20.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "amo"
        column_style.HeaderText = "الكمية"
        column_style.NullText = ""
        column_style.Width = 75
        table_style20.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "unite"
        column_style.HeaderText = "الوحدة"
        column_style.NullText = ""
        column_style.Width = 75
        table_style20.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        ' Every layout has the pricing and sumprice columns. Only the header over pricing changes
        ' between methods, so the same data column carries a different label depending on which
        ' method built the layout.
        column_style.MappingName = "pricing"
        column_style.HeaderText = "مفرق"
        column_style.NullText = ""
        column_style.Width = 75
        table_style20.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "sumprice"
        column_style.HeaderText = "الإجمالي"
        column_style.NullText = ""
        column_style.Width = 75
        table_style20.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place"
        ' Items.Item returns an Object, which is converted to the header string. ListBox10 must
        ' hold at least five items, or the index 4 read below throws ArgumentOutOfRangeException.
        ' That happens before the style is attached, leaving the grid bound but unstyled, with its
        ' default columns.
        column_style.HeaderText = ListBox10.Items.Item(0)
        column_style.NullText = ""
        column_style.Width = 75
        table_style20.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place1"
        column_style.HeaderText = ListBox10.Items.Item(1)
        column_style.NullText = ""
        column_style.Width = 75
        table_style20.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place2"
        column_style.HeaderText = ListBox10.Items.Item(2)
        column_style.NullText = ""
        column_style.Width = 75
        table_style20.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place3"
        column_style.HeaderText = ListBox10.Items.Item(3)
        column_style.NullText = ""
        column_style.Width = 75
        table_style20.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place4"
        column_style.HeaderText = ListBox10.Items.Item(4)
        column_style.NullText = ""
        column_style.Width = 75
        table_style20.GridColumnStyles.Add(column_style)

        ' Adding the style last, after all column styles are in place, is what switches the grid
        ' from its default layout to this one.
        DataGrid1.TableStyles.Add(table_style20)

    End Sub
    ''' <summary>
    ''' Same as DisplayResults20246 except that the pricing header reads المستهلك (consumer). It
    ''' also shows five place columns and is 870 pixels wide including the row header.
    ''' </summary>
    Private Sub DisplayResults20347()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' Display the results.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim table_style21 As New DataGridTableStyle
        table_style21.MappingName = data_set.Tables(0).TableName
        table_style21.BackColor = Color.White
        table_style21.AlternatingBackColor = Color.Lavender
        table_style21.ForeColor = Color.Black
        table_style21.GridLineColor = Color.OldLace
        table_style21.GridLineStyle = DataGridLineStyle.Solid
        table_style21.HeaderBackColor = Color.Lavender
        table_style21.HeaderForeColor = Color.Black
        table_style21.AllowSorting = True
        table_style21.RowHeaderWidth = 15

        Dim column_style As New DataGridTextBoxColumn
        column_style.MappingName = "material"
        column_style.HeaderText = "اسم المادة"
        column_style.NullText = ""
        column_style.Width = 180
        table_style21.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "amo"
        column_style.HeaderText = "الكمية"
        column_style.NullText = ""
        column_style.Width = 75
        table_style21.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "unite"
        column_style.HeaderText = "الوحدة"
        column_style.NullText = ""
        column_style.Width = 75
        table_style21.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "pricing"
        ' This header is the only difference from DisplayResults20246; the bound pricing column is
        ' the same.
        column_style.HeaderText = "المستهلك"
        column_style.NullText = ""
        column_style.Width = 75
        table_style21.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "sumprice"
        column_style.HeaderText = "الإجمالي"
        column_style.NullText = ""
        column_style.Width = 75
        table_style21.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place"
        column_style.HeaderText = ListBox10.Items.Item(0)
        column_style.NullText = ""
        column_style.Width = 75
        table_style21.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place1"
        column_style.HeaderText = ListBox10.Items.Item(1)
        column_style.NullText = ""
        column_style.Width = 75
        table_style21.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place2"
        column_style.HeaderText = ListBox10.Items.Item(2)
        column_style.NullText = ""
        column_style.Width = 75
        table_style21.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place3"
        column_style.HeaderText = ListBox10.Items.Item(3)
        column_style.NullText = ""
        column_style.Width = 75
        table_style21.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place4"
        ' The last place column here is place4, so only ListBox10 items 0 to 4 are needed. A
        ' place5 column in the table, if present, stays hidden in this layout.
        column_style.HeaderText = ListBox10.Items.Item(4)
        column_style.NullText = ""
        column_style.Width = 75
        table_style21.GridColumnStyles.Add(column_style)

        ' Replaces the style removed by the Clear at the top, so after a successful call exactly
        ' one table style is registered.
        DataGrid1.TableStyles.Add(table_style21)
    End Sub
    ''' <summary>
    ''' Item-list layout that identifies each row by numb and name instead of material, heads
    ''' pricing with التكلفة (cost) and adds a sixth place column. Widths sum to 120 + 350 + 4×75 +
    ''' 6×75 = 1220 pixels, or 1235 with the row header, so a narrower grid needs horizontal
    ''' scrolling.
    ''' </summary>
    Private Sub DisplayResults19751()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' Display the results.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim table_style22 As New DataGridTableStyle
        table_style22.MappingName = data_set.Tables(0).TableName
        table_style22.BackColor = Color.White
        table_style22.AlternatingBackColor = Color.Lavender
        table_style22.ForeColor = Color.Black
        table_style22.GridLineColor = Color.OldLace
        table_style22.GridLineStyle = DataGridLineStyle.Solid
        table_style22.HeaderBackColor = Color.Lavender
        table_style22.HeaderForeColor = Color.Black
        table_style22.AllowSorting = True
        table_style22.RowHeaderWidth = 15

        Dim column_style As New DataGridTextBoxColumn
        ' The bound table must carry numb and name columns for this layout. The material column
        ' used by the other layouts is not styled here, so it stays hidden if present.
        column_style.MappingName = "numb"
        column_style.HeaderText = "رمز المادة"
        column_style.NullText = ""
        column_style.Width = 120
        table_style22.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "name"
        column_style.HeaderText = "اسم المادة"
        column_style.NullText = ""
        ' At 350 pixels, this name column is the widest column in any layout, almost twice the 180
        ' given to material elsewhere.
        column_style.Width = 350
        table_style22.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "amo"
        column_style.HeaderText = "الكمية"
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "unite"
        column_style.HeaderText = "الوحدة"
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "pricing"
        ' The header التكلفة (cost) labels the same pricing column that the other layouts title
        ' with a sale price.
        column_style.HeaderText = "التكلفة"
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "sumprice"
        column_style.HeaderText = "الإجمالي"
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place"
        column_style.HeaderText = ListBox10.Items.Item(0)
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place1"
        column_style.HeaderText = ListBox10.Items.Item(1)
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place2"
        column_style.HeaderText = ListBox10.Items.Item(2)
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place3"
        column_style.HeaderText = ListBox10.Items.Item(3)
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place4"
        column_style.HeaderText = ListBox10.Items.Item(4)
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)

        ' The sixth place column reads ListBox10 item 5, so this layout needs at least six items
        ' in the list. With only five, this line throws after ten columns are built but before the
        ' style is attached.
        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place5"
        column_style.HeaderText = ListBox10.Items.Item(5)
        column_style.NullText = ""
        column_style.Width = 75
        table_style22.GridColumnStyles.Add(column_style)

        DataGrid1.TableStyles.Add(table_style22)

    End Sub
    ''' <summary>
    ''' Wholesale layout: based on material like the first two layouts, with pricing headed جملة
    ''' (wholesale) and six place columns. Widths sum to 180 + 4×75 + 6×75 = 930 pixels, plus the
    ''' 15-pixel row header.
    ''' </summary>
    Private Sub DisplayResults19852()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' Display the results.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim table_style23 As New DataGridTableStyle
        table_style23.MappingName = data_set.Tables(0).TableName
        table_style23.BackColor = Color.White
        table_style23.AlternatingBackColor = Color.Lavender
        table_style23.ForeColor = Color.Black
        table_style23.GridLineColor = Color.OldLace
        table_style23.GridLineStyle = DataGridLineStyle.Solid
        table_style23.HeaderBackColor = Color.Lavender
        table_style23.HeaderForeColor = Color.Black
        table_style23.AllowSorting = True
        table_style23.RowHeaderWidth = 15

        Dim column_style As New DataGridTextBoxColumn
        column_style.MappingName = "material"
        column_style.HeaderText = "اسم المادة"
        column_style.NullText = ""
        column_style.Width = 180
        table_style23.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "amo"
        column_style.HeaderText = "الكمية"
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "unite"
        column_style.HeaderText = "الوحدة"
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "pricing"
        column_style.HeaderText = "جملة"
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "sumprice"
        column_style.HeaderText = "الإجمالي"
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place"
        column_style.HeaderText = ListBox10.Items.Item(0)
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place1"
        column_style.HeaderText = ListBox10.Items.Item(1)
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place2"
        column_style.HeaderText = ListBox10.Items.Item(2)
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place3"
        column_style.HeaderText = ListBox10.Items.Item(3)
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place4"
        column_style.HeaderText = ListBox10.Items.Item(4)
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)

        ' As in DisplayResults19751, place5 requires a sixth item in ListBox10.
        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place5"
        column_style.HeaderText = ListBox10.Items.Item(5)
        column_style.NullText = ""
        column_style.Width = 75
        table_style23.GridColumnStyles.Add(column_style)

        DataGrid1.TableStyles.Add(table_style23)

    End Sub
    ''' <summary>
    ''' Half-wholesale layout, identical to DisplayResults19852 apart from the pricing header
    ''' 1/2جملة. It has the same six place columns and the same total width of 945 pixels.
    ''' </summary>
    Private Sub DisplayResults19953()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' Display the results.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim table_style24 As New DataGridTableStyle
        table_style24.MappingName = data_set.Tables(0).TableName
        table_style24.BackColor = Color.White
        table_style24.AlternatingBackColor = Color.Lavender
        table_style24.ForeColor = Color.Black
        table_style24.GridLineColor = Color.OldLace
        table_style24.GridLineStyle = DataGridLineStyle.Solid
        table_style24.HeaderBackColor = Color.Lavender
        table_style24.HeaderForeColor = Color.Black
        table_style24.AllowSorting = True
        table_style24.RowHeaderWidth = 15

        Dim column_style As New DataGridTextBoxColumn
        column_style.MappingName = "material"
        column_style.HeaderText = "اسم المادة"
        column_style.NullText = ""
        column_style.Width = 180
        table_style24.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "amo"
        column_style.HeaderText = "الكمية"
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "unite"
        column_style.HeaderText = "الوحدة"
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "pricing"
        column_style.HeaderText = "1/2جملة"
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "sumprice"
        column_style.HeaderText = "الإجمالي"
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place"
        column_style.HeaderText = ListBox10.Items.Item(0)
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place1"
        column_style.HeaderText = ListBox10.Items.Item(1)
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place2"
        column_style.HeaderText = ListBox10.Items.Item(2)
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place3"
        column_style.HeaderText = ListBox10.Items.Item(3)
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place4"
        column_style.HeaderText = ListBox10.Items.Item(4)
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place5"
        column_style.HeaderText = ListBox10.Items.Item(5)
        column_style.NullText = ""
        column_style.Width = 75
        table_style24.GridColumnStyles.Add(column_style)

        ' Because the grid was cleared at the top, this style fully replaces whichever layout was
        ' shown before, including one with a different column set such as the numb and name
        ' layout.
        DataGrid1.TableStyles.Add(table_style24)


    End Sub
    ''' <summary>
    ''' Distributor layout with the same columns and widths as DisplayResults19852 and
    ''' DisplayResults19953, and pricing headed موزع (distributor).
    ''' </summary>
    Private Sub DisplayResults20054()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' Display the results.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim table_style25 As New DataGridTableStyle
        table_style25.MappingName = data_set.Tables(0).TableName
        table_style25.BackColor = Color.White
        table_style25.AlternatingBackColor = Color.Lavender
        table_style25.ForeColor = Color.Black
        table_style25.GridLineColor = Color.OldLace
        table_style25.GridLineStyle = DataGridLineStyle.Solid
        table_style25.HeaderBackColor = Color.Lavender
        table_style25.HeaderForeColor = Color.Black
        table_style25.AllowSorting = True
        table_style25.RowHeaderWidth = 15

        Dim column_style As New DataGridTextBoxColumn
        column_style.MappingName = "material"
        column_style.HeaderText = "اسم المادة"
        column_style.NullText = ""
        column_style.Width = 180
        table_style25.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "amo"
        column_style.HeaderText = "الكمية"
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "unite"
        column_style.HeaderText = "الوحدة"
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "pricing"
        column_style.HeaderText = "موزع"
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "sumprice"
        column_style.HeaderText = "الإجمالي"
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place"
        column_style.HeaderText = ListBox10.Items.Item(0)
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place1"
        column_style.HeaderText = ListBox10.Items.Item(1)
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place2"
        column_style.HeaderText = ListBox10.Items.Item(2)
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place3"
        column_style.HeaderText = ListBox10.Items.Item(3)
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place4"
        column_style.HeaderText = ListBox10.Items.Item(4)
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)

        ' Requires the sixth item in ListBox10, like the other six-place layouts.
        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "place5"
        column_style.HeaderText = ListBox10.Items.Item(5)
        column_style.NullText = ""
        column_style.Width = 75
        table_style25.GridColumnStyles.Add(column_style)

        ' This is the last step of the shared sequence. If an earlier header read failed, this
        ' line is never reached and the grid keeps its default, unstyled layout for the new
        ' binding.
        DataGrid1.TableStyles.Add(table_style25)


    End Sub

End Class
