' Binds the first table of the form's data_set to DataGrid1 and gives the grid one table style
' chosen by whichever DisplayResults method the caller runs. Each method clears the grid's styles,
' sets the data source, builds a lavender-and-white style for that table, and adds text-box
' columns in a fixed order. The columns are material or item columns, then quantity, unit, one
' price column, a total, and four or five "place" columns. The place headers come from the first
' items of ListBox10, so that list must be filled before any of these methods is called. The
' variants differ in the leading columns, the pricing header text and the number of place columns.
Imports System.Data.SqlClient
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows material, quantity, unit, a "consumer" price, the total, and only four place columns
    ''' (place to place3). Its headers are ListBox10 items 0 to 3, so the list needs at least four
    ''' items or the indexing throws. Widths add up to 180 + 4×75 + 4×75 = 780 pixels, plus the
    ''' 15-pixel row header.
    ''' </summary>
    Private Sub DisplayResults20337()
        ' A grid's style collection rejects a second style with the same MappingName, and every
        ' variant maps to the same table name. Clearing first lets the methods be called in any
        ' order and repeated without that error.
        DataGrid1.TableStyles.Clear()
        'Fill the DataGrid with the first table.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Make a table style.
        Dim ts As New DataGridTableStyle
        ' The grid applies a table style only when its MappingName matches the bound list's name,
        ' which for a DataTable is its TableName. A different name here would leave the grid on
        ' its default layout.
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = Color.White
        ' Every other row is lavender over the white base, matching the lavender header background
        ' set below.
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ' Clicking a column header sorts the displayed rows by that column.
        ts.AllowSorting = True
        ' The row header is kept at a narrow 15 pixels so that most of the width goes to the data
        ' columns.
        ts.RowHeaderWidth = 15

        ' Add column style
        Dim cs As DataGridTextBoxColumn
        cs = New DataGridTextBoxColumn
        cs.MappingName = "material"
        cs.HeaderText = "اسم المادة"
        ' Without this, DBNull cells would show the grid's default "(null)" text. Every column
        ' here sets it to empty so that missing values show as blank cells.
        cs.NullText = ""
        ' The name column is 180 pixels wide, while every other column in this method is 75 pixels
        ' wide.
        cs.Width = 180
        ts.GridColumnStyles.Add(cs)

        cs = New DataGridTextBoxColumn
        cs.MappingName = "amo"
        cs.HeaderText = "الكمية"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "unite"
        cs.HeaderText = "الوحدة"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "pricing"
        cs.HeaderText = "المستهلك"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "sumprice"
        cs.HeaderText = "الإجمالي"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)

        cs = New DataGridTextBoxColumn
        cs.MappingName = "place"
        ' The header is the first item of ListBox10, converted to text. The next three place
        ' columns take items 1, 2 and 3 in turn, so the list's order sets the header for each
        ' place column.
        cs.HeaderText = ListBox10.Items(0)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "place1"
        cs.HeaderText = ListBox10.Items(1)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "place2"
        cs.HeaderText = ListBox10.Items(2)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "place3"
        cs.HeaderText = ListBox10.Items(3)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        ' The style is added only after all of its columns are in place, and it becomes the only
        ' style in the collection because of the Clear at the top.
        DataGrid1.TableStyles.Add(ts)
    End Sub
    ''' <summary>
    ''' Replaces the single material column with a code column (numb, 100 px) and a name column
    ''' (name, 250 px), labels pricing as "cost", and shows five place columns. The total width is
    ''' 100 + 250 + 4×75 + 5×75 = 1025 pixels. It needs at least five ListBox10 items.
    ''' </summary>
    Private Sub DisplayResults19741()
        ' Clears the styles so that the style added at the end does not clash with one left by an
        ' earlier call that used the same table name.
        DataGrid1.TableStyles.Clear()
        'Fill the DataGrid with the first table.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Make a table style.
        Dim ts As New DataGridTableStyle
        ' Matches the bound table's name so that this style, and not the default layout, governs
        ' the grid.
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = True
        ts.RowHeaderWidth = 15

        ' Add column style
        Dim cs As DataGridTextBoxColumn
        cs = New DataGridTextBoxColumn
        ' This variant expects the bound table to have numb and name columns, not the material
        ' column the other variants map.
        cs.MappingName = "numb"
        cs.HeaderText = "رمز المادة"
        cs.NullText = ""
        cs.Width = 100
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "name"
        cs.HeaderText = "اسم المادة"
        cs.NullText = ""
        ' This variant's widest column is the name column at 250 pixels, which leaves room for
        ' longer item names beside the code column.
        cs.Width = 250
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "amo"
        cs.HeaderText = "الكمية"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "unite"
        cs.HeaderText = "الوحدة"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "pricing"
        ' Only the header text changes here: the values still come from the same pricing column as
        ' in the other variants.
        cs.HeaderText = "التكلفة"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "sumprice"
        cs.HeaderText = "الإجمالي"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)

        cs = New DataGridTextBoxColumn
        cs.MappingName = "place"
        cs.HeaderText = ListBox10.Items(0)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "place1"
        cs.HeaderText = ListBox10.Items(1)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "place2"
        cs.HeaderText = ListBox10.Items(2)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "place3"
        cs.HeaderText = ListBox10.Items(3)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New DataGridTextBoxColumn
        cs.MappingName = "place4"
        ' A fifth place column appears in every variant except DisplayResults20337. It reads
        ' ListBox10 item 4, so a list with only four entries makes this line throw.
        cs.HeaderText = ListBox10.Items(4)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        ' The style's columns appear left to right in the order they were added above.
        DataGrid1.TableStyles.Add(ts)
    End Sub
    ''' <summary>
    ''' Uses the same material layout as DisplayResults20337 but adds a fifth place column, and
    ''' labels pricing "wholesale". The widths add up to 180 + 4×75 + 5×75 = 855 pixels. It needs
    ''' five ListBox10 items.
    ''' </summary>
    Private Sub DisplayResults19842()
        DataGrid1.TableStyles.Clear()
        'Fill the DataGrid with the first table.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Make a table style.
        Dim ts As New DataGridTableStyle
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = True
        ts.RowHeaderWidth = 15

        ' Add column style
        Dim cs As DataGridTextBoxColumn
        ' The fully qualified name creates the same DataGridTextBoxColumn type that the
        ' declaration above names without qualification.
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "material"
        cs.HeaderText = "اسم المادة"
        cs.NullText = ""
        cs.Width = 180
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "amo"
        cs.HeaderText = "الكمية"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "unite"
        cs.HeaderText = "الوحدة"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "pricing"
        ' The header reads "wholesale". The amounts shown still come from the bound pricing
        ' column, whatever the header says.
        cs.HeaderText = "جملة"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "sumprice"
        cs.HeaderText = "الإجمالي"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)

        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place"
        cs.HeaderText = ListBox10.Items(0)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place1"
        cs.HeaderText = ListBox10.Items(1)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place2"
        cs.HeaderText = ListBox10.Items(2)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place3"
        cs.HeaderText = ListBox10.Items(3)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place4"
        ' This reads the fifth ListBox10 item, so this method needs a five-item list.
        ' DisplayResults20337 needs only four.
        cs.HeaderText = ListBox10.Items(4)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        DataGrid1.TableStyles.Add(ts)
    End Sub
    ''' <summary>
    ''' Has the same columns, widths (855 pixels in total) and five place columns as
    ''' DisplayResults19842. Only the pricing header differs, reading "half wholesale".
    ''' </summary>
    Private Sub DisplayResults19943()
        DataGrid1.TableStyles.Clear()
        'Fill the DataGrid with the first table.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Make a table style.
        Dim ts As New DataGridTableStyle
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = True
        ts.RowHeaderWidth = 15

        ' Add column style
        Dim cs As DataGridTextBoxColumn
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "material"
        cs.HeaderText = "اسم المادة"
        cs.NullText = ""
        cs.Width = 180
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "amo"
        cs.HeaderText = "الكمية"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "unite"
        cs.HeaderText = "الوحدة"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "pricing"
        ' Only this header text changes: the column still maps to pricing, so the bound table
        ' decides which price it shows.
        cs.HeaderText = "1/2جملة"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "sumprice"
        cs.HeaderText = "الإجمالي"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)

        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place"
        cs.HeaderText = ListBox10.Items(0)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place1"
        cs.HeaderText = ListBox10.Items(1)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place2"
        cs.HeaderText = ListBox10.Items(2)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place3"
        cs.HeaderText = ListBox10.Items(3)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place4"
        cs.HeaderText = ListBox10.Items(4)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        DataGrid1.TableStyles.Add(ts)
    End Sub
    ''' <summary>
    ''' Has the same layout as DisplayResults19842 and DisplayResults19943, with five place columns
    ''' and 855 pixels of columns. The pricing header is "distributor".
    ''' </summary>
    Private Sub DisplayResults20044()
        DataGrid1.TableStyles.Clear()
        'Fill the DataGrid with the first table.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Make a table style.
        Dim ts As New DataGridTableStyle
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = True
        ts.RowHeaderWidth = 15

        ' Add column style
        Dim cs As DataGridTextBoxColumn
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "material"
        cs.HeaderText = "اسم المادة"
        cs.NullText = ""
        cs.Width = 180
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "amo"
        cs.HeaderText = "الكمية"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "unite"
        cs.HeaderText = "الوحدة"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "pricing"
        ' The only line that sets this variant apart from its sibling variants: the header text of
        ' the pricing column.
        cs.HeaderText = "موزع"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "sumprice"
        cs.HeaderText = "الإجمالي"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)

        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place"
        cs.HeaderText = ListBox10.Items(0)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place1"
        cs.HeaderText = ListBox10.Items(1)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place2"
        cs.HeaderText = ListBox10.Items(2)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place3"
        cs.HeaderText = ListBox10.Items(3)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place4"
        cs.HeaderText = ListBox10.Items(4)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        DataGrid1.TableStyles.Add(ts)
    End Sub
    ''' <summary>
    ''' The last of the five-place material layouts. It has the same columns and widths as the three
    ''' before it, and its pricing header reads "export".
    ''' </summary>
    Private Sub DisplayResults20145()
        DataGrid1.TableStyles.Clear()
        'Fill the DataGrid with the first table.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Make a table style.
        Dim ts As New DataGridTableStyle
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.OldLace
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.Lavender
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = True
        ts.RowHeaderWidth = 15

        ' Add column style
        Dim cs As DataGridTextBoxColumn
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "material"
        cs.HeaderText = "اسم المادة"
        cs.NullText = ""
        cs.Width = 180
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "amo"
        cs.HeaderText = "الكمية"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "unite"
        cs.HeaderText = "الوحدة"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "pricing"
        ' The header reads "export". As in every variant, the cell values still come from the
        ' pricing column of data_set's first table.
        cs.HeaderText = "تصدير"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "sumprice"
        cs.HeaderText = "الإجمالي"
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)

        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place"
        cs.HeaderText = ListBox10.Items(0)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place1"
        cs.HeaderText = ListBox10.Items(1)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place2"
        cs.HeaderText = ListBox10.Items(2)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place3"
        cs.HeaderText = ListBox10.Items(3)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        cs = New System.Windows.Forms.DataGridTextBoxColumn
        cs.MappingName = "place4"
        cs.HeaderText = ListBox10.Items(4)
        cs.NullText = ""
        cs.Width = 75
        ts.GridColumnStyles.Add(cs)
        ' Registers the finished style. Because its MappingName equals the bound table's name, the
        ' grid redraws with these ten columns in place of any earlier layout.
        DataGrid1.TableStyles.Add(ts)
    End Sub

End Class
