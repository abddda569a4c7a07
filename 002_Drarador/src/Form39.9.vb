' Sets up how DataGrid1 shows the first table of data_set, in four variants that differ only in
' how many location columns they include and how wide the columns are. Each variant clears the
' grid's existing styles, binds the table, then builds one DataGridTableStyle whose MappingName is
' that table's name, so the grid applies it. Every variant starts with the same four columns
' (material, place16, amo, unite) under fixed Arabic headers. These are followed by location
' columns whose headers are read by position from ListBox10.Items. Before any variant runs,
' data_set must hold at least one table and ListBox10 must hold as many items as that variant
' reads.
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows seventeen location columns at 150 pixels each: place through place15 take their
    ''' headers from Items(0) to Items(15), and place17 takes Items(16). ListBox10 needs at least 17
    ''' items. With fewer, reading the missing index throws ArgumentOutOfRangeException before the
    ''' style is added, which leaves the grid bound with no style, so it falls back to its default
    ''' columns.
    ''' </summary>
    Private Sub DisplayResults19413()
        ' Clearing first is needed because the style added at the end has the same MappingName as
        ' any style left by an earlier call. The collection rejects a second style with a mapping
        ' name it already holds.
        DataGrid1.TableStyles.Clear()
        ' Only Tables(0) is displayed; the grid picks the style whose MappingName equals this
        ' table's TableName.
        DataGrid1.DataSource = data_set.Tables(0)

        ' Built fresh on each call, so nothing from another variant's column list carries over.
        Dim table_style As New DataGridTableStyle
        ' If this name did not match the bound table, the grid would ignore the style and show
        ' every column with default settings.
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.Lavender
        table_style.HeaderForeColor = Color.Black
        ' Lets the user sort rows by clicking a column header.
        table_style.AllowSorting = True
        table_style.RowHeaderWidth = 15

        ' Only columns added to GridColumnStyles are displayed, in the order of these Add calls;
        ' table columns with no style here stay hidden.
        Dim col0 As New DataGridTextBoxColumn
        col0.MappingName = "material"
        col0.HeaderText = "اسم المادة"
        ' An empty NullText shows DBNull cells as blank instead of the default "(null)".
        col0.NullText = ""
        col0.Width = 180
        table_style.GridColumnStyles.Add(col0)

        ' place16 is placed second under the purchase-quantity header, which is why the location
        ' run below skips it.
        Dim col0p As New DataGridTextBoxColumn
        col0p.MappingName = "place16"
        col0p.HeaderText = "كمية الشراء"
        col0p.NullText = ""
        col0p.Width = 75
        table_style.GridColumnStyles.Add(col0p)

        Dim cola As New DataGridTextBoxColumn
        cola.MappingName = "amo"
        cola.HeaderText = "الكمية الحالية"
        cola.NullText = ""
        cola.Width = 75
        table_style.GridColumnStyles.Add(cola)

        Dim colb As New DataGridTextBoxColumn
        colb.MappingName = "unite"
        colb.HeaderText = "الوحدة"
        colb.NullText = ""
        colb.Width = 75
        table_style.GridColumnStyles.Add(colb)

        Dim colc As New DataGridTextBoxColumn
        colc.MappingName = "place"
        ' Location headers come by position from ListBox10, so the list's item order must follow
        ' the column order place, place1, place2 and so on. Items returns Object, which is
        ' converted to the header string on assignment.
        colc.HeaderText = ListBox10.Items(0)
        colc.NullText = ""
        colc.Width = 150
        table_style.GridColumnStyles.Add(colc)

        Dim cold As New DataGridTextBoxColumn
        cold.MappingName = "place1"
        cold.HeaderText = ListBox10.Items(1)
        cold.NullText = ""
        cold.Width = 150
        table_style.GridColumnStyles.Add(cold)

        Dim cole As New DataGridTextBoxColumn
        cole.MappingName = "place2"
        cole.HeaderText = ListBox10.Items(2)
        cole.NullText = ""
        cole.Width = 150
        table_style.GridColumnStyles.Add(cole)

        Dim colg As New DataGridTextBoxColumn
        colg.MappingName = "place3"
        colg.HeaderText = ListBox10.Items(3)
        colg.NullText = ""
        colg.Width = 150
        table_style.GridColumnStyles.Add(colg)

        Dim colh As New DataGridTextBoxColumn
        colh.MappingName = "place4"
        colh.HeaderText = ListBox10.Items(4)
        colh.NullText = ""
        colh.Width = 150
        table_style.GridColumnStyles.Add(colh)

        Dim colj As New DataGridTextBoxColumn
        colj.MappingName = "place5"
        colj.HeaderText = ListBox10.Items(5)
        colj.NullText = ""
        colj.Width = 150
        table_style.GridColumnStyles.Add(colj)

        Dim colk As New DataGridTextBoxColumn
        colk.MappingName = "place6"
        colk.HeaderText = ListBox10.Items(6)
        colk.NullText = ""
        colk.Width = 150
        table_style.GridColumnStyles.Add(colk)

        Dim coll As New DataGridTextBoxColumn
        coll.MappingName = "place7"
        coll.HeaderText = ListBox10.Items(7)
        coll.NullText = ""
        coll.Width = 150
        table_style.GridColumnStyles.Add(coll)

        Dim colm As New DataGridTextBoxColumn
        colm.MappingName = "place8"
        colm.HeaderText = ListBox10.Items(8)
        colm.NullText = ""
        colm.Width = 150
        table_style.GridColumnStyles.Add(colm)

        Dim coln As New DataGridTextBoxColumn
        coln.MappingName = "place9"
        coln.HeaderText = ListBox10.Items(9)
        coln.NullText = ""
        coln.Width = 150
        table_style.GridColumnStyles.Add(coln)

        Dim col_m As New DataGridTextBoxColumn
        col_m.MappingName = "place10"
        col_m.HeaderText = ListBox10.Items(10)
        col_m.NullText = ""
        col_m.Width = 150
        table_style.GridColumnStyles.Add(col_m)

        Dim col_n As New DataGridTextBoxColumn
        col_n.MappingName = "place11"
        col_n.HeaderText = ListBox10.Items(11)
        col_n.NullText = ""
        col_n.Width = 150
        table_style.GridColumnStyles.Add(col_n)

        Dim col_o As New DataGridTextBoxColumn
        col_o.MappingName = "place12"
        col_o.HeaderText = ListBox10.Items(12)
        col_o.NullText = ""
        col_o.Width = 150
        table_style.GridColumnStyles.Add(col_o)

        Dim col_p As New DataGridTextBoxColumn
        col_p.MappingName = "place13"
        col_p.HeaderText = ListBox10.Items(13)
        col_p.NullText = ""
        col_p.Width = 150
        table_style.GridColumnStyles.Add(col_p)

        Dim col_q As New DataGridTextBoxColumn
        col_q.MappingName = "place14"
        col_q.HeaderText = ListBox10.Items(14)
        col_q.NullText = ""
        col_q.Width = 150
        table_style.GridColumnStyles.Add(col_q)

        Dim col_q1 As New DataGridTextBoxColumn
        col_q1.MappingName = "place15"
        col_q1.HeaderText = ListBox10.Items(15)
        col_q1.NullText = ""
        col_q1.Width = 150
        table_style.GridColumnStyles.Add(col_q1)

        Dim col_p1 As New DataGridTextBoxColumn
        ' Index and column number part ways here because place16 already appears as the second
        ' column, so Items(16) labels place17. With 17 list items, Items(0) to Items(15) cover
        ' place to place15 and Items(16) covers place17.
        col_p1.MappingName = "place17"
        col_p1.HeaderText = ListBox10.Items(16)
        col_p1.NullText = ""
        col_p1.Width = 150
        table_style.GridColumnStyles.Add(col_p1)

        ' Total width is 180 + 3 × 75 + 17 × 150 = 2955 pixels, so the grid scrolls horizontally
        ' whenever the window is narrower than that.
        DataGrid1.TableStyles.Add(table_style)
    End Sub
    ''' <summary>
    ''' Same layout as DisplayResults19413 plus one more location column, place18 headed by
    ''' Items(17), so ListBox10 needs at least 18 items here. Total width becomes 2955 + 150 = 3105
    ''' pixels.
    ''' </summary>
    Private Sub DisplayResults19412()
        ' Must run before the Add at the end, for the same duplicate-mapping reason as in the
        ' seventeen-column variant.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim table_style As New DataGridTableStyle
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.Lavender
        table_style.HeaderForeColor = Color.Black
        table_style.AllowSorting = True
        table_style.RowHeaderWidth = 15

        Dim col0 As New DataGridTextBoxColumn
        col0.MappingName = "material"
        col0.HeaderText = "اسم المادة"
        col0.NullText = ""
        col0.Width = 180
        table_style.GridColumnStyles.Add(col0)

        Dim col0p As New DataGridTextBoxColumn
        col0p.MappingName = "place16"
        col0p.HeaderText = "كمية الشراء"
        col0p.NullText = ""
        col0p.Width = 75
        table_style.GridColumnStyles.Add(col0p)

        Dim cola As New DataGridTextBoxColumn
        cola.MappingName = "amo"
        cola.HeaderText = "الكمية الحالية"
        cola.NullText = ""
        cola.Width = 75
        table_style.GridColumnStyles.Add(cola)

        Dim colb As New DataGridTextBoxColumn
        colb.MappingName = "unite"
        colb.HeaderText = "الوحدة"
        colb.NullText = ""
        colb.Width = 75
        table_style.GridColumnStyles.Add(colb)

        Dim colc As New DataGridTextBoxColumn
        colc.MappingName = "place"
        ' Items(0) to Items(15) line up with place to place15 exactly as in the seventeen-column
        ' variant.
        colc.HeaderText = ListBox10.Items(0)
        colc.NullText = ""
        colc.Width = 150
        table_style.GridColumnStyles.Add(colc)

        Dim cold As New DataGridTextBoxColumn
        cold.MappingName = "place1"
        cold.HeaderText = ListBox10.Items(1)
        cold.NullText = ""
        cold.Width = 150
        table_style.GridColumnStyles.Add(cold)

        Dim cole As New DataGridTextBoxColumn
        cole.MappingName = "place2"
        cole.HeaderText = ListBox10.Items(2)
        cole.NullText = ""
        cole.Width = 150
        table_style.GridColumnStyles.Add(cole)

        Dim colg As New DataGridTextBoxColumn
        colg.MappingName = "place3"
        colg.HeaderText = ListBox10.Items(3)
        colg.NullText = ""
        colg.Width = 150
        table_style.GridColumnStyles.Add(colg)

        Dim colh As New DataGridTextBoxColumn
        colh.MappingName = "place4"
        colh.HeaderText = ListBox10.Items(4)
        colh.NullText = ""
        colh.Width = 150
        table_style.GridColumnStyles.Add(colh)

        Dim colj As New DataGridTextBoxColumn
        colj.MappingName = "place5"
        colj.HeaderText = ListBox10.Items(5)
        colj.NullText = ""
        colj.Width = 150
        table_style.GridColumnStyles.Add(colj)

        Dim colk As New DataGridTextBoxColumn
        colk.MappingName = "place6"
        colk.HeaderText = ListBox10.Items(6)
        colk.NullText = ""
        colk.Width = 150
        table_style.GridColumnStyles.Add(colk)

        Dim coll As New DataGridTextBoxColumn
        coll.MappingName = "place7"
        coll.HeaderText = ListBox10.Items(7)
        coll.NullText = ""
        coll.Width = 150
        table_style.GridColumnStyles.Add(coll)

        Dim colm As New DataGridTextBoxColumn
        colm.MappingName = "place8"
        colm.HeaderText = ListBox10.Items(8)
        colm.NullText = ""
        colm.Width = 150
        table_style.GridColumnStyles.Add(colm)

        Dim coln As New DataGridTextBoxColumn
        coln.MappingName = "place9"
        coln.HeaderText = ListBox10.Items(9)
        coln.NullText = ""
        coln.Width = 150
        table_style.GridColumnStyles.Add(coln)

        Dim col_m As New DataGridTextBoxColumn
        col_m.MappingName = "place10"
        col_m.HeaderText = ListBox10.Items(10)
        col_m.NullText = ""
        col_m.Width = 150
        table_style.GridColumnStyles.Add(col_m)

        Dim col_n As New DataGridTextBoxColumn
        col_n.MappingName = "place11"
        col_n.HeaderText = ListBox10.Items(11)
        col_n.NullText = ""
        col_n.Width = 150
        table_style.GridColumnStyles.Add(col_n)

        Dim col_o As New DataGridTextBoxColumn
        col_o.MappingName = "place12"
        col_o.HeaderText = ListBox10.Items(12)
        col_o.NullText = ""
        col_o.Width = 150
        table_style.GridColumnStyles.Add(col_o)

        Dim col_p As New DataGridTextBoxColumn
        col_p.MappingName = "place13"
        col_p.HeaderText = ListBox10.Items(13)
        col_p.NullText = ""
        col_p.Width = 150
        table_style.GridColumnStyles.Add(col_p)

        Dim col_q As New DataGridTextBoxColumn
        col_q.MappingName = "place14"
        col_q.HeaderText = ListBox10.Items(14)
        col_q.NullText = ""
        col_q.Width = 150
        table_style.GridColumnStyles.Add(col_q)

        Dim col_q1 As New DataGridTextBoxColumn
        col_q1.MappingName = "place15"
        col_q1.HeaderText = ListBox10.Items(15)
        col_q1.NullText = ""
        col_q1.Width = 150
        table_style.GridColumnStyles.Add(col_q1)

        Dim col_p1 As New DataGridTextBoxColumn
        ' Same offset as elsewhere: place17 uses Items(16) and place18 uses Items(17), each one
        ' below its column number because place16 is the fixed second column.
        col_p1.MappingName = "place17"
        col_p1.HeaderText = ListBox10.Items(16)
        col_p1.NullText = ""
        col_p1.Width = 150
        table_style.GridColumnStyles.Add(col_p1)

        Dim col_q3 As New DataGridTextBoxColumn
        col_q3.MappingName = "place18"
        col_q3.HeaderText = ListBox10.Items(17)
        col_q3.NullText = ""
        col_q3.Width = 150
        table_style.GridColumnStyles.Add(col_q3)

        ' The style applies to whichever table is bound at this moment, because its MappingName
        ' was read from that same table above.
        DataGrid1.TableStyles.Add(table_style)
    End Sub
    ''' <summary>
    ''' Compact variant with only three location columns (place, place1, place2 from Items(0) to
    ''' Items(2)) at 80 pixels, and wider fixed columns. Total width is 360 + 2 × 125 + 75 + 3 × 80
    ''' = 925 pixels. Only three ListBox10 items are read, so a shorter list is enough for this
    ''' variant.
    ''' </summary>
    Private Sub DisplayResults1942()
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim table_style As New DataGridTableStyle
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.Lavender
        table_style.HeaderForeColor = Color.Black
        table_style.AllowSorting = True
        table_style.RowHeaderWidth = 15

        Dim col0 As New DataGridTextBoxColumn
        col0.MappingName = "material"
        col0.HeaderText = "اسم المادة"
        col0.NullText = ""
        ' Material is 360 pixels here, double the 180 used by the wide variants.
        col0.Width = 360
        table_style.GridColumnStyles.Add(col0)

        Dim col0p As New DataGridTextBoxColumn
        col0p.MappingName = "place16"
        col0p.HeaderText = "كمية الشراء"
        col0p.NullText = ""
        ' Both quantity columns widen to 125 pixels here, up from 75 in the wide variants.
        col0p.Width = 125
        table_style.GridColumnStyles.Add(col0p)

        Dim cola As New DataGridTextBoxColumn
        cola.MappingName = "amo"
        cola.HeaderText = "الكمية الحالية"
        cola.NullText = ""
        cola.Width = 125
        table_style.GridColumnStyles.Add(cola)

        Dim colb As New DataGridTextBoxColumn
        colb.MappingName = "unite"
        colb.HeaderText = "الوحدة"
        colb.NullText = ""
        colb.Width = 75
        table_style.GridColumnStyles.Add(colb)

        Dim colc As New DataGridTextBoxColumn
        colc.MappingName = "place"
        ' Header indices still match column numbers here because the run stops before place16.
        colc.HeaderText = ListBox10.Items(0)
        colc.NullText = ""
        colc.Width = 80
        table_style.GridColumnStyles.Add(colc)

        Dim cold As New DataGridTextBoxColumn
        cold.MappingName = "place1"
        cold.HeaderText = ListBox10.Items(1)
        cold.NullText = ""
        cold.Width = 80
        table_style.GridColumnStyles.Add(cold)

        Dim cole As New DataGridTextBoxColumn
        cole.MappingName = "place2"
        cole.HeaderText = ListBox10.Items(2)
        cole.NullText = ""
        cole.Width = 80
        table_style.GridColumnStyles.Add(cole)

        ' Any location columns after place2 in the table stay hidden, because this style has no
        ' column for them.
        DataGrid1.TableStyles.Add(table_style)
    End Sub
    ''' <summary>
    ''' Two-location variant: place and place1 take their headers from Items(0) and Items(1), so
    ''' ListBox10 needs at least two items. Material widens to 455, giving a total of 455 + 2 × 125
    ''' + 75 + 2 × 80 = 940 pixels, close to the 925 of the three-location layout.
    ''' </summary>
    Private Sub DisplayResults1943()
        ' Clearing keeps this variant's style from colliding with one left by any other variant,
        ' since all four map the same table name.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim table_style As New DataGridTableStyle
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.Lavender
        table_style.HeaderForeColor = Color.Black
        table_style.AllowSorting = True
        table_style.RowHeaderWidth = 15

        Dim col0 As New DataGridTextBoxColumn
        col0.MappingName = "material"
        col0.HeaderText = "اسم المادة"
        col0.NullText = ""
        col0.Width = 455
        table_style.GridColumnStyles.Add(col0)

        Dim col0p As New DataGridTextBoxColumn
        col0p.MappingName = "place16"
        col0p.HeaderText = "كمية الشراء"
        col0p.NullText = ""
        col0p.Width = 125
        table_style.GridColumnStyles.Add(col0p)

        Dim cola As New DataGridTextBoxColumn
        cola.MappingName = "amo"
        cola.HeaderText = "الكمية الحالية"
        cola.NullText = ""
        cola.Width = 125
        table_style.GridColumnStyles.Add(cola)

        Dim colb As New DataGridTextBoxColumn
        colb.MappingName = "unite"
        colb.HeaderText = "الوحدة"
        colb.NullText = ""
        colb.Width = 75
        table_style.GridColumnStyles.Add(colb)

        Dim colc As New DataGridTextBoxColumn
        colc.MappingName = "place"
        colc.HeaderText = ListBox10.Items(0)
        colc.NullText = ""
        colc.Width = 80
        table_style.GridColumnStyles.Add(colc)

        Dim cold As New DataGridTextBoxColumn
        cold.MappingName = "place1"
        cold.HeaderText = ListBox10.Items(1)
        cold.NullText = ""
        cold.Width = 80
        table_style.GridColumnStyles.Add(cold)

        ' Only place and place1 appear; place2 and every later location column get no style and
        ' stay hidden.
        DataGrid1.TableStyles.Add(table_style)
    End Sub

End Class
