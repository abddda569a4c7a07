' Binds the first table of data_set to DataGrid1 and replaces the grid's table style with one of
' three fixed column layouts. Each layout shows four fixed columns ("numb", "name", "amo",
' "unite") followed by a run of location columns whose headers are read from ListBox10 by
' position: 17, 19 or 20 of them, depending on the method. Every method clears TableStyles, sets
' DataSource, builds a style whose MappingName equals the table's name, adds its column styles in
' display order, and installs that style as its last step. data_set and ListBox10 must both be
' filled before any of the three runs, and whichever method ran last decides what the grid shows.
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

#Region "1891"

    ' Display the data.
    Private Sub DisplayResults1891()
        ' Display the data in the DataGrid.
        DataGrid1.TableStyles.Clear()
        ' This layout shows 17 location columns, so ListBox10 needs at least 17 items (indices 0
        ' to 16), or reading a header throws ArgumentOutOfRangeException. TableStyles is cleared
        ' just above because it rejects a second style with the same MappingName, so a repeat call
        ' without the clear would throw.
        DataGrid1.DataSource = data_set.Tables(0)
        ' A new table style is built on each call and reaches the grid only at the final
        ' TableStyles.Add. If anything before that throws, such as a ListBox10 read past its last
        ' item, TableStyles stays empty after the clear. The grid then shows the freshly bound
        ' table with a default column for every table column.
        Dim grid_table_style As New DataGridTableStyle
        ' The style takes effect only while this equals the bound table's TableName; under any
        ' other name the grid falls back to every column with default headers.
        grid_table_style.MappingName = _
            data_set.Tables(0).TableName
        ' The colors, widths and sort setting in this method are repeated word for word in the two
        ' layouts below, with no shared constants, so a visual change has to be made in all three
        ' methods to keep them alike.
        grid_table_style.BackColor = Color.White
        ' Every second row is drawn lavender over the white base, which matches the header row
        ' color set below.
        grid_table_style.AlternatingBackColor = Color.Lavender
        grid_table_style.ForeColor = Color.Black
        grid_table_style.GridLineColor = Color.OldLace
        grid_table_style.GridLineStyle = DataGridLineStyle.Solid
        grid_table_style.HeaderBackColor = Color.Lavender
        grid_table_style.HeaderForeColor = Color.Black
        ' Header clicks sort the displayed view; the row order inside data_set.Tables(0) stays as
        ' loaded.
        grid_table_style.AllowSorting = True
        ' The row header strip is counted in the row-width sums given with the location columns;
        ' changing this width shifts the start of every column by the same amount.
        grid_table_style.RowHeaderWidth = 15

        ' Once this style is active, the grid shows only the columns styled here, in the order
        ' they are added, not the table's column order. Any table column without a style, such as
        ' one named "place16", stays hidden.
        Dim mapped_date_style As New DataGridTextBoxColumn
        ' Each column style's MappingName has to name a column of data_set.Tables(0). HeaderText
        ' is for display only and can change freely, but renaming a table column means changing
        ' the matching MappingName string in all three layouts.
        mapped_date_style.MappingName = "numb"
        ' The four fixed columns carry literal header text; only the location columns take their
        ' headers from ListBox10 at call time.
        mapped_date_style.HeaderText = "رمز المادة"
        ' Empty NullText shows DBNull cells as blank instead of the grid's default "(null)" text.
        mapped_date_style.NullText = ""
        ' Widths are fixed pixel values. A user can drag a column wider, but the next call to any
        ' layout method builds fresh column styles, so any dragged widths are lost.
        mapped_date_style.Width = 90
        grid_table_style.GridColumnStyles.Add(
            mapped_date_style)
        Dim mapped_time_style As New DataGridTextBoxColumn
        mapped_time_style.MappingName = "name"
        mapped_time_style.HeaderText = "اسم المادة"
        ' NullText is set per column. A column style added without it would show the grid's
        ' default null text while the other columns stay blank.
        mapped_time_style.NullText = ""
        mapped_time_style.Width = 180
        grid_table_style.GridColumnStyles.Add(
            mapped_time_style)
        Dim mapped_number_style As New DataGridTextBoxColumn
        ' No Format is set, so quantities appear in their default string form.
        mapped_number_style.MappingName = "amo"
        ' If "amo" holds strings in the table, a header-click sort orders them as text, so "10"
        ' comes before "9"; if it is a numeric column, the sort goes by value. The same rule holds
        ' for every sortable column in these layouts.
        mapped_number_style.HeaderText = "مجموع ك"
        mapped_number_style.NullText = ""
        mapped_number_style.Width = 150
        grid_table_style.GridColumnStyles.Add(
            mapped_number_style)
        Dim mapped_unite_style As New DataGridTextBoxColumn
        ' At 75 pixels, "unite" is as wide as each location column; "name", at 180, is the widest
        ' column in every layout.
        mapped_unite_style.MappingName = "unite"
        mapped_unite_style.HeaderText = "الوحدة"
        mapped_unite_style.NullText = ""
        mapped_unite_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_unite_style)

        ' Fixed columns take 90 + 180 + 150 + 75 = 495 pixels. With 17 location columns of 75 plus
        ' the 15-pixel row header, a row spans 495 + 1275 + 15 = 1785 pixels.
        Dim mapped_place_style As New DataGridTextBoxColumn
        ' The column named plain "place" is the first location column and takes Items(0). From
        ' "place1" to "place15" the column number equals the list index, so "place9", for example,
        ' takes Items(9).
        mapped_place_style.MappingName = "place"
        ' Items returns an Object; it reaches HeaderText by implicit conversion to String, so
        ' every list entry has to convert to text.
        mapped_place_style.HeaderText = ListBox10.Items(0)
        ' With NullText empty, a DBNull cell and a cell holding an empty string both look blank,
        ' so a blank location cell does not show which of the two it holds.
        mapped_place_style.NullText = ""
        mapped_place_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place_style)
        ' Headers are matched to columns only by list position. Inserting, removing or reordering
        ' ListBox10 items before a call moves the header names across columns, while the data
        ' under each column stays where it was.
        Dim mapped_place1_style As New DataGridTextBoxColumn
        mapped_place1_style.MappingName = "place1"
        mapped_place1_style.HeaderText = ListBox10.Items(1)
        mapped_place1_style.NullText = ""
        mapped_place1_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place1_style)
        ' HeaderText keeps the text read at this moment. Changing ListBox10 later does not touch
        ' the grid's headers until one of these methods runs again.
        Dim mapped_place2_style As New DataGridTextBoxColumn
        mapped_place2_style.MappingName = "place2"
        mapped_place2_style.HeaderText = ListBox10.Items(2)
        mapped_place2_style.NullText = ""
        mapped_place2_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place2_style)
        ' Every location column gets the same 75-pixel width and empty NullText. A new location
        ' column copied from these needs both settings, plus its own MappingName and list index.
        Dim mapped_place3_style As New DataGridTextBoxColumn
        mapped_place3_style.MappingName = "place3"
        mapped_place3_style.HeaderText = ListBox10.Items(3)
        mapped_place3_style.NullText = ""
        mapped_place3_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place3_style)
        ' Nothing here sets ReadOnly on the style or any column. Unless DataGrid1 itself is
        ' read-only, edits typed into these cells end up in the rows of data_set.Tables(0).
        Dim mapped_place4_style As New DataGridTextBoxColumn
        mapped_place4_style.MappingName = "place4"
        mapped_place4_style.HeaderText = ListBox10.Items(4)
        mapped_place4_style.NullText = ""
        mapped_place4_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place4_style)
        Dim mapped_place5_style As New DataGridTextBoxColumn
        mapped_place5_style.MappingName = "place5"
        mapped_place5_style.HeaderText = ListBox10.Items(5)
        mapped_place5_style.NullText = ""
        mapped_place5_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place5_style)
        ' A table column left without a style, such as "place16" in every layout, is only hidden
        ' from view. It stays in data_set.Tables(0) with its values for any code that reads the
        ' table.
        Dim mapped_place6_style As New DataGridTextBoxColumn
        mapped_place6_style.MappingName = "place6"
        mapped_place6_style.HeaderText = ListBox10.Items(6)
        mapped_place6_style.NullText = ""
        mapped_place6_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place6_style)
        Dim mapped_place7_style As New DataGridTextBoxColumn
        mapped_place7_style.MappingName = "place7"
        mapped_place7_style.HeaderText = ListBox10.Items(7)
        mapped_place7_style.NullText = ""
        mapped_place7_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place7_style)
        Dim mapped_place8_style As New DataGridTextBoxColumn
        mapped_place8_style.MappingName = "place8"
        mapped_place8_style.HeaderText = ListBox10.Items(8)
        mapped_place8_style.NullText = ""
        mapped_place8_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place8_style)
        Dim mapped_place9_style As New DataGridTextBoxColumn
        mapped_place9_style.MappingName = "place9"
        mapped_place9_style.HeaderText = ListBox10.Items(9)
        mapped_place9_style.NullText = ""
        mapped_place9_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place9_style)
        Dim mapped_place10_style As New DataGridTextBoxColumn
        mapped_place10_style.MappingName = "place10"
        mapped_place10_style.HeaderText = ListBox10.Items(10)
        mapped_place10_style.NullText = ""
        mapped_place10_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place10_style)
        Dim mapped_place11_style As New DataGridTextBoxColumn
        mapped_place11_style.MappingName = "place11"
        mapped_place11_style.HeaderText = ListBox10.Items(11)
        mapped_place11_style.NullText = ""
        mapped_place11_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place11_style)
        Dim mapped_place12_style As New DataGridTextBoxColumn
        mapped_place12_style.MappingName = "place12"
        mapped_place12_style.HeaderText = ListBox10.Items(12)
        mapped_place12_style.NullText = ""
        mapped_place12_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place12_style)
        ' Switching from the 20-column layout to this one hides "place18" through "place20".
        ' Switching back shows them again, with headers read afresh from ListBox10.
        Dim mapped_place13_style As New DataGridTextBoxColumn
        mapped_place13_style.MappingName = "place13"
        mapped_place13_style.HeaderText = ListBox10.Items(13)
        mapped_place13_style.NullText = ""
        mapped_place13_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place13_style)
        Dim mapped_place14_style As New DataGridTextBoxColumn
        mapped_place14_style.MappingName = "place14"
        mapped_place14_style.HeaderText = ListBox10.Items(14)
        mapped_place14_style.NullText = ""
        mapped_place14_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place14_style)
        ' "place15" is the last location column whose number equals its list index; the style
        ' after it begins the shifted stretch.
        Dim mapped_place15_style As New DataGridTextBoxColumn
        mapped_place15_style.MappingName = "place15"
        mapped_place15_style.HeaderText = ListBox10.Items(15)
        mapped_place15_style.NullText = ""
        mapped_place15_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place15_style)

        ' No "place16" style is made here: Items(16) heads "place17", so from this column on the
        ' list index is one less than the column number.
        Dim mapped_place17_style As New DataGridTextBoxColumn
        ' Worked case: with 16 items in ListBox10, this layout builds every column through
        ' "place15". Items(16) then throws ArgumentOutOfRangeException here, and the style is
        ' never added.
        mapped_place17_style.MappingName = "place17"
        mapped_place17_style.HeaderText = ListBox10.Items(16)
        mapped_place17_style.NullText = ""
        mapped_place17_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place17_style)

        ' Add the DataGridTableStyle to the DataGrid.
        DataGrid1.TableStyles.Add(grid_table_style)
    End Sub
