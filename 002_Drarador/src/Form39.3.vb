' Restyles the form's DataGrid1 for several result layouts of the first table in data_set, with
' one Private method per layout. Every method runs the same steps in the same order. It clears the
' old table styles, binds the grid to data_set.Tables(0) and builds one DataGridTableStyle keyed
' to that table's name with a shared colour scheme. It then adds text-box column styles in display
' order and attaches the style. The methods share data_set and DataGrid1 with the rest of the
' partial class, so data_set must already hold a filled first table when any of them runs. Several
' layouts take column headers from ListBox10 items, so that list must be filled beforehand too.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

#Region "as Form1"
    ''' <summary>
    ''' Shows six columns: material, amo, unite, pricing, sumprice and place. Their fixed widths add
    ''' up to 260+75+85+110+110+100 = 740 pixels, plus the 15-pixel row header. Columns of the table
    ''' that are not listed here stay hidden while this style applies.
    ''' </summary>
    Private Sub DisplayResults17()
        ' Clearing first matters because every method here adds a style with the same mapping
        ' name, the table's name, and the styles collection refuses a second style whose mapping
        ' name is already present. Clearing also drops the previous layout's column set.
        Me.DataGrid1.TableStyles.Clear()
        ' Reads Tables(0) of the shared data_set, so an empty Tables collection makes this line
        ' throw. The style attached at the end takes effect for this bound table because its
        ' MappingName matches.
        Me.DataGrid1.DataSource = data_set.Tables(0)
        ' Create the default table style for data_set.Tables(0).
        Dim ts0 As New DataGridTableStyle
        ' The grid applies a table style only when its MappingName equals the bound table's
        ' TableName. With any other name the grid falls back to showing every column with default
        ' formatting.
        ts0.MappingName = data_set.Tables(0).TableName
        ts0.BackColor = Color.White
        ' Headers and alternate rows share the same light colour against white, so neighbouring
        ' rows are told apart by the alternating fill.
        ts0.AlternatingBackColor = Color.Lavender
        ts0.ForeColor = Color.Black
        ts0.GridLineColor = Color.OldLace
        ts0.GridLineStyle = DataGridLineStyle.Solid
        ts0.HeaderBackColor = Color.Lavender
        ts0.HeaderForeColor = Color.Black
        ' Lets the user click a column header to reorder the displayed rows by that column.
        ts0.AllowSorting = True
        ' Keeps the row selector strip narrow so that more of the width goes to data columns.
        ts0.RowHeaderWidth = 15
        Dim dgcs0 As New DataGridTextBoxColumn
        ' MappingName must match a column name in Tables(0) exactly. A column style whose name
        ' matches no column is simply not shown.
        dgcs0.MappingName = "material"
        dgcs0.HeaderText = "اسم المادة"
        ' An empty NullText shows DBNull cells as blank instead of the grid's default "(null)"
        ' placeholder.
        dgcs0.NullText = ""
        dgcs0.Width = 260
        ts0.GridColumnStyles.Add(dgcs0)
        Dim dgcs1 As New DataGridTextBoxColumn
        dgcs1.MappingName = "amo"
        dgcs1.HeaderText = "الكمية"
        dgcs1.NullText = ""
        dgcs1.Width = 75
        ts0.GridColumnStyles.Add(dgcs1)
        Dim dgcs2 As New DataGridTextBoxColumn
        dgcs2.MappingName = "unite"
        dgcs2.HeaderText = "الوحدة"
        dgcs2.NullText = ""
        dgcs2.Width = 85
        ts0.GridColumnStyles.Add(dgcs2)

        Dim dgcs4 As New DataGridTextBoxColumn
        ' pricing and sumprice get the same 110-pixel width, so the two money-style columns line
        ' up evenly.
        dgcs4.MappingName = "pricing"
        dgcs4.HeaderText = "المستهلك"
        dgcs4.NullText = ""
        dgcs4.Width = 110
        ts0.GridColumnStyles.Add(dgcs4)

        Dim dgcs5 As New DataGridTextBoxColumn
        dgcs5.MappingName = "sumprice"
        dgcs5.HeaderText = "الاجمالي"
        dgcs5.NullText = ""
        dgcs5.Width = 110
        ts0.GridColumnStyles.Add(dgcs5)

        Dim dgcs6 As New DataGridTextBoxColumn
        dgcs6.MappingName = "place"
        dgcs6.HeaderText = "المستودع"
        dgcs6.NullText = ""
        dgcs6.Width = 100
        ts0.GridColumnStyles.Add(dgcs6)


        ' The style is attached only after all its column styles are added, so the grid lays out
        ' the complete column set at once.
        Me.DataGrid1.TableStyles.Add(ts0)
    End Sub
    ''' <summary>
    ''' Shows numb, name, place and unite, with widths 170+400+100+100 = 770 pixels. The place
    ''' column here carries the same header text that DisplayResults17 gives to amo.
    ''' </summary>
    Private Sub DisplayResults18()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        ' Create the default table style for data_set.Tables(0).
        Dim ts0 As New DataGridTableStyle
        ts0.MappingName = data_set.Tables(0).TableName
        ts0.BackColor = Color.White
        ts0.AlternatingBackColor = Color.Lavender
        ts0.ForeColor = Color.Black
        ts0.GridLineColor = Color.OldLace
        ts0.GridLineStyle = DataGridLineStyle.Solid
        ts0.HeaderBackColor = Color.Lavender
        ts0.HeaderForeColor = Color.Black
        ts0.AllowSorting = True
        ts0.RowHeaderWidth = 15
        Dim Ngcs666 As New DataGridTextBoxColumn
        ' numb is added first, so the code column leads this layout. The differently named
        ' variable is an ordinary text-box column style like the others.
        Ngcs666.MappingName = "numb"
        Ngcs666.HeaderText = "رمز المادة"
        Ngcs666.NullText = ""
        Ngcs666.Width = 170
        ts0.GridColumnStyles.Add(Ngcs666)
        Dim dgcs0 As New DataGridTextBoxColumn
        dgcs0.MappingName = "name"
        dgcs0.HeaderText = "اسم المادة"
        dgcs0.NullText = ""
        dgcs0.Width = 400
        ts0.GridColumnStyles.Add(dgcs0)
        Dim dgcs1 As New DataGridTextBoxColumn
        dgcs1.MappingName = "place"
        dgcs1.HeaderText = "الكمية"
        dgcs1.NullText = ""
        dgcs1.Width = 100
        ts0.GridColumnStyles.Add(dgcs1)
        Dim dgcs2 As New DataGridTextBoxColumn
        dgcs2.MappingName = "unite"
        dgcs2.HeaderText = "الوحدة"
        dgcs2.NullText = ""
        dgcs2.Width = 100
        ts0.GridColumnStyles.Add(dgcs2)

        Me.DataGrid1.TableStyles.Add(ts0)
    End Sub
    ''' <summary>
    ''' Single-place layout: numb, name and unite at fixed widths, then one place column whose
    ''' header comes from ListBox10. The total is 120+350+80+100 = 650 pixels.
    ''' </summary>
    Private Sub DisplayResults28()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        ' Create the default table style for data_set.Tables(0).
        Dim ts0 As New DataGridTableStyle
        ts0.MappingName = data_set.Tables(0).TableName
        ts0.BackColor = Color.White
        ts0.AlternatingBackColor = Color.Lavender
        ts0.ForeColor = Color.Black
        ts0.GridLineColor = Color.OldLace
        ts0.GridLineStyle = DataGridLineStyle.Solid
        ts0.HeaderBackColor = Color.Lavender
        ts0.HeaderForeColor = Color.Black
        ts0.AllowSorting = True
        ts0.RowHeaderWidth = 15
        Dim Ngcs666 As New DataGridTextBoxColumn
        Ngcs666.MappingName = "numb"
        Ngcs666.HeaderText = "رمز المادة"
        Ngcs666.NullText = ""
        Ngcs666.Width = 120
        ts0.GridColumnStyles.Add(Ngcs666)
        Dim dgcs0 As New DataGridTextBoxColumn
        dgcs0.MappingName = "name"
        dgcs0.HeaderText = "اسم المادة"
        dgcs0.NullText = ""
        dgcs0.Width = 350
        ts0.GridColumnStyles.Add(dgcs0)

        Dim dgcs2 As New DataGridTextBoxColumn
        dgcs2.MappingName = "unite"
        dgcs2.HeaderText = "الوحدة"
        dgcs2.NullText = ""
        dgcs2.Width = 80
        ts0.GridColumnStyles.Add(dgcs2)


        Dim dgcs17 As New DataGridTextBoxColumn
        dgcs17.MappingName = "place"
        ' Items returns an Object that is turned into header text by implicit conversion.
        ' ListBox10 must hold at least one item, or this index throws ArgumentOutOfRangeException.
        ' The header keeps whatever text the item had when the method ran and does not follow
        ' later list changes.
        dgcs17.HeaderText = ListBox10.Items(0)
        dgcs17.NullText = ""
        dgcs17.Width = 100
        ts0.GridColumnStyles.Add(dgcs17)
        Me.DataGrid1.TableStyles.Add(ts0)
    End Sub
    ''' <summary>
    ''' Shows material, place16, amo and unite, with material given 600 pixels. The total is
    ''' 600+120+120+110 = 950, the widest layout here, and no column header comes from ListBox10.
    ''' </summary>
    Private Sub DisplayResults118()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        ' Create the default table style for data_set.Tables(0).
        Dim ts0 As New DataGridTableStyle
        ts0.MappingName = data_set.Tables(0).TableName
        ts0.BackColor = Color.White
        ts0.AlternatingBackColor = Color.Lavender
        ts0.ForeColor = Color.Black
        ts0.GridLineColor = Color.OldLace
        ts0.GridLineStyle = DataGridLineStyle.Solid
        ts0.HeaderBackColor = Color.Lavender
        ts0.HeaderForeColor = Color.Black
        ts0.AllowSorting = True
        ts0.RowHeaderWidth = 15
        Dim dgcs0 As New DataGridTextBoxColumn
        dgcs0.MappingName = "material"
        dgcs0.HeaderText = "اسم المادة"
        dgcs0.NullText = ""
        dgcs0.Width = 600
        ts0.GridColumnStyles.Add(dgcs0)
        Dim dgcs1 As New DataGridTextBoxColumn
        ' place16 must exist as a column name in Tables(0). Its header sits beside the amo column
        ' that follows, so the two quantity headers appear next to each other.
        dgcs1.MappingName = "place16"
        dgcs1.HeaderText = "كمية الشراء"
        dgcs1.NullText = ""
        dgcs1.Width = 120
        ts0.GridColumnStyles.Add(dgcs1)
        Dim dgcs2 As New DataGridTextBoxColumn
        dgcs2.MappingName = "amo"
        dgcs2.HeaderText = "الكمية الحالية"
        dgcs2.NullText = ""
        dgcs2.Width = 120
        ts0.GridColumnStyles.Add(dgcs2)
        Dim dgcs15 As New DataGridTextBoxColumn
        dgcs15.MappingName = "unite"
        dgcs15.HeaderText = "الوحدة"
        dgcs15.NullText = ""
        dgcs15.Width = 110
        ts0.GridColumnStyles.Add(dgcs15)

        Me.DataGrid1.TableStyles.Add(ts0)
    End Sub
    ''' <summary>
    ''' Two-place layout: numb, name, amo and unite, then place and place1 headed by ListBox10 items
    ''' 0 and 1. The widths are 90+250+100+70+70+70 = 650 pixels.
    ''' </summary>
    Private Sub DisplayResults181()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        ' Create the default table style for data_set.Tables(0).
        Dim ts0 As New DataGridTableStyle
        ts0.MappingName = data_set.Tables(0).TableName
        ts0.BackColor = Color.White
        ts0.AlternatingBackColor = Color.Lavender
        ts0.ForeColor = Color.Black
        ts0.GridLineColor = Color.OldLace
        ts0.GridLineStyle = DataGridLineStyle.Solid
        ts0.HeaderBackColor = Color.Lavender
        ts0.HeaderForeColor = Color.Black
        ts0.AllowSorting = True
        ts0.RowHeaderWidth = 15
        Dim Ngcs666 As New DataGridTextBoxColumn
        Ngcs666.MappingName = "numb"
        Ngcs666.HeaderText = "رمز المادة"
        Ngcs666.NullText = ""
        Ngcs666.Width = 90
        ts0.GridColumnStyles.Add(Ngcs666)
        Dim dgcs0 As New DataGridTextBoxColumn
        dgcs0.MappingName = "name"
        dgcs0.HeaderText = "اسم المادة"
        dgcs0.NullText = ""
        dgcs0.Width = 250
        ts0.GridColumnStyles.Add(dgcs0)
        Dim dgcs1 As New DataGridTextBoxColumn
        dgcs1.MappingName = "amo"
        dgcs1.HeaderText = "مجموع الكمية"
        dgcs1.NullText = ""
        dgcs1.Width = 100
        ts0.GridColumnStyles.Add(dgcs1)
        Dim dgcs15 As New DataGridTextBoxColumn
        dgcs15.MappingName = "unite"
        dgcs15.HeaderText = "الوحدة"
        dgcs15.NullText = ""
        dgcs15.Width = 70
        ts0.GridColumnStyles.Add(dgcs15)
        Dim dgcs16 As New DataGridTextBoxColumn
        ' Mapping names pair with list indices: plain place takes item 0, and placeN takes item N
        ' in this and the following layouts.
        dgcs16.MappingName = "place"
        dgcs16.HeaderText = ListBox10.Items(0)
        dgcs16.NullText = ""
        dgcs16.Width = 70
        ts0.GridColumnStyles.Add(dgcs16)
        Dim dgcs17 As New DataGridTextBoxColumn
        dgcs17.MappingName = "place1"
        ' Index 1 requires ListBox10 to hold at least two items when this method runs.
        dgcs17.HeaderText = ListBox10.Items(1)
        dgcs17.NullText = ""
        dgcs17.Width = 70
        ts0.GridColumnStyles.Add(dgcs17)
        Me.DataGrid1.TableStyles.Add(ts0)
    End Sub
    ''' <summary>
    ''' Three-place layout. It matches DisplayResults181 with a third place column, place2, and a
    ''' leading place25 column of 60 pixels. The total is 60+90+250+100+70+3×70 = 780 pixels.
    ''' </summary>
    Private Sub DisplayResults182()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        ' Create the default table style for data_set.Tables(0).
        Dim ts0 As New DataGridTableStyle
        ts0.MappingName = data_set.Tables(0).TableName
        ts0.BackColor = Color.White
        ts0.AlternatingBackColor = Color.Lavender
        ts0.ForeColor = Color.Black
        ts0.GridLineColor = Color.OldLace
        ts0.GridLineStyle = DataGridLineStyle.Solid
        ts0.HeaderBackColor = Color.Lavender
        ts0.HeaderForeColor = Color.Black
        ts0.AllowSorting = True
        ts0.RowHeaderWidth = 15
        Dim dgcs25 As New DataGridTextBoxColumn
        ' place25 is added before numb, so it becomes the first visible column, and only this
        ' layout includes it.
        dgcs25.MappingName = "place25"
        dgcs25.HeaderText = "سطر"
        dgcs25.NullText = ""
        dgcs25.Width = 60
        ts0.GridColumnStyles.Add(dgcs25)
        Dim Ngcs666 As New DataGridTextBoxColumn
        Ngcs666.MappingName = "numb"
        Ngcs666.HeaderText = "رمز المادة"
        Ngcs666.NullText = ""
        Ngcs666.Width = 90
        ts0.GridColumnStyles.Add(Ngcs666)
        Dim dgcs0 As New DataGridTextBoxColumn
        dgcs0.MappingName = "name"
        dgcs0.HeaderText = "اسم المادة"
        dgcs0.NullText = ""
        dgcs0.Width = 250
        ts0.GridColumnStyles.Add(dgcs0)
        Dim dgcs1 As New DataGridTextBoxColumn
        dgcs1.MappingName = "amo"
        dgcs1.HeaderText = "مجموع الكمية"
        dgcs1.NullText = ""
        dgcs1.Width = 100
        ts0.GridColumnStyles.Add(dgcs1)
        Dim dgcs15 As New DataGridTextBoxColumn
        dgcs15.MappingName = "unite"
        dgcs15.HeaderText = "الوحدة"
        dgcs15.NullText = ""
        dgcs15.Width = 70
        ts0.GridColumnStyles.Add(dgcs15)
        Dim dgcs16 As New DataGridTextBoxColumn
        dgcs16.MappingName = "place"
        dgcs16.HeaderText = ListBox10.Items(0)
        dgcs16.NullText = ""
        dgcs16.Width = 70
        ts0.GridColumnStyles.Add(dgcs16)
        Dim dgcs17 As New DataGridTextBoxColumn
        dgcs17.MappingName = "place1"
        dgcs17.HeaderText = ListBox10.Items(1)
        dgcs17.NullText = ""
        dgcs17.Width = 70
        ts0.GridColumnStyles.Add(dgcs17)
        Dim dgcs18 As New DataGridTextBoxColumn
        dgcs18.MappingName = "place2"
        ' Index 2 is the third list item, so ListBox10 must hold at least three items.
        dgcs18.HeaderText = ListBox10.Items(2)
        dgcs18.NullText = ""
        dgcs18.Width = 70
        ts0.GridColumnStyles.Add(dgcs18)
        Me.DataGrid1.TableStyles.Add(ts0)
    End Sub
    ''' <summary>
    ''' Four-place layout: the same leading columns as DisplayResults181, followed by place through
    ''' place3. The total is 90+250+100+70+4×70 = 790 pixels, with no place25 column.
    ''' </summary>
    Private Sub DisplayResults183()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        ' Create the default table style for data_set.Tables(0).
        Dim ts0 As New DataGridTableStyle
        ts0.MappingName = data_set.Tables(0).TableName
        ts0.BackColor = Color.White
        ts0.AlternatingBackColor = Color.Lavender
        ts0.ForeColor = Color.Black
        ts0.GridLineColor = Color.OldLace
        ts0.GridLineStyle = DataGridLineStyle.Solid
        ts0.HeaderBackColor = Color.Lavender
        ts0.HeaderForeColor = Color.Black
        ts0.AllowSorting = True
        ts0.RowHeaderWidth = 15
        Dim Ngcs666 As New DataGridTextBoxColumn
        Ngcs666.MappingName = "numb"
        Ngcs666.HeaderText = "رمز المادة"
        Ngcs666.NullText = ""
        Ngcs666.Width = 90
        ts0.GridColumnStyles.Add(Ngcs666)
        Dim dgcs0 As New DataGridTextBoxColumn
        dgcs0.MappingName = "name"
        dgcs0.HeaderText = "اسم المادة"
        dgcs0.NullText = ""
        dgcs0.Width = 250
        ts0.GridColumnStyles.Add(dgcs0)
        Dim dgcs1 As New DataGridTextBoxColumn
        dgcs1.MappingName = "amo"
        dgcs1.HeaderText = "مجموع الكمية"
        dgcs1.NullText = ""
        dgcs1.Width = 100
        ts0.GridColumnStyles.Add(dgcs1)
        Dim dgcs15 As New DataGridTextBoxColumn
        dgcs15.MappingName = "unite"
        dgcs15.HeaderText = "الوحدة"
        dgcs15.NullText = ""
        dgcs15.Width = 70
        ts0.GridColumnStyles.Add(dgcs15)
        Dim dgcs16 As New DataGridTextBoxColumn
        dgcs16.MappingName = "place"
        dgcs16.HeaderText = ListBox10.Items(0)
        dgcs16.NullText = ""
        dgcs16.Width = 70
        ts0.GridColumnStyles.Add(dgcs16)
        Dim dgcs17 As New DataGridTextBoxColumn
        dgcs17.MappingName = "place1"
        dgcs17.HeaderText = ListBox10.Items(1)
        dgcs17.NullText = ""
        dgcs17.Width = 70
        ts0.GridColumnStyles.Add(dgcs17)
        Dim dgcs18 As New DataGridTextBoxColumn
        dgcs18.MappingName = "place2"
        dgcs18.HeaderText = ListBox10.Items(2)
        dgcs18.NullText = ""
        dgcs18.Width = 70
        ts0.GridColumnStyles.Add(dgcs18)
        Dim dgcs19 As New DataGridTextBoxColumn
        dgcs19.MappingName = "place3"
        ' Index 3 requires at least four items in ListBox10.
        dgcs19.HeaderText = ListBox10.Items(3)
        dgcs19.NullText = ""
        dgcs19.Width = 70
        ts0.GridColumnStyles.Add(dgcs19)
        Me.DataGrid1.TableStyles.Add(ts0)
    End Sub
    ''' <summary>
    ''' Five-place layout, which extends DisplayResults183 with place4 under ListBox10 item 4. The
    ''' total is 90+250+100+70+5×70 = 860 pixels.
    ''' </summary>
    Private Sub DisplayResults184()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        ' Create the default table style for data_set.Tables(0).
        Dim ts0 As New DataGridTableStyle
        ts0.MappingName = data_set.Tables(0).TableName
        ts0.BackColor = Color.White
        ts0.AlternatingBackColor = Color.Lavender
        ts0.ForeColor = Color.Black
        ts0.GridLineColor = Color.OldLace
        ts0.GridLineStyle = DataGridLineStyle.Solid
        ts0.HeaderBackColor = Color.Lavender
        ts0.HeaderForeColor = Color.Black
        ts0.AllowSorting = True
        ts0.RowHeaderWidth = 15
        Dim Ngcs666 As New DataGridTextBoxColumn
        Ngcs666.MappingName = "numb"
        Ngcs666.HeaderText = "رمز المادة"
        Ngcs666.NullText = ""
        Ngcs666.Width = 90
        ts0.GridColumnStyles.Add(Ngcs666)
        Dim dgcs0 As New DataGridTextBoxColumn
        dgcs0.MappingName = "name"
        dgcs0.HeaderText = "اسم المادة"
        dgcs0.NullText = ""
        dgcs0.Width = 250
        ts0.GridColumnStyles.Add(dgcs0)
        Dim dgcs1 As New DataGridTextBoxColumn
        dgcs1.MappingName = "amo"
        dgcs1.HeaderText = "مجموع الكمية"
        dgcs1.NullText = ""
        dgcs1.Width = 100
        ts0.GridColumnStyles.Add(dgcs1)
        Dim dgcs15 As New DataGridTextBoxColumn
        dgcs15.MappingName = "unite"
        dgcs15.HeaderText = "الوحدة"
        dgcs15.NullText = ""
        dgcs15.Width = 70
        ts0.GridColumnStyles.Add(dgcs15)
        Dim dgcs16 As New DataGridTextBoxColumn
        dgcs16.MappingName = "place"
        dgcs16.HeaderText = ListBox10.Items(0)
        dgcs16.NullText = ""
        dgcs16.Width = 70
        ts0.GridColumnStyles.Add(dgcs16)
        Dim dgcs17 As New DataGridTextBoxColumn
        dgcs17.MappingName = "place1"
        dgcs17.HeaderText = ListBox10.Items(1)
        dgcs17.NullText = ""
        dgcs17.Width = 70
        ts0.GridColumnStyles.Add(dgcs17)
        Dim dgcs18 As New DataGridTextBoxColumn
        dgcs18.MappingName = "place2"
        dgcs18.HeaderText = ListBox10.Items(2)
        dgcs18.NullText = ""
        dgcs18.Width = 70
        ts0.GridColumnStyles.Add(dgcs18)
        Dim dgcs19 As New DataGridTextBoxColumn
        dgcs19.MappingName = "place3"
        dgcs19.HeaderText = ListBox10.Items(3)
        dgcs19.NullText = ""
        dgcs19.Width = 70
        ts0.GridColumnStyles.Add(dgcs19)
        Dim dgcs20 As New DataGridTextBoxColumn
        dgcs20.MappingName = "place4"
        ' Index 4 requires at least five items in ListBox10.
        dgcs20.HeaderText = ListBox10.Items(4)
        dgcs20.NullText = ""
        dgcs20.Width = 70
        ts0.GridColumnStyles.Add(dgcs20)
        Me.DataGrid1.TableStyles.Add(ts0)
    End Sub
    ''' <summary>
    ''' Six-place layout. The name column is 220 pixels here instead of the 250 used in the two- to
    ''' five-place layouts. That keeps the total at 90+220+100+70+6×70 = 900 pixels, where 250 would
    ''' have made it 930.
    ''' </summary>
    Private Sub DisplayResults185()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        ' Create the default table style for data_set.Tables(0).
        Dim ts0 As New DataGridTableStyle
        ts0.MappingName = data_set.Tables(0).TableName
        ts0.BackColor = Color.White
        ts0.AlternatingBackColor = Color.Lavender
        ts0.ForeColor = Color.Black
        ts0.GridLineColor = Color.OldLace
        ts0.GridLineStyle = DataGridLineStyle.Solid
        ts0.HeaderBackColor = Color.Lavender
        ts0.HeaderForeColor = Color.Black
        ts0.AllowSorting = True
        ts0.RowHeaderWidth = 15
        Dim Ngcs666 As New DataGridTextBoxColumn
        Ngcs666.MappingName = "numb"
        Ngcs666.HeaderText = "رمز المادة"
        Ngcs666.NullText = ""
        Ngcs666.Width = 90
        ts0.GridColumnStyles.Add(Ngcs666)
        Dim dgcs0 As New DataGridTextBoxColumn
        dgcs0.MappingName = "name"
        dgcs0.HeaderText = "اسم المادة"
        dgcs0.NullText = ""
        ' This is the only width that differs from DisplayResults184 among the shared columns.
        ' Every other shared column keeps its width.
        dgcs0.Width = 220
        ts0.GridColumnStyles.Add(dgcs0)
        Dim dgcs1 As New DataGridTextBoxColumn
        dgcs1.MappingName = "amo"
        dgcs1.HeaderText = "مجموع الكمية"
        dgcs1.NullText = ""
        dgcs1.Width = 100
        ts0.GridColumnStyles.Add(dgcs1)
        Dim dgcs15 As New DataGridTextBoxColumn
        dgcs15.MappingName = "unite"
        dgcs15.HeaderText = "الوحدة"
        dgcs15.NullText = ""
        dgcs15.Width = 70
        ts0.GridColumnStyles.Add(dgcs15)
        Dim dgcs16 As New DataGridTextBoxColumn
        dgcs16.MappingName = "place"
        dgcs16.HeaderText = ListBox10.Items(0)
        dgcs16.NullText = ""
        dgcs16.Width = 70
        ts0.GridColumnStyles.Add(dgcs16)
        Dim dgcs17 As New DataGridTextBoxColumn
        dgcs17.MappingName = "place1"
        dgcs17.HeaderText = ListBox10.Items(1)
        dgcs17.NullText = ""
        dgcs17.Width = 70
        ts0.GridColumnStyles.Add(dgcs17)
        Dim dgcs18 As New DataGridTextBoxColumn
        dgcs18.MappingName = "place2"
        dgcs18.HeaderText = ListBox10.Items(2)
        dgcs18.NullText = ""
        dgcs18.Width = 70
        ts0.GridColumnStyles.Add(dgcs18)
        Dim dgcs19 As New DataGridTextBoxColumn
        dgcs19.MappingName = "place3"
        dgcs19.HeaderText = ListBox10.Items(3)
        dgcs19.NullText = ""
        dgcs19.Width = 70
        ts0.GridColumnStyles.Add(dgcs19)
        Dim dgcs20 As New DataGridTextBoxColumn
        dgcs20.MappingName = "place4"
        dgcs20.HeaderText = ListBox10.Items(4)
        dgcs20.NullText = ""
        dgcs20.Width = 70
        ts0.GridColumnStyles.Add(dgcs20)
        Dim dgcs220 As New DataGridTextBoxColumn
        dgcs220.MappingName = "place5"
        ' Index 5 requires at least six items. Across DisplayResults28 and 181 through 185, the
        ' required ListBox10 count equals the number of place columns shown: 1, 2, 3, 4, 5 and 6.
        dgcs220.HeaderText = ListBox10.Items(5)
        dgcs220.NullText = ""
        dgcs220.Width = 70
        ts0.GridColumnStyles.Add(dgcs220)
        Me.DataGrid1.TableStyles.Add(ts0)
    End Sub
#End Region

End Class
