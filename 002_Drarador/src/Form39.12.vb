' Sets how the grid DataGrid1 shows the first table of data_set, using six layouts. Each layout
' clears the old table styles, rebinds the grid and builds a new DataGridTableStyle whose column
' styles are added in a fixed order. DisplayResults200 to 203 share one thirteen-column layout:
' material, quantity, unit, price, total and eight place columns. They differ only in the header
' of the pricing column. DisplayResults19701 and 19702 show a code-and-name layout whose price
' header comes from the price_kind field, and 19702 adds place columns and an optional place23
' column. Place headers are read from ListBox10, so that list must be filled before a place layout
' is built.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Data.OleDb
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Header text for the pricing column in DisplayResults19701 and DisplayResults19702. It is
    ''' only read in this file, so it must be assigned before either of those methods is called, or
    ''' the header shows whatever it held before.
    ''' </summary>
    Dim price_kind As String
    ''' <summary>
    ''' Gets a copy of price_kind each time DisplayResults19701 builds its layout.
    ''' DisplayResults19702 does not touch it, so after a 19702 call it still holds the label from
    ''' the last 19701 call.
    ''' </summary>
    Dim Print_price As String
#Region " display result without bar code "
    ''' <summary>
    ''' Builds the thirteen-column layout whose pricing column carries the label set below.
    ''' DisplayResults201 to 203 repeat this method line for line and change only that label, so any
    ''' change to columns, widths or colors must be made in all four to keep them alike.
    ''' </summary>
    Private Sub DisplayResults200()

        ' Old styles are removed first because adding a second style with the same MappingName to
        ' TableStyles throws an ArgumentException, and each call here always adds a style for the
        ' same table name.
        DataGrid1.TableStyles.Clear()
        ' Binding to Tables(0) assumes data_set already holds at least one table. An empty Tables
        ' collection throws here, before any styling is done.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Dtable As New DataGridTableStyle

        ' A table style is applied only when its MappingName equals the name of the bound list, so
        ' the name is read from the table that was just bound rather than written as a literal.
        Dtable.MappingName = data_set.Tables(0).TableName
        Dtable.BackColor = Color.White
        Dtable.AlternatingBackColor = Color.Lavender
        Dtable.ForeColor = Color.Black
        Dtable.GridLineColor = Color.OldLace
        Dtable.GridLineStyle = DataGridLineStyle.Solid
        Dtable.HeaderBackColor = Color.Lavender
        Dtable.HeaderForeColor = Color.Black

        Dtable.AllowSorting = True
        ' AllowSorting lets a click on a header sort the rows, and a RowHeaderWidth of 15 keeps
        ' the row selector strip narrow.
        Dtable.RowHeaderWidth = 15

        Dim s01 As New DataGridTextBoxColumn
        Dim s02 As New DataGridTextBoxColumn
        Dim s03 As New DataGridTextBoxColumn
        Dim s04 As New DataGridTextBoxColumn
        Dim s05 As New DataGridTextBoxColumn
        Dim s06 As New DataGridTextBoxColumn
        Dim s07 As New DataGridTextBoxColumn
        Dim s08 As New DataGridTextBoxColumn
        Dim s09 As New DataGridTextBoxColumn
        Dim s010 As New DataGridTextBoxColumn
        Dim s011 As New DataGridTextBoxColumn
        Dim s012 As New DataGridTextBoxColumn
        Dim s013 As New DataGridTextBoxColumn


        ' Each column MappingName must match a DataTable column name exactly, or that column style
        ' gets no data. NullText set to empty makes DBNull cells show as blank instead of the
        ' grid's default null marker.
        s01.MappingName = "material"
        s01.HeaderText = "اسم المادة"
        s01.NullText = ""
        ' The name column is 180 pixels wide and each of the other twelve is 75, so the columns
        ' take 180 + 12 × 75 = 1080 pixels, plus the 15-pixel row header.
        s01.Width = 180


        s02.MappingName = "amo"
        s02.HeaderText = "الكمية"
        s02.NullText = ""
        s02.Width = 75


        s03.MappingName = "unite"
        s03.HeaderText = "الوحدة"
        s03.NullText = ""
        s03.Width = 75


        ' The pricing column is the only one whose header changes between DisplayResults200 and
        ' 203. The numbers in it come from the bound data, not from this label.
        s04.MappingName = "pricing"
        s04.HeaderText = "موزع"
        s04.NullText = ""
        s04.Width = 75


        s05.MappingName = "sumprice"
        s05.HeaderText = "الإجمالي"
        s05.NullText = ""
        s05.Width = 75


        s06.MappingName = "place"
        ' Headers for place through place7 come from ListBox10 positions 0 to 7 in order, so the
        ' list order must match the column order. ListBox10 needs at least eight items. Otherwise
        ' an index past the end throws ArgumentOutOfRangeException part way through, and the grid
        ' stays bound with no style.
        s06.HeaderText = ListBox10.Items(0)
        s06.NullText = ""
        s06.Width = 75


        s07.MappingName = "place1"
        s07.HeaderText = ListBox10.Items(1)
        s07.NullText = ""
        s07.Width = 75


        s08.MappingName = "place2"
        s08.HeaderText = ListBox10.Items(2)
        s08.NullText = ""
        s08.Width = 75

        s09.MappingName = "place3"
        s09.HeaderText = ListBox10.Items(3)
        s09.NullText = ""
        s09.Width = 75


        s010.MappingName = "place4"
        s010.HeaderText = ListBox10.Items(4)
        s010.NullText = ""
        s010.Width = 75

        s011.MappingName = "place5"
        s011.HeaderText = ListBox10.Items(5)
        s011.NullText = ""
        s011.Width = 75

        s012.MappingName = "place6"
        s012.HeaderText = ListBox10.Items(6)
        s012.NullText = ""
        s012.Width = 75

        s013.MappingName = "place7"
        s013.HeaderText = ListBox10.Items(7)
        s013.NullText = ""
        s013.Width = 75


        ' The grid shows columns in the order they are added, not in the order of the table's own
        ' columns.
        Dtable.GridColumnStyles.Add(s01)
        Dtable.GridColumnStyles.Add(s02)
        Dtable.GridColumnStyles.Add(s03)
        Dtable.GridColumnStyles.Add(s04)
        Dtable.GridColumnStyles.Add(s05)
        Dtable.GridColumnStyles.Add(s06)
        Dtable.GridColumnStyles.Add(s07)
        Dtable.GridColumnStyles.Add(s08)
        Dtable.GridColumnStyles.Add(s09)
        Dtable.GridColumnStyles.Add(s010)
        Dtable.GridColumnStyles.Add(s011)
        Dtable.GridColumnStyles.Add(s012)
        Dtable.GridColumnStyles.Add(s013)


        ' The style takes effect only once it is added here. If anything above throws, the grid
        ' keeps the binding from the top of the method with no table style and shows the table's
        ' columns under their raw names.
        DataGrid1.TableStyles.Add(Dtable)

    End Sub

    ''' <summary>
    ''' Same layout and the same ListBox10 requirement as DisplayResults200. Only the pricing header
    ''' differs.
    ''' </summary>
    Private Sub DisplayResults201()

        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Dtable As New DataGridTableStyle

        Dtable.MappingName = data_set.Tables(0).TableName
        Dtable.BackColor = Color.White
        Dtable.AlternatingBackColor = Color.Lavender
        Dtable.ForeColor = Color.Black
        Dtable.GridLineColor = Color.OldLace
        Dtable.GridLineStyle = DataGridLineStyle.Solid
        Dtable.HeaderBackColor = Color.Lavender
        Dtable.HeaderForeColor = Color.Black

        Dtable.AllowSorting = True
        Dtable.RowHeaderWidth = 15

        Dim s01 As New DataGridTextBoxColumn
        Dim s02 As New DataGridTextBoxColumn
        Dim s03 As New DataGridTextBoxColumn
        Dim s04 As New DataGridTextBoxColumn
        Dim s05 As New DataGridTextBoxColumn
        Dim s06 As New DataGridTextBoxColumn
        Dim s07 As New DataGridTextBoxColumn
        Dim s08 As New DataGridTextBoxColumn
        Dim s09 As New DataGridTextBoxColumn
        Dim s010 As New DataGridTextBoxColumn
        Dim s011 As New DataGridTextBoxColumn
        Dim s012 As New DataGridTextBoxColumn
        Dim s013 As New DataGridTextBoxColumn


        s01.MappingName = "material"
        s01.HeaderText = "اسم المادة"
        s01.NullText = ""
        s01.Width = 180


        s02.MappingName = "amo"
        s02.HeaderText = "الكمية"
        s02.NullText = ""
        s02.Width = 75


        s03.MappingName = "unite"
        s03.HeaderText = "الوحدة"
        s03.NullText = ""
        s03.Width = 75


        s04.MappingName = "pricing"
        ' This label is the only line that differs from DisplayResults200.
        s04.HeaderText = "تصدير"
        s04.NullText = ""
        s04.Width = 75


        s05.MappingName = "sumprice"
        s05.HeaderText = "الإجمالي"
        s05.NullText = ""
        s05.Width = 75


        s06.MappingName = "place"
        s06.HeaderText = ListBox10.Items(0)
        s06.NullText = ""
        s06.Width = 75


        s07.MappingName = "place1"
        s07.HeaderText = ListBox10.Items(1)
        s07.NullText = ""
        s07.Width = 75


        s08.MappingName = "place2"
        s08.HeaderText = ListBox10.Items(2)
        s08.NullText = ""
        s08.Width = 75

        s09.MappingName = "place3"
        s09.HeaderText = ListBox10.Items(3)
        s09.NullText = ""
        s09.Width = 75


        s010.MappingName = "place4"
        s010.HeaderText = ListBox10.Items(4)
        s010.NullText = ""
        s010.Width = 75

        s011.MappingName = "place5"
        s011.HeaderText = ListBox10.Items(5)
        s011.NullText = ""
        s011.Width = 75

        s012.MappingName = "place6"
        s012.HeaderText = ListBox10.Items(6)
        s012.NullText = ""
        s012.Width = 75

        s013.MappingName = "place7"
        s013.HeaderText = ListBox10.Items(7)
        s013.NullText = ""
        s013.Width = 75


        Dtable.GridColumnStyles.Add(s01)
        Dtable.GridColumnStyles.Add(s02)
        Dtable.GridColumnStyles.Add(s03)
        Dtable.GridColumnStyles.Add(s04)
        Dtable.GridColumnStyles.Add(s05)
        Dtable.GridColumnStyles.Add(s06)
        Dtable.GridColumnStyles.Add(s07)
        Dtable.GridColumnStyles.Add(s08)
        Dtable.GridColumnStyles.Add(s09)
        Dtable.GridColumnStyles.Add(s010)
        Dtable.GridColumnStyles.Add(s011)
        Dtable.GridColumnStyles.Add(s012)
        Dtable.GridColumnStyles.Add(s013)


        DataGrid1.TableStyles.Add(Dtable)

    End Sub

    ''' <summary>
    ''' Same layout as DisplayResults200, with its own pricing header and the same need for eight
    ''' ListBox10 items.
    ''' </summary>
    Private Sub DisplayResults202()

        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Dtable As New DataGridTableStyle

        Dtable.MappingName = data_set.Tables(0).TableName
        Dtable.BackColor = Color.White
        Dtable.AlternatingBackColor = Color.Lavender
        Dtable.ForeColor = Color.Black
        Dtable.GridLineColor = Color.OldLace
        Dtable.GridLineStyle = DataGridLineStyle.Solid
        Dtable.HeaderBackColor = Color.Lavender
        Dtable.HeaderForeColor = Color.Black

        Dtable.AllowSorting = True
        Dtable.RowHeaderWidth = 15

        Dim s01 As New DataGridTextBoxColumn
        Dim s02 As New DataGridTextBoxColumn
        Dim s03 As New DataGridTextBoxColumn
        Dim s04 As New DataGridTextBoxColumn
        Dim s05 As New DataGridTextBoxColumn
        Dim s06 As New DataGridTextBoxColumn
        Dim s07 As New DataGridTextBoxColumn
        Dim s08 As New DataGridTextBoxColumn
        Dim s09 As New DataGridTextBoxColumn
        Dim s010 As New DataGridTextBoxColumn
        Dim s011 As New DataGridTextBoxColumn
        Dim s012 As New DataGridTextBoxColumn
        Dim s013 As New DataGridTextBoxColumn


        s01.MappingName = "material"
        s01.HeaderText = "اسم المادة"
        s01.NullText = ""
        s01.Width = 180


        s02.MappingName = "amo"
        s02.HeaderText = "الكمية"
        s02.NullText = ""
        s02.Width = 75


        s03.MappingName = "unite"
        s03.HeaderText = "الوحدة"
        s03.NullText = ""
        s03.Width = 75


        s04.MappingName = "pricing"
        ' The only line that differs from DisplayResults200.
        s04.HeaderText = "مفرق"
        s04.NullText = ""
        s04.Width = 75


        s05.MappingName = "sumprice"
        s05.HeaderText = "الإجمالي"
        s05.NullText = ""
        s05.Width = 75


        s06.MappingName = "place"
        s06.HeaderText = ListBox10.Items(0)
        s06.NullText = ""
        s06.Width = 75


        s07.MappingName = "place1"
        s07.HeaderText = ListBox10.Items(1)
        s07.NullText = ""
        s07.Width = 75


        s08.MappingName = "place2"
        s08.HeaderText = ListBox10.Items(2)
        s08.NullText = ""
        s08.Width = 75

        s09.MappingName = "place3"
        s09.HeaderText = ListBox10.Items(3)
        s09.NullText = ""
        s09.Width = 75


        s010.MappingName = "place4"
        s010.HeaderText = ListBox10.Items(4)
        s010.NullText = ""
        s010.Width = 75

        s011.MappingName = "place5"
        s011.HeaderText = ListBox10.Items(5)
        s011.NullText = ""
        s011.Width = 75

        s012.MappingName = "place6"
        s012.HeaderText = ListBox10.Items(6)
        s012.NullText = ""
        s012.Width = 75

        s013.MappingName = "place7"
        s013.HeaderText = ListBox10.Items(7)
        s013.NullText = ""
        s013.Width = 75


        Dtable.GridColumnStyles.Add(s01)
        Dtable.GridColumnStyles.Add(s02)
        Dtable.GridColumnStyles.Add(s03)
        Dtable.GridColumnStyles.Add(s04)
        Dtable.GridColumnStyles.Add(s05)
        Dtable.GridColumnStyles.Add(s06)
        Dtable.GridColumnStyles.Add(s07)
        Dtable.GridColumnStyles.Add(s08)
        Dtable.GridColumnStyles.Add(s09)
        Dtable.GridColumnStyles.Add(s010)
        Dtable.GridColumnStyles.Add(s011)
        Dtable.GridColumnStyles.Add(s012)
        Dtable.GridColumnStyles.Add(s013)


        DataGrid1.TableStyles.Add(Dtable)

    End Sub

    ''' <summary>
    ''' Same layout as DisplayResults200, with its own pricing header and the same need for eight
    ''' ListBox10 items.
    ''' </summary>
    Private Sub DisplayResults203()

        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim Dtable As New DataGridTableStyle

        Dtable.MappingName = data_set.Tables(0).TableName
        Dtable.BackColor = Color.White
        Dtable.AlternatingBackColor = Color.Lavender
        Dtable.ForeColor = Color.Black
        Dtable.GridLineColor = Color.OldLace
        Dtable.GridLineStyle = DataGridLineStyle.Solid
        Dtable.HeaderBackColor = Color.Lavender
        Dtable.HeaderForeColor = Color.Black

        Dtable.AllowSorting = True
        Dtable.RowHeaderWidth = 15

        Dim s01 As New DataGridTextBoxColumn
        Dim s02 As New DataGridTextBoxColumn
        Dim s03 As New DataGridTextBoxColumn
        Dim s04 As New DataGridTextBoxColumn
        Dim s05 As New DataGridTextBoxColumn
        Dim s06 As New DataGridTextBoxColumn
        Dim s07 As New DataGridTextBoxColumn
        Dim s08 As New DataGridTextBoxColumn
        Dim s09 As New DataGridTextBoxColumn
        Dim s010 As New DataGridTextBoxColumn
        Dim s011 As New DataGridTextBoxColumn
        Dim s012 As New DataGridTextBoxColumn
        Dim s013 As New DataGridTextBoxColumn


        s01.MappingName = "material"
        s01.HeaderText = "اسم المادة"
        s01.NullText = ""
        s01.Width = 180


        s02.MappingName = "amo"
        s02.HeaderText = "الكمية"
        s02.NullText = ""
        s02.Width = 75


        s03.MappingName = "unite"
        s03.HeaderText = "الوحدة"
        s03.NullText = ""
        s03.Width = 75


        s04.MappingName = "pricing"
        ' The only line that differs from DisplayResults200.
        s04.HeaderText = "المستهلك"
        s04.NullText = ""
        s04.Width = 75


        s05.MappingName = "sumprice"
        s05.HeaderText = "الإجمالي"
        s05.NullText = ""
        s05.Width = 75


        s06.MappingName = "place"
        s06.HeaderText = ListBox10.Items(0)
        s06.NullText = ""
        s06.Width = 75


        s07.MappingName = "place1"
        s07.HeaderText = ListBox10.Items(1)
        s07.NullText = ""
        s07.Width = 75


        s08.MappingName = "place2"
        s08.HeaderText = ListBox10.Items(2)
        s08.NullText = ""
        s08.Width = 75

        s09.MappingName = "place3"
        s09.HeaderText = ListBox10.Items(3)
        s09.NullText = ""
        s09.Width = 75


        s010.MappingName = "place4"
        s010.HeaderText = ListBox10.Items(4)
        s010.NullText = ""
        s010.Width = 75

        s011.MappingName = "place5"
        s011.HeaderText = ListBox10.Items(5)
        s011.NullText = ""
        s011.Width = 75

        s012.MappingName = "place6"
        s012.HeaderText = ListBox10.Items(6)
        s012.NullText = ""
        s012.Width = 75

        s013.MappingName = "place7"
        s013.HeaderText = ListBox10.Items(7)
        s013.NullText = ""
        s013.Width = 75


        Dtable.GridColumnStyles.Add(s01)
        Dtable.GridColumnStyles.Add(s02)
        Dtable.GridColumnStyles.Add(s03)
        Dtable.GridColumnStyles.Add(s04)
        Dtable.GridColumnStyles.Add(s05)
        Dtable.GridColumnStyles.Add(s06)
        Dtable.GridColumnStyles.Add(s07)
        Dtable.GridColumnStyles.Add(s08)
        Dtable.GridColumnStyles.Add(s09)
        Dtable.GridColumnStyles.Add(s010)
        Dtable.GridColumnStyles.Add(s011)
        Dtable.GridColumnStyles.Add(s012)
        Dtable.GridColumnStyles.Add(s013)


        DataGrid1.TableStyles.Add(Dtable)

    End Sub

    ''' <summary>
    ''' Builds a six-column layout of code, name, current quantity, unit, price and total with no
    ''' place columns. It never reads ListBox10, so it works even when that list is empty.
    ''' </summary>
    Private Sub DisplayResults19701()

        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim Dtable As New DataGridTableStyle

        Dtable.MappingName = data_set.Tables(0).TableName
        Dtable.BackColor = Color.White
        Dtable.AlternatingBackColor = Color.Lavender
        Dtable.ForeColor = Color.Black
        Dtable.GridLineColor = Color.OldLace
        Dtable.GridLineStyle = DataGridLineStyle.Solid
        Dtable.HeaderBackColor = Color.Lavender
        Dtable.HeaderForeColor = Color.Black

        Dtable.AllowSorting = True
        Dtable.RowHeaderWidth = 15

        Dim s1 As New DataGridTextBoxColumn
        Dim s2 As New DataGridTextBoxColumn
        Dim s3 As New DataGridTextBoxColumn
        Dim s4 As New DataGridTextBoxColumn
        Dim s5 As New DataGridTextBoxColumn

        Dim s10 As New DataGridTextBoxColumn


        s1.MappingName = "numb"
        s1.HeaderText = "رمز المادة"
        s1.NullText = ""
        s1.Width = 120
        ' Only the code column is set to right alignment. The others keep the default alignment.
        s1.Alignment = HorizontalAlignment.Right

        ' s10 holds the name column and is added second, right after the code, so the variable
        ' numbers do not follow the display order.
        s10.MappingName = "name"
        s10.HeaderText = "اسم المادة"
        s10.NullText = ""
        s10.Width = 300

        s2.MappingName = "amo"
        s2.HeaderText = "الكمية الحالية"
        s2.NullText = ""
        s2.Width = 85


        s3.MappingName = "unite"
        s3.HeaderText = "الوحدة"
        s3.NullText = ""
        s3.Width = 75


        s4.MappingName = "pricing"
        ' The header shows whatever price_kind holds when the method runs, and the same text is
        ' copied into Print_price so that field matches the label on screen.
        s4.HeaderText = price_kind
        Print_price = price_kind
        s4.NullText = ""
        s4.Width = 100


        s5.MappingName = "sumprice"
        s5.HeaderText = "الإجمالي"
        s5.NullText = ""
        s5.Width = 140


        ' The widths add up to 120 + 300 + 85 + 75 + 100 + 140 = 820 pixels, plus the 15-pixel row
        ' header.
        Dtable.GridColumnStyles.Add(s1)
        Dtable.GridColumnStyles.Add(s10)
        Dtable.GridColumnStyles.Add(s2)
        Dtable.GridColumnStyles.Add(s3)
        Dtable.GridColumnStyles.Add(s4)
        Dtable.GridColumnStyles.Add(s5)

        DataGrid1.TableStyles.Add(Dtable)

    End Sub

    ''' <summary>
    ''' Extends the six-column code-and-name layout with place and place1 and, when CheckBox3 is
    ''' ticked, a place23 column. Unlike DisplayResults19701, it leaves Print_price unchanged and
    ''' does not right-align the code column.
    ''' </summary>
    Private Sub DisplayResults19702()

        DataGrid1.TableStyles.Clear()

        DataGrid1.DataSource = data_set.Tables(0)

        Dim Dtable As New DataGridTableStyle

        Dtable.MappingName = data_set.Tables(0).TableName
        Dtable.BackColor = Color.White
        Dtable.AlternatingBackColor = Color.Lavender
        Dtable.ForeColor = Color.Black
        Dtable.GridLineColor = Color.OldLace
        Dtable.GridLineStyle = DataGridLineStyle.Solid
        Dtable.HeaderBackColor = Color.Lavender
        Dtable.HeaderForeColor = Color.Black

        Dtable.AllowSorting = True
        Dtable.RowHeaderWidth = 15

        Dim s1 As New DataGridTextBoxColumn
        Dim s2 As New DataGridTextBoxColumn
        Dim s3 As New DataGridTextBoxColumn
        Dim s4 As New DataGridTextBoxColumn
        Dim s5 As New DataGridTextBoxColumn
        Dim s6 As New DataGridTextBoxColumn

        Dim s10 As New DataGridTextBoxColumn


        s1.MappingName = "numb"
        s1.HeaderText = "رمز المادة"
        s1.NullText = ""
        s1.Width = 120


        s10.MappingName = "name"
        s10.HeaderText = "اسم المادة"
        s10.NullText = ""
        ' The name column is 32 pixels wider than in DisplayResults19701 and the total column 25
        ' narrower. The base six columns come to 120 + 332 + 90 + 75 + 100 + 115 = 832 pixels.
        s10.Width = 332

        s2.MappingName = "amo"
        s2.HeaderText = "الكمية الحالية"
        s2.NullText = ""
        s2.Width = 90

        s3.MappingName = "unite"
        s3.HeaderText = "الوحدة"
        s3.NullText = ""
        s3.Width = 75

        s4.MappingName = "pricing"
        s4.HeaderText = price_kind
        s4.NullText = ""
        s4.Width = 100

        s5.MappingName = "sumprice"
        s5.HeaderText = "الإجمالي"
        s5.NullText = ""
        s5.Width = 115

        s6.MappingName = "place"
        ' Only the first two ListBox10 items are read here, so the list needs at least two
        ' entries, or Items(1) throws after the grid has been rebound.
        s6.HeaderText = ListBox10.Items(0)
        s6.NullText = ""
        s6.Width = 90


        ' With the two 90-pixel place columns the width rises from 832 to 1012 pixels.
        Dim s7 As New DataGridTextBoxColumn
        s7.MappingName = "place1"
        s7.HeaderText = ListBox10.Items(1)
        s7.NullText = ""
        s7.Width = 90


        ' The columns are added as code, name, quantity, unit, price, total, place and place1.
        ' This order is what the user sees, whatever the variable names suggest.
        Dtable.GridColumnStyles.Add(s1)
        Dtable.GridColumnStyles.Add(s10)
        Dtable.GridColumnStyles.Add(s2)
        Dtable.GridColumnStyles.Add(s3)
        Dtable.GridColumnStyles.Add(s4)
        Dtable.GridColumnStyles.Add(s5)
        Dtable.GridColumnStyles.Add(s6)
        Dtable.GridColumnStyles.Add(s7)

        ' CheckBox3 is read only when the style is built, so ticking it later changes nothing
        ' until this method runs again. When it is ticked, the extra 150-pixel column brings the
        ' total to 1162 pixels and takes its values from a place23 column of the bound table.
        If CheckBox3.Checked Then
            Dim s23_2 As New DataGridTextBoxColumn
            s23_2.MappingName = "place23"
            s23_2.HeaderText = "مطابقة"
            s23_2.NullText = ""
            s23_2.Width = 150

            Dtable.GridColumnStyles.Add(s23_2)

        End If

        ' Adding the style last means a failure on the ListBox10 reads above leaves the grid with
        ' no style rather than with a partial one.
        DataGrid1.TableStyles.Add(Dtable)

    End Sub


#End Region

End Class
