' Lays out DataGrid1 for the first table of data_set in three variants. The variants differ only
' in how many place columns they show and in their column widths. Each one clears the grid's table
' styles and binds the grid to data_set.Tables(0). It then builds a fresh DataGridTableStyle with
' four fixed columns (numb, name, amo, unite) followed by a run of place columns whose headers are
' read by position from ListBox10.Items. Before any variant runs, data_set needs at least one
' table and ListBox10 needs enough entries for every index the variant reads.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is the widest variant. It has eighteen place columns, reads ListBox10 items 0 through
    ''' 17, and gives every place column a width of 75 instead of the 70 used by the other two
    ''' methods.
    ''' </summary>
    Private Sub DisplayResults18913()
        ' Clearing first is required because the grid's table style collection rejects a second
        ' style with the same MappingName. Without it, a repeat call, or a call after another
        ' variant, would throw when the new style is added at the end.
        Me.DataGrid1.TableStyles.Clear()
        ' Assign the table to the DataGrid component.
        Me.DataGrid1.DataSource = Me.data_set.Tables(0)
        ' A table style only takes effect when its MappingName equals the bound table's TableName.
        ' That is why the name is copied from the same Tables(0) that was just assigned as
        ' DataSource.
        Dim TableStyle As New System.Windows.Forms.DataGridTableStyle
        TableStyle.MappingName = Me.data_set.Tables(0).TableName
        TableStyle.BackColor = System.Drawing.Color.White
        ' Rows alternate between White and Lavender, and the header also uses Lavender, so all
        ' three variants share one look.
        TableStyle.AlternatingBackColor = System.Drawing.Color.Lavender
        TableStyle.ForeColor = System.Drawing.Color.Black
        TableStyle.GridLineColor = System.Drawing.Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = System.Drawing.Color.Lavender
        TableStyle.HeaderForeColor = System.Drawing.Color.Black
        ' AllowSorting lets the user reorder the displayed rows by clicking a column header.
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        Dim nums As New DataGridTextBoxColumn
        ' Each column style's MappingName must match a column name in data_set.Tables(0). Setting
        ' NullText to an empty string shows database nulls as blank cells instead of the grid's
        ' default null caption.
        nums.MappingName = "numb"
        nums.HeaderText = "رمز المادة"
        nums.NullText = ""
        nums.Width = 90
        TableStyle.GridColumnStyles.Add(nums)
        Dim names As New DataGridTextBoxColumn
        names.MappingName = "name"
        names.HeaderText = "اسم المادة"
        names.NullText = ""
        names.Width = 180
        TableStyle.GridColumnStyles.Add(names)
        ' In this variant amo is 150 wide, against 100 in the other two. The styled width here is
        ' 90+180+150+75 plus 18 place columns of 75, which is 420+1350 = 1770 pixels, before the
        ' 15-pixel row header.
        Dim count As New DataGridTextBoxColumn
        count.MappingName = "amo"
        count.HeaderText = "مجموع ك"
        count.NullText = ""
        count.Width = 150
        TableStyle.GridColumnStyles.Add(count)
        Dim unite As New DataGridTextBoxColumn
        unite.MappingName = "unite"
        unite.HeaderText = "الوحدة"
        unite.NullText = ""
        unite.Width = 75
        TableStyle.GridColumnStyles.Add(unite)
        Dim place As New DataGridTextBoxColumn
        place.MappingName = "place"
        ' Place headers come from ListBox10 by position, and each item is an Object converted
        ' implicitly to the header string. If ListBox10 has fewer items than an index read here,
        ' the Items indexer throws ArgumentOutOfRangeException. The new style is then never added,
        ' and the grid keeps the default layout it got when DataSource was set.
        place.HeaderText = ListBox10.Items(0)
        place.NullText = ""
        place.Width = 75
        TableStyle.GridColumnStyles.Add(place)
        Dim place1 As New DataGridTextBoxColumn
        place1.MappingName = "place1"
        place1.HeaderText = ListBox10.Items(1)
        place1.NullText = ""
        place1.Width = 75
        TableStyle.GridColumnStyles.Add(place1)
        Dim place2 As New DataGridTextBoxColumn
        place2.MappingName = "place2"
        place2.HeaderText = ListBox10.Items(2)
        place2.NullText = ""
        place2.Width = 75
        TableStyle.GridColumnStyles.Add(place2)
        Dim place3 As New DataGridTextBoxColumn
        place3.MappingName = "place3"
        place3.HeaderText = ListBox10.Items(3)
        place3.NullText = ""
        place3.Width = 75
        TableStyle.GridColumnStyles.Add(place3)
        Dim place4 As New DataGridTextBoxColumn
        place4.MappingName = "place4"
        place4.HeaderText = ListBox10.Items(4)
        place4.NullText = ""
        place4.Width = 75
        TableStyle.GridColumnStyles.Add(place4)
        Dim place5 As New DataGridTextBoxColumn
        place5.MappingName = "place5"
        place5.HeaderText = ListBox10.Items(5)
        place5.NullText = ""
        place5.Width = 75
        TableStyle.GridColumnStyles.Add(place5)
        Dim place6 As New DataGridTextBoxColumn
        place6.MappingName = "place6"
        place6.HeaderText = ListBox10.Items(6)
        place6.NullText = ""
        place6.Width = 75
        TableStyle.GridColumnStyles.Add(place6)
        Dim place7 As New DataGridTextBoxColumn
        place7.MappingName = "place7"
        place7.HeaderText = ListBox10.Items(7)
        place7.NullText = ""
        place7.Width = 75
        TableStyle.GridColumnStyles.Add(place7)
        Dim place8 As New DataGridTextBoxColumn
        place8.MappingName = "place8"
        place8.HeaderText = ListBox10.Items(8)
        place8.NullText = ""
        place8.Width = 75
        TableStyle.GridColumnStyles.Add(place8)
        Dim place9 As New DataGridTextBoxColumn
        place9.MappingName = "place9"
        place9.HeaderText = ListBox10.Items(9)
        place9.NullText = ""
        place9.Width = 75
        TableStyle.GridColumnStyles.Add(place9)
        Dim place10 As New DataGridTextBoxColumn
        place10.MappingName = "place10"
        place10.HeaderText = ListBox10.Items(10)
        place10.NullText = ""
        place10.Width = 75
        TableStyle.GridColumnStyles.Add(place10)
        Dim place11 As New DataGridTextBoxColumn
        place11.MappingName = "place11"
        place11.HeaderText = ListBox10.Items(11)
        place11.NullText = ""
        place11.Width = 75
        TableStyle.GridColumnStyles.Add(place11)
        Dim place12 As New DataGridTextBoxColumn
        place12.MappingName = "place12"
        place12.HeaderText = ListBox10.Items(12)
        place12.NullText = ""
        place12.Width = 75
        TableStyle.GridColumnStyles.Add(place12)
        Dim place13 As New DataGridTextBoxColumn
        place13.MappingName = "place13"
        place13.HeaderText = ListBox10.Items(13)
        place13.NullText = ""
        place13.Width = 75
        TableStyle.GridColumnStyles.Add(place13)
        Dim place14 As New DataGridTextBoxColumn
        place14.MappingName = "place14"
        place14.HeaderText = ListBox10.Items(14)
        place14.NullText = ""
        place14.Width = 75
        TableStyle.GridColumnStyles.Add(place14)
        Dim place15 As New DataGridTextBoxColumn
        place15.MappingName = "place15"
        place15.HeaderText = ListBox10.Items(15)
        place15.NullText = ""
        place15.Width = 75
        TableStyle.GridColumnStyles.Add(place15)

        ' After place15 the mapping jumps to place17, which takes its header from item 16, and
        ' place18 takes item 17. No style is created for a column named place16. The headers
        ' therefore stay one index behind the numbers in these two column names.
        Dim place17 As New DataGridTextBoxColumn
        place17.MappingName = "place17"
        place17.HeaderText = ListBox10.Items(16)
        place17.NullText = ""
        place17.Width = 75
        TableStyle.GridColumnStyles.Add(place17)

        Dim place18 As New DataGridTextBoxColumn
        place18.MappingName = "place18"
        place18.HeaderText = ListBox10.Items(17)
        place18.NullText = ""
        place18.Width = 75
        TableStyle.GridColumnStyles.Add(place18)
        ' Only at this point does the custom layout replace the grid's default one. An exception
        ' on any earlier line leaves the grid bound but unstyled.
        Me.DataGrid1.TableStyles.Add(TableStyle)
    End Sub

    Private Sub DisplayResults190()
        ' This follows the same steps as DisplayResults18913 but with fourteen place columns,
        ' place through place13, headed by ListBox10 items 0 to 13.
        Me.DataGrid1.TableStyles.Clear()
        ' Assign the table to the DataGrid component.
        Me.DataGrid1.DataSource = Me.data_set.Tables(0)
        Dim TableStyle As New System.Windows.Forms.DataGridTableStyle
        TableStyle.MappingName = Me.data_set.Tables(0).TableName
        TableStyle.BackColor = System.Drawing.Color.White
        TableStyle.AlternatingBackColor = System.Drawing.Color.Lavender
        TableStyle.ForeColor = System.Drawing.Color.Black
        TableStyle.GridLineColor = System.Drawing.Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = System.Drawing.Color.Lavender
        TableStyle.HeaderForeColor = System.Drawing.Color.Black
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        ' The four leading columns keep the same MappingNames and captions as in the other
        ' variants. A change to one of them has to be repeated in all three methods to keep the
        ' layouts matching.
        Dim nums As New DataGridTextBoxColumn
        nums.MappingName = "numb"
        nums.HeaderText = "رمز المادة"
        nums.NullText = ""
        nums.Width = 90
        TableStyle.GridColumnStyles.Add(nums)
        Dim names As New DataGridTextBoxColumn
        names.MappingName = "name"
        names.HeaderText = "اسم المادة"
        names.NullText = ""
        names.Width = 180
        TableStyle.GridColumnStyles.Add(names)
        ' Here amo is 100 wide, and unite and every place column are 70. The styled width is
        ' therefore 90+180+100+70 plus 14 × 70, which is 370+980 = 1350 pixels, before the row
        ' header.
        Dim count As New DataGridTextBoxColumn
        count.MappingName = "amo"
        count.HeaderText = "مجموع الكمية"
        count.NullText = ""
        count.Width = 100
        TableStyle.GridColumnStyles.Add(count)
        Dim unite As New DataGridTextBoxColumn
        unite.MappingName = "unite"
        unite.HeaderText = "الوحدة"
        unite.NullText = ""
        unite.Width = 70
        TableStyle.GridColumnStyles.Add(unite)
        ' From here on the headers track the indexes directly: item 0 heads place, item 1 heads
        ' place1, and so on up to item 13 for place13.
        Dim place As New DataGridTextBoxColumn
        place.MappingName = "place"
        place.HeaderText = ListBox10.Items(0)
        place.NullText = ""
        place.Width = 70
        TableStyle.GridColumnStyles.Add(place)
        Dim place1 As New DataGridTextBoxColumn
        place1.MappingName = "place1"
        place1.HeaderText = ListBox10.Items(1)
        place1.NullText = ""
        place1.Width = 70
        TableStyle.GridColumnStyles.Add(place1)
        Dim place2 As New DataGridTextBoxColumn
        place2.MappingName = "place2"
        place2.HeaderText = ListBox10.Items(2)
        place2.NullText = ""
        place2.Width = 70
        TableStyle.GridColumnStyles.Add(place2)
        Dim place3 As New DataGridTextBoxColumn
        place3.MappingName = "place3"
        place3.HeaderText = ListBox10.Items(3)
        place3.NullText = ""
        place3.Width = 70
        TableStyle.GridColumnStyles.Add(place3)
        Dim place4 As New DataGridTextBoxColumn
        place4.MappingName = "place4"
        place4.HeaderText = ListBox10.Items(4)
        place4.NullText = ""
        place4.Width = 70
        TableStyle.GridColumnStyles.Add(place4)
        Dim place5 As New DataGridTextBoxColumn
        place5.MappingName = "place5"
        place5.HeaderText = ListBox10.Items(5)
        place5.NullText = ""
        place5.Width = 70
        TableStyle.GridColumnStyles.Add(place5)
        Dim place6 As New DataGridTextBoxColumn
        place6.MappingName = "place6"
        place6.HeaderText = ListBox10.Items(6)
        place6.NullText = ""
        place6.Width = 70
        TableStyle.GridColumnStyles.Add(place6)
        Dim place7 As New DataGridTextBoxColumn
        place7.MappingName = "place7"
        place7.HeaderText = ListBox10.Items(7)
        place7.NullText = ""
        place7.Width = 70
        TableStyle.GridColumnStyles.Add(place7)
        Dim place8 As New DataGridTextBoxColumn
        place8.MappingName = "place8"
        place8.HeaderText = ListBox10.Items(8)
        place8.NullText = ""
        place8.Width = 70
        TableStyle.GridColumnStyles.Add(place8)
        Dim place9 As New DataGridTextBoxColumn
        place9.MappingName = "place9"
        place9.HeaderText = ListBox10.Items(9)
        place9.NullText = ""
        place9.Width = 70
        TableStyle.GridColumnStyles.Add(place9)
        Dim place10 As New DataGridTextBoxColumn
        place10.MappingName = "place10"
        place10.HeaderText = ListBox10.Items(10)
        place10.NullText = ""
        place10.Width = 70
        TableStyle.GridColumnStyles.Add(place10)
        Dim place11 As New DataGridTextBoxColumn
        place11.MappingName = "place11"
        place11.HeaderText = ListBox10.Items(11)
        place11.NullText = ""
        place11.Width = 70
        TableStyle.GridColumnStyles.Add(place11)
        Dim place12 As New DataGridTextBoxColumn
        place12.MappingName = "place12"
        place12.HeaderText = ListBox10.Items(12)
        place12.NullText = ""
        place12.Width = 70
        TableStyle.GridColumnStyles.Add(place12)
        ' place13 is the last styled column in this variant, so ListBox10 needs at least 14 items.
        ' No style is created here for place14 or any later place column.
        Dim place13 As New DataGridTextBoxColumn
        place13.MappingName = "place13"
        place13.HeaderText = ListBox10.Items(13)
        place13.NullText = ""
        place13.Width = 70
        TableStyle.GridColumnStyles.Add(place13)
        ' Because the style object is created anew on each call and TableStyles was cleared at the
        ' top, this is the only style for the table after the call, whichever variant ran before.
        Me.DataGrid1.TableStyles.Add(TableStyle)
    End Sub
    Private Sub DisplayResults191()
        ' This differs from DisplayResults190 only by stopping one place column earlier, at
        ' place12. It therefore needs 13 ListBox10 items (0 to 12), and its styled width is 370 +
        ' 13 × 70 = 1280 pixels, using the same fixed captions and widths as DisplayResults190.
        Me.DataGrid1.TableStyles.Clear()
        ' Assign the table to the DataGrid component.
        Me.DataGrid1.DataSource = Me.data_set.Tables(0)
        Dim TableStyle As New System.Windows.Forms.DataGridTableStyle
        TableStyle.MappingName = Me.data_set.Tables(0).TableName
        TableStyle.BackColor = System.Drawing.Color.White
        TableStyle.AlternatingBackColor = System.Drawing.Color.Lavender
        TableStyle.ForeColor = System.Drawing.Color.Black
        TableStyle.GridLineColor = System.Drawing.Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = System.Drawing.Color.Lavender
        TableStyle.HeaderForeColor = System.Drawing.Color.Black
        TableStyle.AllowSorting = True
        TableStyle.RowHeaderWidth = 15

        ' The leading columns repeat DisplayResults190 exactly: numb is 90, name is 180, amo is
        ' 100 and unite is 70. This keeps the two narrow variants aligned column for column up to
        ' place12.
        Dim nums As New DataGridTextBoxColumn
        nums.MappingName = "numb"
        nums.HeaderText = "رمز المادة"
        nums.NullText = ""
        nums.Width = 90
        TableStyle.GridColumnStyles.Add(nums)
        Dim names As New DataGridTextBoxColumn
        names.MappingName = "name"
        names.HeaderText = "اسم المادة"
        names.NullText = ""
        names.Width = 180
        TableStyle.GridColumnStyles.Add(names)
        Dim count As New DataGridTextBoxColumn
        count.MappingName = "amo"
        count.HeaderText = "مجموع الكمية"
        count.NullText = ""
        count.Width = 100
        TableStyle.GridColumnStyles.Add(count)
        Dim unite As New DataGridTextBoxColumn
        unite.MappingName = "unite"
        unite.HeaderText = "الوحدة"
        unite.NullText = ""
        unite.Width = 70
        TableStyle.GridColumnStyles.Add(unite)
        ' As in the other variants, each place header is the ListBox10 entry at the same position,
        ' so the order of items in ListBox10 decides which caption sits over which place column.
        Dim place As New DataGridTextBoxColumn
        place.MappingName = "place"
        place.HeaderText = ListBox10.Items(0)
        place.NullText = ""
        place.Width = 70
        TableStyle.GridColumnStyles.Add(place)
        Dim place1 As New DataGridTextBoxColumn
        place1.MappingName = "place1"
        place1.HeaderText = ListBox10.Items(1)
        place1.NullText = ""
        place1.Width = 70
        TableStyle.GridColumnStyles.Add(place1)
        Dim place2 As New DataGridTextBoxColumn
        place2.MappingName = "place2"
        place2.HeaderText = ListBox10.Items(2)
        place2.NullText = ""
        place2.Width = 70
        TableStyle.GridColumnStyles.Add(place2)
        Dim place3 As New DataGridTextBoxColumn
        place3.MappingName = "place3"
        place3.HeaderText = ListBox10.Items(3)
        place3.NullText = ""
        place3.Width = 70
        TableStyle.GridColumnStyles.Add(place3)
        Dim place4 As New DataGridTextBoxColumn
        place4.MappingName = "place4"
        place4.HeaderText = ListBox10.Items(4)
        place4.NullText = ""
        place4.Width = 70
        TableStyle.GridColumnStyles.Add(place4)
        Dim place5 As New DataGridTextBoxColumn
        place5.MappingName = "place5"
        place5.HeaderText = ListBox10.Items(5)
        place5.NullText = ""
        place5.Width = 70
        TableStyle.GridColumnStyles.Add(place5)
        Dim place6 As New DataGridTextBoxColumn
        place6.MappingName = "place6"
        place6.HeaderText = ListBox10.Items(6)
        place6.NullText = ""
        place6.Width = 70
        TableStyle.GridColumnStyles.Add(place6)
        Dim place7 As New DataGridTextBoxColumn
        place7.MappingName = "place7"
        place7.HeaderText = ListBox10.Items(7)
        place7.NullText = ""
        place7.Width = 70
        TableStyle.GridColumnStyles.Add(place7)
        Dim place8 As New DataGridTextBoxColumn
        place8.MappingName = "place8"
        place8.HeaderText = ListBox10.Items(8)
        place8.NullText = ""
        place8.Width = 70
        TableStyle.GridColumnStyles.Add(place8)
        Dim place9 As New DataGridTextBoxColumn
        place9.MappingName = "place9"
        place9.HeaderText = ListBox10.Items(9)
        place9.NullText = ""
        place9.Width = 70
        TableStyle.GridColumnStyles.Add(place9)
        Dim place10 As New DataGridTextBoxColumn
        place10.MappingName = "place10"
        place10.HeaderText = ListBox10.Items(10)
        place10.NullText = ""
        place10.Width = 70
        TableStyle.GridColumnStyles.Add(place10)
        Dim place11 As New DataGridTextBoxColumn
        place11.MappingName = "place11"
        place11.HeaderText = ListBox10.Items(11)
        place11.NullText = ""
        place11.Width = 70
        TableStyle.GridColumnStyles.Add(place11)
        ' place12, headed by item 12, is the final place column here. With fewer than 13 ListBox10
        ' entries, this line or an earlier one throws before the style is attached.
        Dim place12 As New DataGridTextBoxColumn
        place12.MappingName = "place12"
        place12.HeaderText = ListBox10.Items(12)
        place12.NullText = ""
        place12.Width = 70
        TableStyle.GridColumnStyles.Add(place12)
        ' After this call the grid shows only the fifteen styled columns laid out above, and any
        ' later call to one of the other variants replaces this style entirely.
        Me.DataGrid1.TableStyles.Add(TableStyle)
    End Sub

End Class
