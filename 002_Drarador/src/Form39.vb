' Shows the rows of the first table of a shared DataSet in a DataGrid, using one of several fixed
' column layouts chosen by which display method is called. Each method follows the same path: drop
' any earlier table style, bind the grid to data_set.Tables(0), then build a style keyed to that
' table's name whose text box columns decide which fields show, in what order, under what header
' and how wide. DisplayResults through DisplayResults6 show quantity, unit, a price column, a
' total and a warehouse, and differ only in the price column's header. DisplayResults7 and
' DisplayResults71 to DisplayResults74 drop the price columns and show one to five place columns
' whose headers come from ListBox10, so the list must already hold that many items. data_set must
' hold at least one table before any of them runs.
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The one grid every display method rebinds and restyles. Each call replaces its whole table
    ''' style, so the grid shows only the layout from the most recent call.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' Supplies the header text for the place columns in DisplayResults7 and DisplayResults71 to
    ''' DisplayResults74, by position: item 0 heads "place", item 1 "place1", and so on up to item 4
    ''' for "place4". Reading an index past the end of Items throws, so the list must hold as many
    ''' entries as the chosen method has place columns.
    ''' </summary>
    Friend WithEvents ListBox10 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Shared source for every display method. Only Tables(0) is read, and it must exist when a
    ''' method runs: a null data_set or an empty Tables collection makes the first access throw
    ''' before the grid changes.
    ''' </summary>
    Dim data_set As DataSet
    ''' <summary>
    ''' Builds the five-column layout whose price column is headed "التكلفة" (cost). Widths are
    ''' 100+100+200+200+140 = 740, the same total as most of the other layouts.
    ''' </summary>
    Private Sub DisplayResults()
        ' Clearing comes first because a DataGrid's TableStyles collection rejects a second style
        ' with a MappingName it already holds. Every method maps to the same table name, so a
        ' second call without this line would throw on the final Add.
        DataGrid1.TableStyles.Clear()

        ' Only the first table is ever bound. Any other tables in data_set are ignored by every
        ' method here.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        ' The grid applies a table style only to a bound table whose TableName matches this
        ' MappingName. Copying the name from the bound table makes the match hold whatever the
        ' table is called.
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        ' Rows alternate between White and Lavender. The header uses the same Lavender, so the
        ' header and every other row share one shade.
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        ' Lets the user click a column header to sort the bound rows by that column. Sorting
        ' changes only the displayed order, not the row order in the DataTable.
        dg_tab_style.AllowSorting = True
        ' A narrow 15-pixel row header leaves almost all of the grid's width for the data columns.
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        ' With column styles present in the table style, the grid shows only the fields listed
        ' here, in the order they are added. A field of the table that no column style maps stays
        ' hidden.
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        ' A DBNull cell shows as blank instead of the DataGrid's default null text.
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)

        'column 3
        Dim dg_str_col_style2 As New DataGridTextBoxColumn
        ' The "pricing" field is the only column whose header differs among DisplayResults to
        ' DisplayResults6. The field and its width stay the same, so one data table serves all
        ' seven price views.
        dg_str_col_style2.MappingName = "pricing"
        dg_str_col_style2.HeaderText = "التكلفة"
        dg_str_col_style2.NullText = ""
        dg_str_col_style2.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style2)
        'column 4
        Dim dg_str_col_style3 As New DataGridTextBoxColumn
        ' The "sumprice" column is labelled the same total in every price layout, whichever price
        ' header sits beside it.
        dg_str_col_style3.MappingName = "sumprice"
        dg_str_col_style3.HeaderText = "الاجمالي"
        dg_str_col_style3.NullText = ""
        dg_str_col_style3.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style3)
        'column 5
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        ' Single warehouse column, headed with fixed text. The place layouts instead head their
        ' place columns with text read from ListBox10.
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = "المستودع"
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 140
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)


        ' Adding the finished style after DataSource is set makes the grid switch to this layout
        ' for the bound table. Nothing in the style is changed after this point.
        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Same five columns and widths as DisplayResults. Only the "pricing" header changes, here to
    ''' "الجملة" (wholesale).
    ''' </summary>
    Private Sub DisplayResults1()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)

        'column 3
        Dim dg_str_col_style2 As New DataGridTextBoxColumn
        dg_str_col_style2.MappingName = "pricing"
        ' This header is the one value that separates this layout from the other price views.
        dg_str_col_style2.HeaderText = "الجملة"
        dg_str_col_style2.NullText = ""
        dg_str_col_style2.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style2)
        'column 4
        Dim dg_str_col_style3 As New DataGridTextBoxColumn
        dg_str_col_style3.MappingName = "sumprice"
        dg_str_col_style3.HeaderText = "الاجمالي"
        dg_str_col_style3.NullText = ""
        dg_str_col_style3.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style3)
        'column 5
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = "المستودع"
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 140
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Same layout as DisplayResults with the "pricing" column headed "1/2 جملة" (half wholesale).
    ''' </summary>
    Private Sub DisplayResults2()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)

        'column 3
        Dim dg_str_col_style2 As New DataGridTextBoxColumn
        dg_str_col_style2.MappingName = "pricing"
        ' The header mixes digits and Arabic text. How it reads depends on the grid's
        ' right-to-left settings, which this method does not set.
        dg_str_col_style2.HeaderText = "1/2 جملة"
        dg_str_col_style2.NullText = ""
        dg_str_col_style2.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style2)
        'column 4
        Dim dg_str_col_style3 As New DataGridTextBoxColumn
        dg_str_col_style3.MappingName = "sumprice"
        dg_str_col_style3.HeaderText = "الاجمالي"
        dg_str_col_style3.NullText = ""
        dg_str_col_style3.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style3)
        'column 5
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = "المستودع"
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 140
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Same layout as DisplayResults with the "pricing" column headed "الموزع" (distributor).
    ''' </summary>
    Private Sub DisplayResults3()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)

        'column 3
        Dim dg_str_col_style2 As New DataGridTextBoxColumn
        dg_str_col_style2.MappingName = "pricing"
        ' Only this header differs from the other price layouts. The bound field is still
        ' "pricing", so the data must already carry the distributor price.
        dg_str_col_style2.HeaderText = "الموزع"
        dg_str_col_style2.NullText = ""
        dg_str_col_style2.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style2)
        'column 4
        Dim dg_str_col_style3 As New DataGridTextBoxColumn
        dg_str_col_style3.MappingName = "sumprice"
        dg_str_col_style3.HeaderText = "الاجمالي"
        dg_str_col_style3.NullText = ""
        dg_str_col_style3.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style3)
        'column 5
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = "المستودع"
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 140
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Same layout as DisplayResults with the "pricing" column headed "التصدير" (export).
    ''' </summary>
    Private Sub DisplayResults4()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)

        'column 3
        Dim dg_str_col_style2 As New DataGridTextBoxColumn
        dg_str_col_style2.MappingName = "pricing"
        ' Relabels the shared "pricing" field. The method does not pick or compute the price
        ' itself.
        dg_str_col_style2.HeaderText = "التصدير"
        dg_str_col_style2.NullText = ""
        dg_str_col_style2.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style2)
        'column 4
        Dim dg_str_col_style3 As New DataGridTextBoxColumn
        dg_str_col_style3.MappingName = "sumprice"
        dg_str_col_style3.HeaderText = "الاجمالي"
        dg_str_col_style3.NullText = ""
        dg_str_col_style3.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style3)
        'column 5
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = "المستودع"
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 140
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Same layout as DisplayResults with the "pricing" column headed "المفرق" (retail).
    ''' </summary>
    Private Sub DisplayResults5()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)

        'column 3
        Dim dg_str_col_style2 As New DataGridTextBoxColumn
        dg_str_col_style2.MappingName = "pricing"
        ' The header is the only difference from the other price views. Widths and the other four
        ' columns are unchanged.
        dg_str_col_style2.HeaderText = "المفرق"
        dg_str_col_style2.NullText = ""
        dg_str_col_style2.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style2)
        'column 4
        Dim dg_str_col_style3 As New DataGridTextBoxColumn
        dg_str_col_style3.MappingName = "sumprice"
        dg_str_col_style3.HeaderText = "الاجمالي"
        dg_str_col_style3.NullText = ""
        dg_str_col_style3.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style3)
        'column 5
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = "المستودع"
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 140
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Same layout as DisplayResults with the "pricing" column headed "المستهلك" (consumer).
    ''' </summary>
    Private Sub DisplayResults6()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)

        'column 3
        Dim dg_str_col_style2 As New DataGridTextBoxColumn
        dg_str_col_style2.MappingName = "pricing"
        ' Last of the seven price headers. A new price view would repeat this method with only
        ' this string changed.
        dg_str_col_style2.HeaderText = "المستهلك"
        dg_str_col_style2.NullText = ""
        dg_str_col_style2.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style2)
        'column 4
        Dim dg_str_col_style3 As New DataGridTextBoxColumn
        dg_str_col_style3.MappingName = "sumprice"
        dg_str_col_style3.HeaderText = "الاجمالي"
        dg_str_col_style3.NullText = ""
        dg_str_col_style3.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style3)
        'column 5
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = "المستودع"
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 140
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Shows quantity and unit plus a single place column, with no price or total columns. It needs
    ''' ListBox10 to hold at least one item.
    ''' </summary>
    Private Sub DisplayResults7()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        ' Widths here grow so the three columns still fill about the same space as the price
        ' layouts: 250+245+245 = 740.
        dg_int_col_style.Width = 250
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 245
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)
        'column 3
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        ' The header comes from the first ListBox10 entry instead of fixed text, so the grid's
        ' label follows whatever the list holds at call time. An empty list throws here, after
        ' TableStyles has already been cleared and the grid rebound, so the grid is left without
        ' this layout.
        dg_str_col_style6.HeaderText = ListBox10.Items.Item(0)
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 245
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Two-place layout: quantity, unit, "place" and "place1". It needs at least two ListBox10
    ''' items, and widths total 220+220+150+150 = 740.
    ''' </summary>
    Private Sub DisplayResults71()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 220
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 220
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)
        'column 3
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        ' Item 0 labels "place". The position in ListBox10 must line up with the field suffix, or
        ' headers land on the wrong columns.
        dg_str_col_style6.HeaderText = ListBox10.Items.Item(0)
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 150
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)

        'column 4
        Dim dg_str_col_style7 As New DataGridTextBoxColumn
        dg_str_col_style7.MappingName = "place1"
        ' Item 1 labels "place1". A list with only one entry throws here, leaving the grid already
        ' rebound but without a table style.
        dg_str_col_style7.HeaderText = ListBox10.Items.Item(1)
        dg_str_col_style7.NullText = ""
        dg_str_col_style7.Width = 150
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style7)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Three-place layout adding "place2". It needs at least three ListBox10 items. Widths total
    ''' 200+200+110×3 = 730, ten pixels narrower than the others.
    ''' </summary>
    Private Sub DisplayResults72()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 200
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)
        'column 3
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = ListBox10.Items.Item(0)
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 110
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)

        'column 4
        Dim dg_str_col_style7 As New DataGridTextBoxColumn
        dg_str_col_style7.MappingName = "place1"
        dg_str_col_style7.HeaderText = ListBox10.Items.Item(1)
        dg_str_col_style7.NullText = ""
        dg_str_col_style7.Width = 110
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style7)

        'column 5
        Dim dg_str_col_style8 As New DataGridTextBoxColumn
        dg_str_col_style8.MappingName = "place2"
        ' Item 2 labels "place2". Each extra place column in these layouts reads the next list
        ' index in the same way.
        dg_str_col_style8.HeaderText = ListBox10.Items.Item(2)
        dg_str_col_style8.NullText = ""
        dg_str_col_style8.Width = 110
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style8)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Four-place layout adding "place3". It needs at least four ListBox10 items. All six columns
    ''' are 120 wide, a total of 720.
    ''' </summary>
    Private Sub DisplayResults73()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 120
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 120
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)
        'column 3
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = ListBox10.Items.Item(0)
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 120
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)

        'column 4
        Dim dg_str_col_style7 As New DataGridTextBoxColumn
        dg_str_col_style7.MappingName = "place1"
        dg_str_col_style7.HeaderText = ListBox10.Items.Item(1)
        dg_str_col_style7.NullText = ""
        dg_str_col_style7.Width = 120
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style7)

        'column 5
        Dim dg_str_col_style8 As New DataGridTextBoxColumn
        dg_str_col_style8.MappingName = "place2"
        dg_str_col_style8.HeaderText = ListBox10.Items.Item(2)
        dg_str_col_style8.NullText = ""
        dg_str_col_style8.Width = 120
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style8)

        'column 6
        Dim dg_str_col_style9 As New DataGridTextBoxColumn
        dg_str_col_style9.MappingName = "place3"
        ' Item 3 labels "place3". Fewer than four list entries throws at this line.
        dg_str_col_style9.HeaderText = ListBox10.Items.Item(3)
        dg_str_col_style9.NullText = ""
        dg_str_col_style9.Width = 120
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style9)


        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
    ''' <summary>
    ''' Five-place layout, the widest: "place" to "place4". It needs at least five ListBox10 items.
    ''' Quantity and unit keep 120 each while the places shrink to 100, giving 120+120+100×5 = 740.
    ''' </summary>
    Private Sub DisplayResults74()
        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim dg_tab_style As New DataGridTableStyle
        dg_tab_style.MappingName = data_set.Tables(0).TableName
        dg_tab_style.BackColor = Color.White
        dg_tab_style.AlternatingBackColor = Color.Lavender
        dg_tab_style.ForeColor = Color.Black
        dg_tab_style.GridLineColor = Color.OldLace
        dg_tab_style.GridLineStyle = DataGridLineStyle.Solid
        dg_tab_style.HeaderBackColor = Color.Lavender
        dg_tab_style.HeaderForeColor = Color.Black
        dg_tab_style.AllowSorting = True
        dg_tab_style.RowHeaderWidth = 15

        'column 1
        Dim dg_int_col_style As New DataGridTextBoxColumn
        dg_int_col_style.MappingName = "amo"
        dg_int_col_style.HeaderText = "الكمية"
        dg_int_col_style.NullText = ""
        dg_int_col_style.Width = 120
        dg_tab_style.GridColumnStyles.Add(dg_int_col_style)
        'column 2
        Dim dg_str_col_style As New DataGridTextBoxColumn
        dg_str_col_style.MappingName = "unite"
        dg_str_col_style.HeaderText = "الوحدة"
        dg_str_col_style.NullText = ""
        dg_str_col_style.Width = 120
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style)
        'column 3
        Dim dg_str_col_style6 As New DataGridTextBoxColumn
        dg_str_col_style6.MappingName = "place"
        dg_str_col_style6.HeaderText = ListBox10.Items.Item(0)
        dg_str_col_style6.NullText = ""
        dg_str_col_style6.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style6)

        'column 4
        Dim dg_str_col_style7 As New DataGridTextBoxColumn
        dg_str_col_style7.MappingName = "place1"
        dg_str_col_style7.HeaderText = ListBox10.Items.Item(1)
        dg_str_col_style7.NullText = ""
        dg_str_col_style7.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style7)

        'column 5
        Dim dg_str_col_style8 As New DataGridTextBoxColumn
        dg_str_col_style8.MappingName = "place2"
        dg_str_col_style8.HeaderText = ListBox10.Items.Item(2)
        dg_str_col_style8.NullText = ""
        dg_str_col_style8.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style8)

        'column 6
        Dim dg_str_col_style9 As New DataGridTextBoxColumn
        dg_str_col_style9.MappingName = "place3"
        dg_str_col_style9.HeaderText = ListBox10.Items.Item(3)
        dg_str_col_style9.NullText = ""
        dg_str_col_style9.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style9)

        'column 7
        Dim dg_str_col_style10 As New DataGridTextBoxColumn
        dg_str_col_style10.MappingName = "place4"
        ' Item 4 labels "place4", the highest index read anywhere. A list must hold five entries
        ' for this method to finish.
        dg_str_col_style10.HeaderText = ListBox10.Items.Item(4)
        dg_str_col_style10.NullText = ""
        dg_str_col_style10.Width = 100
        dg_tab_style.GridColumnStyles.Add(dg_str_col_style10)


        ' Seven data columns end up in one style here. A table lacking any of the mapped place
        ' fields would need its own layout, since the style assumes all five exist.
        DataGrid1.TableStyles.Add(dg_tab_style)
    End Sub
End Class
