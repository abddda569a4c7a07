' Seven procedures on the form each rebuild how DataGrid1 shows the first table of data_set. Each
' one clears the existing table styles, binds the grid to that table, and then attaches one new
' DataGridTableStyle whose column styles decide which table columns appear, in what order, and
' with what header and width. They share data_set, DataGrid1, ListBox10 and the field price_kind,
' and none of them fills data_set, so the caller must load the table before calling one. Every
' layout has nine columns: the first starts with "numb" and "name" and has three place columns,
' while the other six start with "material", have four place columns, and differ only in the
' pricing header.
Imports System.Data.OleDb
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

#Region "المواد المصروفة"
    ''' <summary>
    ''' Builds the first layout: item code "numb", the wide "name" column, quantity, unit, pricing,
    ''' total and three place columns. The widths add up to 120+332+90+75+100+115+90+90+90 = 1102
    ''' pixels. Whichever of these procedures ran last decides what the grid shows.
    ''' </summary>
    Private Sub DisplayResults19703()

        ' Clear the DataGrid control.
        Me.DataGrid1.TableStyles.Clear()

        ' Bind the DataGrid control to the DataSet.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle object.
        Dim TableStyle As New DataGridTableStyle()
        ' The MappingName must equal the bound table's TableName, or the grid will not match this
        ' style to the table and falls back to its default layout, which shows every column.
        ' Copying the name from the table itself keeps the two matched whatever the table is
        ' called.
        TableStyle.MappingName = data_set.Tables(0).TableName
        TableStyle.BackColor = Color.White
        ' Rows alternate between white and lavender, and the header also uses lavender, so the
        ' header and every second row share one color.
        TableStyle.AlternatingBackColor = Color.Lavender
        TableStyle.ForeColor = Color.Black
        TableStyle.GridLineColor = Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.Lavender
        TableStyle.HeaderForeColor = Color.Black
        ' AllowSorting lets a click on a column header sort the displayed rows by that column, and
        ' the row header width keeps the row selector strip narrow.
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        ' Create a new DataGridTextBoxColumn object.
        Dim cs1 As New DataGridTextBoxColumn()
        ' Acces related columns in DataGridTextBoxColumn properties.
        cs1.MappingName = "numb"
        cs1.HeaderText = "رمز المادة"
        ' With NullText set, cells whose value is DBNull show this text instead of the grid's
        ' default null marker; every column in these procedures sets it the same way.
        cs1.NullText = ""
        cs1.Width = 120

        ' Use TableStyle to hold the GridColumnStyles and set the 
        ' DataGridTextBoxColumn as an element.
        TableStyle.GridColumnStyles.Add(cs1)

        Dim cs2 As New DataGridTextBoxColumn()
        cs2.MappingName = "name"
        cs2.HeaderText = "اسم المادة"
        cs2.NullText = ""
        ' At 332 pixels, the name column takes the largest share of this layout's 1102-pixel
        ' total.
        cs2.Width = 332

        TableStyle.GridColumnStyles.Add(cs2)

        Dim cs3 As New DataGridTextBoxColumn()
        cs3.MappingName = "amo"
        ' In this layout the "amo" column is headed as the current quantity, while the other six
        ' layouts give the same column a plain quantity header.
        cs3.HeaderText = "الكمية الحالية"
        cs3.NullText = ""
        cs3.Width = 90

        TableStyle.GridColumnStyles.Add(cs3)

        Dim cs4 As New DataGridTextBoxColumn()
        cs4.MappingName = "unite"
        cs4.HeaderText = "الوحدة"
        cs4.NullText = ""
        cs4.Width = 75

        TableStyle.GridColumnStyles.Add(cs4)

        Dim cs5 As New DataGridTextBoxColumn()
        cs5.MappingName = "pricing"
        ' The pricing header is not fixed here. It is read from the form field price_kind at call
        ' time, so the caller must set price_kind first. The other six procedures use a fixed
        ' literal for this header instead.
        cs5.HeaderText = price_kind
        cs5.NullText = ""
        cs5.Width = 100

        TableStyle.GridColumnStyles.Add(cs5)

        Dim cs6 As New DataGridTextBoxColumn()
        cs6.MappingName = "sumprice"
        cs6.HeaderText = "الإجمالي"
        cs6.NullText = ""
        cs6.Width = 115

        TableStyle.GridColumnStyles.Add(cs6)

        Dim cs7 As New DataGridTextBoxColumn()
        cs7.MappingName = "place"
        ' The place headers come from ListBox10 by position: Items(0) heads "place", Items(1)
        ' heads "place1" and Items(2) heads "place2". If ListBox10 holds fewer than three items,
        ' the index throws before the style is added, and the grid stays bound with its default
        ' layout because the styles were already cleared.
        cs7.HeaderText = ListBox10.Items(0)
        cs7.NullText = ""
        cs7.Width = 90

        TableStyle.GridColumnStyles.Add(cs7)

        Dim cs8 As New DataGridTextBoxColumn()
        cs8.MappingName = "place1"
        cs8.HeaderText = ListBox10.Items(1)
        cs8.NullText = ""
        cs8.Width = 90

        TableStyle.GridColumnStyles.Add(cs8)

        Dim cs9 As New DataGridTextBoxColumn()
        cs9.MappingName = "place2"
        cs9.HeaderText = ListBox10.Items(2)
        cs9.NullText = ""
        cs9.Width = 90

        ' This layout maps only three place columns, so a "place3" column in the table, if
        ' present, is not shown. A table style with column styles displays only the columns it
        ' maps.
        TableStyle.GridColumnStyles.Add(cs9)

        ' Use TableStyle object to set the DataGrid control's TableStyle property.
        Me.DataGrid1.TableStyles.Add(TableStyle)

    End Sub
#End Region
#Region "المواد الواردة؛ الرصيد الافتتاحي، ومناقلات واردة"
    ''' <summary>
    ''' Builds a nine-column layout with "material" at 180 pixels and each of the other eight
    ''' columns at 75, for 780 pixels in all. The pricing column gets a fixed header instead of
    ''' price_kind.
    ''' </summary>
    Private Sub DisplayResults19731()

        ' Clear the DataGrid control.
        Me.DataGrid1.TableStyles.Clear()

        ' Bind the DataGrid control to the DataSet.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle object.
        Dim TableStyle As New DataGridTableStyle()
        ' The TableStyles.Clear at the top matters. The grid's style collection rejects a second
        ' style with the same MappingName, so a repeat call, or a call after another of these
        ' procedures on the same table, would throw when the new style is added.
        TableStyle.MappingName = data_set.Tables(0).TableName
        TableStyle.BackColor = Color.White
        TableStyle.AlternatingBackColor = Color.Lavender
        TableStyle.ForeColor = Color.Black
        TableStyle.GridLineColor = Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.Lavender
        TableStyle.HeaderForeColor = Color.Black
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        ' Create a new DataGridTextBoxColumn object.
        Dim cs2 As New DataGridTextBoxColumn()
        ' Acces related columns in DataGridTextBoxColumn properties.
        cs2.MappingName = "material"
        ' The first column maps "material", not the "numb" and "name" pair of the first layout, so
        ' the table loaded for this report needs a "material" column for the item name to appear.
        cs2.HeaderText = "اسم المادة"
        cs2.NullText = ""
        cs2.Width = 180

        ' Use TableStyle to hold the GridColumnStyles and set the 
        ' DataGridTextBoxColumn as an element.
        TableStyle.GridColumnStyles.Add(cs2)

        Dim cs3 As New DataGridTextBoxColumn()
        cs3.MappingName = "amo"
        cs3.HeaderText = "الكمية"
        cs3.NullText = ""
        cs3.Width = 75

        TableStyle.GridColumnStyles.Add(cs3)

        Dim cs4 As New DataGridTextBoxColumn()
        cs4.MappingName = "unite"
        cs4.HeaderText = "الوحدة"
        cs4.NullText = ""
        cs4.Width = 75

        TableStyle.GridColumnStyles.Add(cs4)

        Dim cs5 As New DataGridTextBoxColumn()
        cs5.MappingName = "pricing"
        ' Only the header literal of this pricing column changes between this procedure and the
        ' five after it. The values still come from the table's "pricing" column whatever the
        ' header says.
        cs5.HeaderText = "التكلفة"
        cs5.NullText = ""
        cs5.Width = 75

        TableStyle.GridColumnStyles.Add(cs5)

        Dim cs6 As New DataGridTextBoxColumn()
        cs6.MappingName = "sumprice"
        cs6.HeaderText = "الإجمالي"
        cs6.NullText = ""
        cs6.Width = 75

        TableStyle.GridColumnStyles.Add(cs6)

        Dim cs7 As New DataGridTextBoxColumn()
        cs7.MappingName = "place"
        ' The headers again come from ListBox10 by position, so reordering or renaming its items
        ' relabels these columns without changing which table column each one maps.
        cs7.HeaderText = ListBox10.Items(0)
        cs7.NullText = ""
        cs7.Width = 75

        TableStyle.GridColumnStyles.Add(cs7)

        Dim cs8 As New DataGridTextBoxColumn()
        cs8.MappingName = "place1"
        cs8.HeaderText = ListBox10.Items(1)
        cs8.NullText = ""
        cs8.Width = 75

        TableStyle.GridColumnStyles.Add(cs8)

        Dim cs9 As New DataGridTextBoxColumn()
        cs9.MappingName = "place2"
        cs9.HeaderText = ListBox10.Items(2)
        cs9.NullText = ""
        cs9.Width = 75

        TableStyle.GridColumnStyles.Add(cs9)
        ' The fourth place column needs ListBox10 to hold at least four items. With only three
        ' items, Items(3) throws before the style is added, although the first layout would still
        ' work with that list.
        Dim cs10 As New DataGridTextBoxColumn()
        cs10.MappingName = "place3"
        cs10.HeaderText = ListBox10.Items(3)
        cs10.NullText = ""
        cs10.Width = 75

        ' Column order on screen follows the order of the Add calls: material, amo, unite,
        ' pricing, sumprice, then place through place3.
        TableStyle.GridColumnStyles.Add(cs10)

        ' Use TableStyle object to set the DataGrid control's TableStyle property.
        Me.DataGrid1.TableStyles.Add(TableStyle)
    End Sub