#End Region
#Region "18912"

    ' Display the data.
    Private Sub DisplayResults18912()
        ' Display the data in the DataGrid.
        DataGrid1.TableStyles.Clear()
        ' Same as the 17-column layout plus "place18" and "place19", making 19 location columns.
        ' ListBox10 needs at least 19 items (indices 0 to 18). The clear just above matters here
        ' too, since all three layouts map the same table name.
        DataGrid1.DataSource = data_set.Tables(0)
        ' This layout differs from the first only in the "place18" and "place19" columns at its
        ' end. With exactly 17 items in ListBox10 the first layout runs, but this one throws at
        ' Items(17) while building "place18". That leaves the grid unstyled, as described for the
        ' first layout.
        Dim grid_table_style As New DataGridTableStyle
        ' Must match the bound table's TableName, or the default columns show instead.
        grid_table_style.MappingName = _
            data_set.Tables(0).TableName
        ' Appearance matches the first layout exactly, so switching between the two changes only
        ' which location columns appear.
        grid_table_style.BackColor = Color.White
        grid_table_style.AlternatingBackColor = Color.Lavender
        grid_table_style.ForeColor = Color.Black
        grid_table_style.GridLineColor = Color.OldLace
        grid_table_style.GridLineStyle = DataGridLineStyle.Solid
        grid_table_style.HeaderBackColor = Color.Lavender
        grid_table_style.HeaderForeColor = Color.Black
        ' Header clicks sort the displayed view only.
        grid_table_style.AllowSorting = True
        grid_table_style.RowHeaderWidth = 15

        ' Only the columns styled below are shown, in this order; any other table column stays
        ' hidden.
        Dim mapped_date_style As New DataGridTextBoxColumn
        ' The four fixed columns match the first layout in mapping name, header, width and order.
        mapped_date_style.MappingName = "numb"
        mapped_date_style.HeaderText = "رمز المادة"
        ' Blank instead of "(null)" for DBNull cells, as in every column of this layout.
        mapped_date_style.NullText = ""
        mapped_date_style.Width = 90
        grid_table_style.GridColumnStyles.Add(
            mapped_date_style)
        Dim mapped_time_style As New DataGridTextBoxColumn
        mapped_time_style.MappingName = "name"
        mapped_time_style.HeaderText = "اسم المادة"
        mapped_time_style.NullText = ""
        mapped_time_style.Width = 180
        grid_table_style.GridColumnStyles.Add(
            mapped_time_style)
        Dim mapped_number_style As New DataGridTextBoxColumn
        mapped_number_style.MappingName = "amo"
        mapped_number_style.HeaderText = "مجموع ك"
        mapped_number_style.NullText = ""
        mapped_number_style.Width = 150
        grid_table_style.GridColumnStyles.Add(
            mapped_number_style)
        Dim mapped_unite_style As New DataGridTextBoxColumn
        mapped_unite_style.MappingName = "unite"
        mapped_unite_style.HeaderText = "الوحدة"
        mapped_unite_style.NullText = ""
        mapped_unite_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_unite_style)

        ' A row here spans 495 + 19 × 75 + 15 = 1935 pixels.
        Dim mapped_place_style As New DataGridTextBoxColumn
        ' From here through "place15" the location columns match the first layout one for one;
        ' only the tail after the skipped "place16" differs.
        mapped_place_style.MappingName = "place"
        ' Relies on implicit conversion of the list item to String.
        mapped_place_style.HeaderText = ListBox10.Items(0)
        mapped_place_style.NullText = ""
        mapped_place_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place_style)
        Dim mapped_place1_style As New DataGridTextBoxColumn
        mapped_place1_style.MappingName = "place1"
        mapped_place1_style.HeaderText = ListBox10.Items(1)
        mapped_place1_style.NullText = ""
        mapped_place1_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place1_style)
        Dim mapped_place2_style As New DataGridTextBoxColumn
        mapped_place2_style.MappingName = "place2"
        mapped_place2_style.HeaderText = ListBox10.Items(2)
        mapped_place2_style.NullText = ""
        mapped_place2_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place2_style)
        Dim mapped_place3_style As New DataGridTextBoxColumn
        mapped_place3_style.MappingName = "place3"
        mapped_place3_style.HeaderText = ListBox10.Items(3)
        mapped_place3_style.NullText = ""
        mapped_place3_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place3_style)
        ' Each method hard-codes its own indices, so adding a location column to one layout does
        ' not change the others; the three have to be edited separately to stay in step.
        Dim mapped_place4_style As New DataGridTextBoxColumn
        mapped_place4_style.MappingName = "place4"
        mapped_place4_style.HeaderText = ListBox10.Items(4)
        mapped_place4_style.NullText = ""
        mapped_place4_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place4_style)
        Dim mapped_place5_style As New DataGridTextBoxColumn
        mapped_place5_style.MappingName = "place5"
        mapped_place5_style.HeaderText = ListBox10.Items(5)
        mapped_place5_style.NullText = ""
        mapped_place5_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place5_style)
        ' Switching from this layout to the 17-column one drops "place18" and "place19" from view
        ' only; their values stay in the table.
        Dim mapped_place6_style As New DataGridTextBoxColumn
        mapped_place6_style.MappingName = "place6"
        mapped_place6_style.HeaderText = ListBox10.Items(6)
        mapped_place6_style.NullText = ""
        mapped_place6_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place6_style)
        Dim mapped_place7_style As New DataGridTextBoxColumn
        mapped_place7_style.MappingName = "place7"
        mapped_place7_style.HeaderText = ListBox10.Items(7)
        mapped_place7_style.NullText = ""
        mapped_place7_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place7_style)
        Dim mapped_place8_style As New DataGridTextBoxColumn
        mapped_place8_style.MappingName = "place8"
        mapped_place8_style.HeaderText = ListBox10.Items(8)
        mapped_place8_style.NullText = ""
        mapped_place8_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place8_style)
        ' DataGrid1 has to be at least as wide as the 1935-pixel row to show every column at once.
        ' When it is narrower, the grid scrolls sideways to reach the last location columns.
        Dim mapped_place9_style As New DataGridTextBoxColumn
        mapped_place9_style.MappingName = "place9"
        mapped_place9_style.HeaderText = ListBox10.Items(9)
        mapped_place9_style.NullText = ""
        mapped_place9_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place9_style)
        Dim mapped_place10_style As New DataGridTextBoxColumn
        mapped_place10_style.MappingName = "place10"
        mapped_place10_style.HeaderText = ListBox10.Items(10)
        mapped_place10_style.NullText = ""
        mapped_place10_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place10_style)
        Dim mapped_place11_style As New DataGridTextBoxColumn
        mapped_place11_style.MappingName = "place11"
        mapped_place11_style.HeaderText = ListBox10.Items(11)
        mapped_place11_style.NullText = ""
        mapped_place11_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place11_style)
        ' Clicking a location header sorts whole rows by that location's values. The other columns
        ' move with their rows, so each row keeps its "numb" and "name".
        Dim mapped_place12_style As New DataGridTextBoxColumn
        mapped_place12_style.MappingName = "place12"
        mapped_place12_style.HeaderText = ListBox10.Items(12)
        mapped_place12_style.NullText = ""
        mapped_place12_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place12_style)
        Dim mapped_place13_style As New DataGridTextBoxColumn
        mapped_place13_style.MappingName = "place13"
        mapped_place13_style.HeaderText = ListBox10.Items(13)
        mapped_place13_style.NullText = ""
        mapped_place13_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place13_style)
        Dim mapped_place14_style As New DataGridTextBoxColumn
        mapped_place14_style.MappingName = "place14"
        mapped_place14_style.HeaderText = ListBox10.Items(14)
        mapped_place14_style.NullText = ""
        mapped_place14_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place14_style)
        Dim mapped_place15_style As New DataGridTextBoxColumn
        mapped_place15_style.MappingName = "place15"
        mapped_place15_style.HeaderText = ListBox10.Items(15)
        mapped_place15_style.NullText = ""
        mapped_place15_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place15_style)

        ' "place16" is skipped here as well: Items(16) heads "place17", Items(17) heads "place18"
        ' and Items(18) heads "place19".
        Dim mapped_place17_style As New DataGridTextBoxColumn
        mapped_place17_style.MappingName = "place17"
        mapped_place17_style.HeaderText = ListBox10.Items(16)
        mapped_place17_style.NullText = ""
        mapped_place17_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place17_style)

        ' "place18" takes Items(17), keeping the one-off gap that started at "place17".
        Dim mapped_place18_style As New DataGridTextBoxColumn
        mapped_place18_style.MappingName = "place18"
        mapped_place18_style.HeaderText = ListBox10.Items(17)
        mapped_place18_style.NullText = ""
        mapped_place18_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place18_style)

        ' "place19", from Items(18), ends this layout, so this method never reads Items(19) even
        ' when ListBox10 holds it.
        Dim mapped_place19_style As New DataGridTextBoxColumn
        mapped_place19_style.MappingName = "place19"
        mapped_place19_style.HeaderText = ListBox10.Items(18)
        mapped_place19_style.NullText = ""
        mapped_place19_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place19_style)

        ' Add the DataGridTableStyle to the DataGrid.
        DataGrid1.TableStyles.Add(grid_table_style)
    End Sub