#End Region
#Region "مبيعات على صعيد المؤسسة، عمليات تصليح، منصرف داخلي للاستهلاك الذاتي، تعبئة"
    ''' <summary>
    ''' Same nine-column, 780-pixel layout as the procedure above. Only the pricing header differs,
    ''' so any change to a shared column has to be repeated in every procedure.
    ''' </summary>
    Private Sub DisplayResults19832()

        ' Clear the DataGrid control.
        Me.DataGrid1.TableStyles.Clear()

        ' Bind the DataGrid control to the DataSet.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle object.
        Dim TableStyle As New DataGridTableStyle()
        TableStyle.MappingName = data_set.Tables(0).TableName
        TableStyle.BackColor = Color.White
        TableStyle.AlternatingBackColor = Color.Lavender
        TableStyle.ForeColor = Color.Black
        TableStyle.GridLineColor = Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.Lavender
        TableStyle.HeaderForeColor = Color.Black
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        ' Create a new DataGridTextBoxColumn object.
        Dim cs2 As New DataGridTextBoxColumn()
        ' Acces related columns in DataGridTextBoxColumn properties.
        cs2.MappingName = "material"
        cs2.HeaderText = "اسم المادة"
        cs2.NullText = ""
        cs2.Width = 180

        ' Use TableStyle to hold the GridColumnStyles and set the 
        ' DataGridTextBoxColumn as an element.
        TableStyle.GridColumnStyles.Add(cs2)

        Dim cs3 As New DataGridTextBoxColumn()
        cs3.MappingName = "amo"
        cs3.HeaderText = "الكمية"
        cs3.NullText = ""
        cs3.Width = 75

        TableStyle.GridColumnStyles.Add(cs3)

        Dim cs4 As New DataGridTextBoxColumn()
        cs4.MappingName = "unite"
        cs4.HeaderText = "الوحدة"
        cs4.NullText = ""
        cs4.Width = 75

        TableStyle.GridColumnStyles.Add(cs4)

        Dim cs5 As New DataGridTextBoxColumn()
        cs5.MappingName = "pricing"
        ' This header literal is the only difference from the previous layout; the mapping, width
        ' and position of the pricing column are unchanged.
        cs5.HeaderText = "جملة"
        cs5.NullText = ""
        cs5.Width = 75

        TableStyle.GridColumnStyles.Add(cs5)

        Dim cs6 As New DataGridTextBoxColumn()
        cs6.MappingName = "sumprice"
        cs6.HeaderText = "الإجمالي"
        cs6.NullText = ""
        cs6.Width = 75

        TableStyle.GridColumnStyles.Add(cs6)

        Dim cs7 As New DataGridTextBoxColumn()
        cs7.MappingName = "place"
        cs7.HeaderText = ListBox10.Items(0)
        cs7.NullText = ""
        cs7.Width = 75

        TableStyle.GridColumnStyles.Add(cs7)

        Dim cs8 As New DataGridTextBoxColumn()
        cs8.MappingName = "place1"
        cs8.HeaderText = ListBox10.Items(1)
        cs8.NullText = ""
        cs8.Width = 75

        TableStyle.GridColumnStyles.Add(cs8)

        Dim cs9 As New DataGridTextBoxColumn()
        cs9.MappingName = "place2"
        cs9.HeaderText = ListBox10.Items(2)
        cs9.NullText = ""
        cs9.Width = 75

        TableStyle.GridColumnStyles.Add(cs9)
        ' Like the layout above, this one reads Items(3) from ListBox10, so it needs a list of at
        ' least four items.
        Dim cs10 As New DataGridTextBoxColumn()
        cs10.MappingName = "place3"
        cs10.HeaderText = ListBox10.Items(3)
        cs10.NullText = ""
        cs10.Width = 75

        TableStyle.GridColumnStyles.Add(cs10)

        ' Use TableStyle object to set the DataGrid control's TableStyle property.
        Me.DataGrid1.TableStyles.Add(TableStyle)
    End Sub
#End Region
#Region "وكلاء"

    ''' <summary>
    ''' Identical to the previous layout apart from the pricing header literal.
    ''' </summary>
    Private Sub DisplayResults19933()

        ' Clear the DataGrid control.
        Me.DataGrid1.TableStyles.Clear()

        ' Bind the DataGrid control to the DataSet.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle object.
        Dim TableStyle As New DataGridTableStyle()
        TableStyle.MappingName = data_set.Tables(0).TableName
        TableStyle.BackColor = Color.White
        TableStyle.AlternatingBackColor = Color.Lavender
        TableStyle.ForeColor = Color.Black
        TableStyle.GridLineColor = Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.Lavender
        TableStyle.HeaderForeColor = Color.Black
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        ' Create a new DataGridTextBoxColumn object.
        Dim cs2 As New DataGridTextBoxColumn()
        ' Acces related columns in DataGridTextBoxColumn properties.
        cs2.MappingName = "material"
        cs2.HeaderText = "اسم المادة"
        cs2.NullText = ""
        cs2.Width = 180

        ' Use TableStyle to hold the GridColumnStyles and set the 
        ' DataGridTextBoxColumn as an element.
        TableStyle.GridColumnStyles.Add(cs2)

        Dim cs3 As New DataGridTextBoxColumn()
        cs3.MappingName = "amo"
        cs3.HeaderText = "الكمية"
        cs3.NullText = ""
        cs3.Width = 75

        TableStyle.GridColumnStyles.Add(cs3)

        Dim cs4 As New DataGridTextBoxColumn()
        cs4.MappingName = "unite"
        cs4.HeaderText = "الوحدة"
        cs4.NullText = ""
        cs4.Width = 75

        TableStyle.GridColumnStyles.Add(cs4)

        Dim cs5 As New DataGridTextBoxColumn()
        cs5.MappingName = "pricing"
        ' The header is display text only. The slash in it does not affect the mapping to
        ' "pricing" or the values shown.
        cs5.HeaderText = "1/2جملة"
        cs5.NullText = ""
        cs5.Width = 75

        TableStyle.GridColumnStyles.Add(cs5)

        Dim cs6 As New DataGridTextBoxColumn()
        cs6.MappingName = "sumprice"
        cs6.HeaderText = "الإجمالي"
        cs6.NullText = ""
        cs6.Width = 75

        TableStyle.GridColumnStyles.Add(cs6)

        Dim cs7 As New DataGridTextBoxColumn()
        cs7.MappingName = "place"
        cs7.HeaderText = ListBox10.Items(0)
        cs7.NullText = ""
        cs7.Width = 75

        TableStyle.GridColumnStyles.Add(cs7)

        Dim cs8 As New DataGridTextBoxColumn()
        cs8.MappingName = "place1"
        cs8.HeaderText = ListBox10.Items(1)
        cs8.NullText = ""
        cs8.Width = 75

        TableStyle.GridColumnStyles.Add(cs8)

        Dim cs9 As New DataGridTextBoxColumn()
        cs9.MappingName = "place2"
        cs9.HeaderText = ListBox10.Items(2)
        cs9.NullText = ""
        cs9.Width = 75

        TableStyle.GridColumnStyles.Add(cs9)
        ' The fourth place column again depends on ListBox10 having a fourth item.
        Dim cs10 As New DataGridTextBoxColumn()
        cs10.MappingName = "place3"
        cs10.HeaderText = ListBox10.Items(3)
        cs10.NullText = ""
        cs10.Width = 75

        TableStyle.GridColumnStyles.Add(cs10)

        ' Use TableStyle object to set the DataGrid control's TableStyle property.
        Me.DataGrid1.TableStyles.Add(TableStyle)
    End Sub
#End Region

    ''' <summary>
    ''' Same nine-column layout, again 180 pixels for "material" and 75 for each other column, with
    ''' its own fixed pricing header.
    ''' </summary>
    Private Sub DisplayResults20034()

        ' Clear the DataGrid control.
        Me.DataGrid1.TableStyles.Clear()

        ' Bind the DataGrid control to the DataSet.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle object.
        Dim TableStyle As New DataGridTableStyle()
        TableStyle.MappingName = data_set.Tables(0).TableName
        TableStyle.BackColor = Color.White
        TableStyle.AlternatingBackColor = Color.Lavender
        TableStyle.ForeColor = Color.Black
        TableStyle.GridLineColor = Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.Lavender
        TableStyle.HeaderForeColor = Color.Black
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        ' Create a new DataGridTextBoxColumn object.
        Dim cs2 As New DataGridTextBoxColumn()
        ' Acces related columns in DataGridTextBoxColumn properties.
        cs2.MappingName = "material"
        cs2.HeaderText = "اسم المادة"
        cs2.NullText = ""
        cs2.Width = 180

        ' Use TableStyle to hold the GridColumnStyles and set the 
        ' DataGridTextBoxColumn as an element.
        TableStyle.GridColumnStyles.Add(cs2)

        Dim cs3 As New DataGridTextBoxColumn()
        cs3.MappingName = "amo"
        cs3.HeaderText = "الكمية"
        cs3.NullText = ""
        cs3.Width = 75

        TableStyle.GridColumnStyles.Add(cs3)

        Dim cs4 As New DataGridTextBoxColumn()
        cs4.MappingName = "unite"
        cs4.HeaderText = "الوحدة"
        cs4.NullText = ""
        cs4.Width = 75

        TableStyle.GridColumnStyles.Add(cs4)

        Dim cs5 As New DataGridTextBoxColumn()
        cs5.MappingName = "pricing"
        ' Only this header literal sets this layout apart from the three before it.
        cs5.HeaderText = "موزع"
        cs5.NullText = ""
        cs5.Width = 75

        TableStyle.GridColumnStyles.Add(cs5)

        Dim cs6 As New DataGridTextBoxColumn()
        cs6.MappingName = "sumprice"
        cs6.HeaderText = "الإجمالي"
        cs6.NullText = ""
        cs6.Width = 75

        TableStyle.GridColumnStyles.Add(cs6)

        Dim cs7 As New DataGridTextBoxColumn()
        cs7.MappingName = "place"
        cs7.HeaderText = ListBox10.Items(0)
        cs7.NullText = ""
        cs7.Width = 75

        TableStyle.GridColumnStyles.Add(cs7)

        Dim cs8 As New DataGridTextBoxColumn()
        cs8.MappingName = "place1"
        cs8.HeaderText = ListBox10.Items(1)
        cs8.NullText = ""
        cs8.Width = 75

        TableStyle.GridColumnStyles.Add(cs8)

        Dim cs9 As New DataGridTextBoxColumn()
        cs9.MappingName = "place2"
        cs9.HeaderText = ListBox10.Items(2)
        cs9.NullText = ""
        cs9.Width = 75

        TableStyle.GridColumnStyles.Add(cs9)
        Dim cs10 As New DataGridTextBoxColumn()
        cs10.MappingName = "place3"
        cs10.HeaderText = ListBox10.Items(3)
        cs10.NullText = ""
        cs10.Width = 75

        TableStyle.GridColumnStyles.Add(cs10)

        ' Use TableStyle object to set the DataGrid control's TableStyle property.
        Me.DataGrid1.TableStyles.Add(TableStyle)
    End Sub
    ''' <summary>
    ''' Same nine-column layout again, differing only in the pricing header. As in every procedure
    ''' here, the table style is rebuilt from scratch rather than reused between calls.
    ''' </summary>
    Private Sub DisplayResults20135()

        ' Clear the DataGrid control.
        Me.DataGrid1.TableStyles.Clear()

        ' Bind the DataGrid control to the DataSet.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle object.
        Dim TableStyle As New DataGridTableStyle()
        TableStyle.MappingName = data_set.Tables(0).TableName
        TableStyle.BackColor = Color.White
        TableStyle.AlternatingBackColor = Color.Lavender
        TableStyle.ForeColor = Color.Black
        TableStyle.GridLineColor = Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.Lavender
        TableStyle.HeaderForeColor = Color.Black
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        ' Create a new DataGridTextBoxColumn object.
        Dim cs2 As New DataGridTextBoxColumn()
        ' Acces related columns in DataGridTextBoxColumn properties.
        cs2.MappingName = "material"
        cs2.HeaderText = "اسم المادة"
        cs2.NullText = ""
        cs2.Width = 180

        ' Use TableStyle to hold the GridColumnStyles and set the 
        ' DataGridTextBoxColumn as an element.
        TableStyle.GridColumnStyles.Add(cs2)

        Dim cs3 As New DataGridTextBoxColumn()
        cs3.MappingName = "amo"
        cs3.HeaderText = "الكمية"
        cs3.NullText = ""
        cs3.Width = 75

        TableStyle.GridColumnStyles.Add(cs3)

        Dim cs4 As New DataGridTextBoxColumn()
        cs4.MappingName = "unite"
        cs4.HeaderText = "الوحدة"
        cs4.NullText = ""
        cs4.Width = 75

        TableStyle.GridColumnStyles.Add(cs4)

        Dim cs5 As New DataGridTextBoxColumn()
        cs5.MappingName = "pricing"
        ' The header changes the label only. The numbers in this column still come from "pricing",
        ' whatever price that column holds in the loaded table.
        cs5.HeaderText = "تصدير"
        cs5.NullText = ""
        cs5.Width = 75

        TableStyle.GridColumnStyles.Add(cs5)

        Dim cs6 As New DataGridTextBoxColumn()
        cs6.MappingName = "sumprice"
        cs6.HeaderText = "الإجمالي"
        cs6.NullText = ""
        cs6.Width = 75

        TableStyle.GridColumnStyles.Add(cs6)

        Dim cs7 As New DataGridTextBoxColumn()
        cs7.MappingName = "place"
        cs7.HeaderText = ListBox10.Items(0)
        cs7.NullText = ""
        cs7.Width = 75

        TableStyle.GridColumnStyles.Add(cs7)

        Dim cs8 As New DataGridTextBoxColumn()
        cs8.MappingName = "place1"
        cs8.HeaderText = ListBox10.Items(1)
        cs8.NullText = ""
        cs8.Width = 75

        TableStyle.GridColumnStyles.Add(cs8)

        Dim cs9 As New DataGridTextBoxColumn()
        cs9.MappingName = "place2"
        cs9.HeaderText = ListBox10.Items(2)
        cs9.NullText = ""
        cs9.Width = 75

        TableStyle.GridColumnStyles.Add(cs9)
        Dim cs10 As New DataGridTextBoxColumn()
        cs10.MappingName = "place3"
        cs10.HeaderText = ListBox10.Items(3)
        cs10.NullText = ""
        cs10.Width = 75

        TableStyle.GridColumnStyles.Add(cs10)

        ' Use TableStyle object to set the DataGrid control's TableStyle property.
        Me.DataGrid1.TableStyles.Add(TableStyle)
    End Sub
    ''' <summary>
    ''' The last of the six "material" layouts, with its own pricing header and the same 780-pixel
    ''' width total.
    ''' </summary>
    Private Sub DisplayResults20236()

        ' Clear the DataGrid control.
        Me.DataGrid1.TableStyles.Clear()

        ' Bind the DataGrid control to the DataSet.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle object.
        Dim TableStyle As New DataGridTableStyle()
        TableStyle.MappingName = data_set.Tables(0).TableName
        TableStyle.BackColor = Color.White
        TableStyle.AlternatingBackColor = Color.Lavender
        TableStyle.ForeColor = Color.Black
        TableStyle.GridLineColor = Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.Lavender
        TableStyle.HeaderForeColor = Color.Black
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        ' Create a new DataGridTextBoxColumn object.
        Dim cs2 As New DataGridTextBoxColumn()
        ' Acces related columns in DataGridTextBoxColumn properties.
        cs2.MappingName = "material"
        cs2.HeaderText = "اسم المادة"
        cs2.NullText = ""
        cs2.Width = 180

        ' Use TableStyle to hold the GridColumnStyles and set the 
        ' DataGridTextBoxColumn as an element.
        TableStyle.GridColumnStyles.Add(cs2)

        Dim cs3 As New DataGridTextBoxColumn()
        cs3.MappingName = "amo"
        cs3.HeaderText = "الكمية"
        cs3.NullText = ""
        cs3.Width = 75

        TableStyle.GridColumnStyles.Add(cs3)

        Dim cs4 As New DataGridTextBoxColumn()
        cs4.MappingName = "unite"
        cs4.HeaderText = "الوحدة"
        cs4.NullText = ""
        cs4.Width = 75

        TableStyle.GridColumnStyles.Add(cs4)

        Dim cs5 As New DataGridTextBoxColumn()
        cs5.MappingName = "pricing"
        ' This header literal is the only thing that distinguishes this layout from the five
        ' before it.
        cs5.HeaderText = "مفرق"
        cs5.NullText = ""
        cs5.Width = 75

        TableStyle.GridColumnStyles.Add(cs5)

        Dim cs6 As New DataGridTextBoxColumn()
        cs6.MappingName = "sumprice"
        cs6.HeaderText = "الإجمالي"
        cs6.NullText = ""
        cs6.Width = 75

        TableStyle.GridColumnStyles.Add(cs6)

        Dim cs7 As New DataGridTextBoxColumn()
        cs7.MappingName = "place"
        cs7.HeaderText = ListBox10.Items(0)
        cs7.NullText = ""
        cs7.Width = 75

        TableStyle.GridColumnStyles.Add(cs7)

        Dim cs8 As New DataGridTextBoxColumn()
        cs8.MappingName = "place1"
        cs8.HeaderText = ListBox10.Items(1)
        cs8.NullText = ""
        cs8.Width = 75

        TableStyle.GridColumnStyles.Add(cs8)

        Dim cs9 As New DataGridTextBoxColumn()
        cs9.MappingName = "place2"
        cs9.HeaderText = ListBox10.Items(2)
        cs9.NullText = ""
        cs9.Width = 75

        TableStyle.GridColumnStyles.Add(cs9)
        ' The fourth place column is headed by ListBox10.Items(3), so this layout also fails on a
        ' list with fewer than four items.
        Dim cs10 As New DataGridTextBoxColumn()
        cs10.MappingName = "place3"
        cs10.HeaderText = ListBox10.Items(3)
        cs10.NullText = ""
        cs10.Width = 75

        ' The style takes effect only when it is added to TableStyles in the next step. Until
        ' then, the grid shows its default layout for the bound table.
        TableStyle.GridColumnStyles.Add(cs10)

        ' Use TableStyle object to set the DataGrid control's TableStyle property.
        Me.DataGrid1.TableStyles.Add(TableStyle)
    End Sub

End Class