#End Region
#Region "18914"

    ' Display the data.
    Private Sub DisplayResults18914()
        ' Display the data in the DataGrid.
        DataGrid1.TableStyles.Clear()
        ' The widest layout, with 20 location columns. ListBox10 needs at least 20 items (indices
        ' 0 to 19). The clear just above keeps a repeat call from throwing on the duplicate
        ' MappingName.
        DataGrid1.DataSource = data_set.Tables(0)
        ' This is the widest layout. With 19 items in ListBox10, every column through "place19" is
        ' built. Items(19) then throws while "place20" is built, the style is never added, and the
        ' grid keeps its default columns.
        Dim grid_table_style As New DataGridTableStyle
        ' Must match the bound table's TableName, or the default columns show instead.
        grid_table_style.MappingName = _
            data_set.Tables(0).TableName
        ' Appearance again matches the other layouts; only the count of location columns tells the
        ' three apart on screen.
        grid_table_style.BackColor = Color.White
        grid_table_style.AlternatingBackColor = Color.Lavender
        grid_table_style.ForeColor = Color.Black
        grid_table_style.GridLineColor = Color.OldLace
        grid_table_style.GridLineStyle = DataGridLineStyle.Solid
        grid_table_style.HeaderBackColor = Color.Lavender
        grid_table_style.HeaderForeColor = Color.Black
        ' Header clicks sort the displayed view only.
        grid_table_style.AllowSorting = True
        grid_table_style.RowHeaderWidth = 15

        ' Only the columns styled below are shown, in this order; any other table column stays
        ' hidden.
        Dim mapped_date_style As New DataGridTextBoxColumn
        ' The same four fixed columns open this layout as well, with identical widths, so their
        ' 495-pixel total holds in all three layouts.
        mapped_date_style.MappingName = "numb"
        mapped_date_style.HeaderText = "رمز المادة"
        ' Blank instead of "(null)" for DBNull cells, as in every column of this layout.
        mapped_date_style.NullText = ""
        mapped_date_style.Width = 90
        grid_table_style.GridColumnStyles.Add(
            mapped_date_style)
        Dim mapped_time_style As New DataGridTextBoxColumn
        mapped_time_style.MappingName = "name"
        mapped_time_style.HeaderText = "اسم المادة"
        mapped_time_style.NullText = ""
        mapped_time_style.Width = 180
        grid_table_style.GridColumnStyles.Add(
            mapped_time_style)
        Dim mapped_number_style As New DataGridTextBoxColumn
        mapped_number_style.MappingName = "amo"
        mapped_number_style.HeaderText = "مجموع ك"
        mapped_number_style.NullText = ""
        mapped_number_style.Width = 150
        grid_table_style.GridColumnStyles.Add(
            mapped_number_style)
        Dim mapped_unite_style As New DataGridTextBoxColumn
        mapped_unite_style.MappingName = "unite"
        mapped_unite_style.HeaderText = "الوحدة"
        mapped_unite_style.NullText = ""
        mapped_unite_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_unite_style)

        ' A row here spans 495 + 20 × 75 + 15 = 2010 pixels.
        Dim mapped_place_style As New DataGridTextBoxColumn
        ' Location columns "place" through "place15" use list indices 0 to 15, exactly as in the
        ' two narrower layouts.
        mapped_place_style.MappingName = "place"
        ' Relies on implicit conversion of the list item to String.
        mapped_place_style.HeaderText = ListBox10.Items(0)
        mapped_place_style.NullText = ""
        mapped_place_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place_style)
        Dim mapped_place1_style As New DataGridTextBoxColumn
        mapped_place1_style.MappingName = "place1"
        mapped_place1_style.HeaderText = ListBox10.Items(1)
        mapped_place1_style.NullText = ""
        mapped_place1_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place1_style)
        Dim mapped_place2_style As New DataGridTextBoxColumn
        mapped_place2_style.MappingName = "place2"
        mapped_place2_style.HeaderText = ListBox10.Items(2)
        mapped_place2_style.NullText = ""
        mapped_place2_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place2_style)
        Dim mapped_place3_style As New DataGridTextBoxColumn
        mapped_place3_style.MappingName = "place3"
        mapped_place3_style.HeaderText = ListBox10.Items(3)
        mapped_place3_style.NullText = ""
        mapped_place3_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place3_style)
        ' Any layout can follow any other. The clear at the top removes whatever style the last
        ' call installed, whichever method that was.
        Dim mapped_place4_style As New DataGridTextBoxColumn
        mapped_place4_style.MappingName = "place4"
        mapped_place4_style.HeaderText = ListBox10.Items(4)
        mapped_place4_style.NullText = ""
        mapped_place4_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place4_style)
        Dim mapped_place5_style As New DataGridTextBoxColumn
        mapped_place5_style.MappingName = "place5"
        mapped_place5_style.HeaderText = ListBox10.Items(5)
        mapped_place5_style.NullText = ""
        mapped_place5_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place5_style)
        Dim mapped_place6_style As New DataGridTextBoxColumn
        mapped_place6_style.MappingName = "place6"
        mapped_place6_style.HeaderText = ListBox10.Items(6)
        mapped_place6_style.NullText = ""
        mapped_place6_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place6_style)
        Dim mapped_place7_style As New DataGridTextBoxColumn
        mapped_place7_style.MappingName = "place7"
        mapped_place7_style.HeaderText = ListBox10.Items(7)
        mapped_place7_style.NullText = ""
        mapped_place7_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place7_style)
        ' Because widths are uniform, a location column's position follows from its slot.
        ' "place8", the ninth location column, starts 495 + 8 × 75 = 1095 pixels after the row
        ' header.
        Dim mapped_place8_style As New DataGridTextBoxColumn
        mapped_place8_style.MappingName = "place8"
        mapped_place8_style.HeaderText = ListBox10.Items(8)
        mapped_place8_style.NullText = ""
        mapped_place8_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place8_style)
        Dim mapped_place9_style As New DataGridTextBoxColumn
        mapped_place9_style.MappingName = "place9"
        mapped_place9_style.HeaderText = ListBox10.Items(9)
        mapped_place9_style.NullText = ""
        mapped_place9_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place9_style)
        ' With 20 location columns of 75 pixels each, the location columns alone take 1500 pixels,
        ' more than three times the 495 pixels of the fixed columns.
        Dim mapped_place10_style As New DataGridTextBoxColumn
        mapped_place10_style.MappingName = "place10"
        mapped_place10_style.HeaderText = ListBox10.Items(10)
        mapped_place10_style.NullText = ""
        mapped_place10_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place10_style)
        Dim mapped_place11_style As New DataGridTextBoxColumn
        mapped_place11_style.MappingName = "place11"
        mapped_place11_style.HeaderText = ListBox10.Items(11)
        mapped_place11_style.NullText = ""
        mapped_place11_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place11_style)
        Dim mapped_place12_style As New DataGridTextBoxColumn
        mapped_place12_style.MappingName = "place12"
        mapped_place12_style.HeaderText = ListBox10.Items(12)
        mapped_place12_style.NullText = ""
        mapped_place12_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place12_style)
        Dim mapped_place13_style As New DataGridTextBoxColumn
        mapped_place13_style.MappingName = "place13"
        mapped_place13_style.HeaderText = ListBox10.Items(13)
        mapped_place13_style.NullText = ""
        mapped_place13_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place13_style)
        Dim mapped_place14_style As New DataGridTextBoxColumn
        mapped_place14_style.MappingName = "place14"
        mapped_place14_style.HeaderText = ListBox10.Items(14)
        mapped_place14_style.NullText = ""
        mapped_place14_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place14_style)
        ' In this layout too, "place15" is the last column whose number matches its list index.
        Dim mapped_place15_style As New DataGridTextBoxColumn
        mapped_place15_style.MappingName = "place15"
        mapped_place15_style.HeaderText = ListBox10.Items(15)
        mapped_place15_style.NullText = ""
        mapped_place15_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place15_style)

        ' "place16" is skipped here too, so Items(16) through Items(19) head "place17" through
        ' "place20".
        Dim mapped_place17_style As New DataGridTextBoxColumn
        mapped_place17_style.MappingName = "place17"
        mapped_place17_style.HeaderText = ListBox10.Items(16)
        mapped_place17_style.NullText = ""
        mapped_place17_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place17_style)

        Dim mapped_place18_style As New DataGridTextBoxColumn
        mapped_place18_style.MappingName = "place18"
        mapped_place18_style.HeaderText = ListBox10.Items(17)
        mapped_place18_style.NullText = ""
        mapped_place18_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place18_style)

        ' "place19" takes Items(18). It is the last column that the 19-column layout also shows,
        ' so only "place20" belongs to this method alone.
        Dim mapped_place19_style As New DataGridTextBoxColumn
        mapped_place19_style.MappingName = "place19"
        mapped_place19_style.HeaderText = ListBox10.Items(18)
        mapped_place19_style.NullText = ""
        mapped_place19_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place19_style)

        ' Last column in any layout: no layout reads ListBox10 past index 19, so extra items never
        ' become headers.
        Dim mapped_place20_style As New DataGridTextBoxColumn
        mapped_place20_style.MappingName = "place20"
        ' A ListBox10 with 20 or more items lets all three layouts run. With 19 items only the
        ' first two can run, and with 17 or 18 items only the 17-column one.
        mapped_place20_style.HeaderText = ListBox10.Items(19)
        mapped_place20_style.NullText = ""
        mapped_place20_style.Width = 75
        grid_table_style.GridColumnStyles.Add(
            mapped_place20_style)

        ' Add the DataGridTableStyle to the DataGrid.
        DataGrid1.TableStyles.Add(grid_table_style)
    End Sub
#End Region
End Class
