' Binds one of two form-level DataSets to a single DataGrid and restyles it, through seven private
' routines that differ in how many numbered columns they show. Each routine clears the grid's
' table styles, points DataSource at the first table of data_set1 or data_set5, builds a
' DataGridTableStyle keyed to that table's name, adds text box columns for acount2 and cre1
' onward, then acount1 and deb1 onward, and registers the style last. DisplayResults1 to
' DisplayResults6 show one to six numbered columns per side in a lavender scheme, DisplayResults
' shows eight in a brown-on-cream scheme, and only DisplayResults2 and DisplayResults3 read
' data_set1. Each call replaces the previous layout, so the last routine run decides what the grid
' shows, and the DataSets must be filled before any routine is called.
Partial Public Class Form17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The one grid that all seven routines rebind and restyle; WithEvents lets event handlers
    ''' attach to it through Handles clauses.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' Read only by DisplayResults2 and DisplayResults3; it must already be assigned and hold at
    ''' least one table, because both read Tables(0) with no check and would throw on Nothing or an
    ''' empty table collection.
    ''' </summary>
    Dim data_set1 As DataSet
    ''' <summary>
    ''' Read by DisplayResults, DisplayResults1 and DisplayResults4 through DisplayResults6, under
    ''' the same rule: it must be set and contain a first table before any of them runs.
    ''' </summary>
    Dim data_set5 As DataSet
    ''' <summary>
    ''' Shows the first table of data_set5 with eight numbered columns per side in a brown-on-cream
    ''' palette, the only routine that uses neither the lavender scheme nor the bold Arial header
    ''' font. The cre side sums to 120 + 7×75 + 95 = 740 pixels and the deb side to 120 + 8×75 =
    ''' 720, so with the 15-pixel row header the grid needs 1475 pixels of width to show every
    ''' column without scrolling.
    ''' </summary>
    Private Sub DisplayResults()
        ' Clear existing table styles.
        DataGrid1.TableStyles.Clear()

        ' Display the table in the grid.
        DataGrid1.DataSource = data_set5.Tables(0)

        ' The Clear above has to come first: the grid refuses a second table style with the same
        ' MappingName, so calling any of these routines twice for the same table would otherwise
        ' throw when the new style is added at the end.
        Dim dg_table_style As New DataGridTableStyle
        ' A table style only takes effect when its MappingName equals the TableName of the bound
        ' table; reading the name from the very table just bound keeps the two in step whatever
        ' name the DataSet gave it.
        dg_table_style.MappingName = data_set5.Tables(0).TableName
        ' BackColor and AlternatingBackColor stripe the rows, so every second row is drawn
        ' PapayaWhip against the white ones.
        dg_table_style.BackColor = Color.White
        dg_table_style.AlternatingBackColor = Color.PapayaWhip
        dg_table_style.ForeColor = Color.SaddleBrown
        dg_table_style.GridLineColor = Color.OldLace
        dg_table_style.GridLineStyle = DataGridLineStyle.Solid
        ' No HeaderFont is set in this routine, so its headers keep the grid's default header
        ' font, while the other six routines set Arial 11-point bold.
        dg_table_style.HeaderBackColor = Color.NavajoWhite
        dg_table_style.HeaderForeColor = Color.SaddleBrown
        ' With sorting off, clicking a header does not reorder rows, so they stay in the order the
        ' table holds them.
        dg_table_style.AllowSorting = False
        ' Row header width is in pixels; these 15 are counted in the width totals given for each
        ' routine.
        dg_table_style.RowHeaderWidth = 15

        ' Add TextBoxColumns.
        Dim column_style As DataGridTextBoxColumn

        ' Once the style carries column styles, the grid shows only those columns, in the order
        ' they are added, so columns of the table not listed stay hidden; each MappingName has to
        ' match a DataColumn name of the bound table for its data to appear.
        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount2"
        ' The header reads "debit" in Arabic and sits over acount2, which is followed by the cre
        ' columns; acount1 later takes the Arabic header for "credit" and is followed by the deb
        ' columns.
        column_style.HeaderText = "مدين"
        ' An empty NullText makes DBNull cells show blank instead of the grid's default "(null)"
        ' text.
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        ' A new DataGridTextBoxColumn is created for every column because the collection keeps the
        ' object itself; setting properties on the previous instance again would change the column
        ' already added.
        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre1"
        ' The numbered headers are Arabic ordinals, first through eighth, shared by the cre and
        ' deb groups, so only position tells cre1 apart from deb1 on screen.
        column_style.HeaderText = "الأول"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre4"
        column_style.HeaderText = "الرابع"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre5"
        column_style.HeaderText = "الخامس"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre6"
        column_style.HeaderText = "السادس"
        column_style.NullText = ""
        ' cre6 is the only numbered column here given 95 pixels instead of 75, which is why the
        ' cre side totals 740 while the deb side totals 720.
        column_style.Width = 95
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre7"
        column_style.HeaderText = "السابع"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre8"
        column_style.HeaderText = "الثامن"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        ' From here the deb group starts: acount1 plays for deb1 to deb8 the role acount2 plays
        ' for cre1 to cre8, at the same 120-pixel width.
        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount1"
        column_style.HeaderText = "دائن"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb1"
        column_style.HeaderText = "الأول "
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb4"
        column_style.HeaderText = "الرابع"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb5"
        column_style.HeaderText = "الخامس"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb6"
        column_style.HeaderText = "السادس"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb7"
        column_style.HeaderText = "السابع"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb8"
        column_style.HeaderText = "الثامن"
        column_style.NullText = ""
        column_style.Width = 75
        dg_table_style.GridColumnStyles.Add(column_style)


        ' Registering the finished style lets the grid match it to the bound table through
        ' MappingName and draw only the eighteen columns defined above; a style whose name matched
        ' no bound table would not be used, and the table would appear with default columns.
        DataGrid1.TableStyles.Add(dg_table_style)

    End Sub
    ''' <summary>
    ''' Shows the first table of data_set5 reduced to acount2, cre1, acount1 and deb1 in the
    ''' lavender and silver scheme shared by the numbered routines. Widths 230 + 145 + 230 + 145
    ''' give 750 pixels, 765 with the row header, the narrowest of the seven layouts.
    ''' </summary>
    Private Sub DisplayResults1()
        ' Clear existing table styles.
        DataGrid1.TableStyles.Clear()

        ' Display the table in the grid.
        DataGrid1.DataSource = data_set5.Tables(0)

        ' As in every routine, a brand-new style object is built on each call rather than the old
        ' one being edited, which is why the Clear above must run before it is added.
        Dim dg_table_style As New DataGridTableStyle
        dg_table_style.MappingName = data_set5.Tables(0).TableName
        dg_table_style.BackColor = Color.White
        dg_table_style.AlternatingBackColor = Color.Lavender
        dg_table_style.ForeColor = Color.Black
        dg_table_style.GridLineColor = Color.Silver
        dg_table_style.GridLineStyle = DataGridLineStyle.Solid
        dg_table_style.HeaderBackColor = Color.WhiteSmoke
        dg_table_style.HeaderForeColor = Color.Black
        ' The header font applies only to header cells, not row text; the final 0 is the GDI
        ' character set argument of this Font constructor.
        dg_table_style.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        dg_table_style.AllowSorting = False
        dg_table_style.RowHeaderWidth = 15

        ' Add TextBoxColumns.
        Dim column_style As DataGridTextBoxColumn

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount2"
        column_style.HeaderText = "مدين"
        column_style.NullText = ""
        ' With a single numbered column per side, the numbered columns here get 145 pixels, the
        ' widest numbered columns of any routine.
        column_style.Width = 230
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre1"
        column_style.HeaderText = "الأول"
        column_style.NullText = ""
        column_style.Width = 145
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount1"
        column_style.HeaderText = "دائن"
        column_style.NullText = ""
        column_style.Width = 230
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb1"
        column_style.HeaderText = "الأول "
        column_style.NullText = ""
        column_style.Width = 145
        dg_table_style.GridColumnStyles.Add(column_style)

        ' Only four columns are listed, so any further cre or deb columns the table holds stay
        ' hidden under this style.
        DataGrid1.TableStyles.Add(dg_table_style)

    End Sub
    ''' <summary>
    ''' Shows the first table of data_set1, not data_set5, with two numbered columns per side. Each
    ''' side is 220 + 2×120 = 460 pixels, so the grid needs 920 plus 15 for the row header, 935 in
    ''' all.
    ''' </summary>
    Private Sub DisplayResults2()
        ' Clear existing table styles.
        DataGrid1.TableStyles.Clear()

        ' Display the table in the grid.
        DataGrid1.DataSource = data_set1.Tables(0)

        Dim dg_table_style As New DataGridTableStyle
        ' The MappingName is taken from data_set1's table to match the DataSource set above;
        ' taking it from the other DataSet would leave the style unmatched unless both tables
        ' shared a name.
        dg_table_style.MappingName = data_set1.Tables(0).TableName
        dg_table_style.BackColor = Color.White
        dg_table_style.AlternatingBackColor = Color.Lavender
        dg_table_style.ForeColor = Color.Black
        dg_table_style.GridLineColor = Color.Silver
        dg_table_style.GridLineStyle = DataGridLineStyle.Solid
        dg_table_style.HeaderBackColor = Color.WhiteSmoke
        dg_table_style.HeaderForeColor = Color.Black
        dg_table_style.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        dg_table_style.AllowSorting = False
        dg_table_style.RowHeaderWidth = 15

        ' Add TextBoxColumns.
        Dim column_style As DataGridTextBoxColumn

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount2"
        column_style.HeaderText = "مدين"
        column_style.NullText = ""
        ' Account columns are 220 pixels here; each routine sets its own account width (120, 230,
        ' 220, 250 or 180), so changing one layout leaves the others as they are.
        column_style.Width = 220
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre1"
        column_style.HeaderText = "الأول"
        column_style.NullText = ""
        ' From DisplayResults2 onward every numbered column is 120 pixels wide, so each layout's
        ' total width changes mainly with its count of numbered columns.
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount1"
        column_style.HeaderText = "دائن"
        column_style.NullText = ""
        column_style.Width = 220
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb1"
        column_style.HeaderText = "الأول "
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        ' Registering this style replaces the layout of whichever routine ran last, since the
        ' Clear above removed that routine's style.
        DataGrid1.TableStyles.Add(dg_table_style)

    End Sub
    ''' <summary>
    ''' Shows the first table of data_set1 with three numbered columns per side and the widest
    ''' account columns, 250 pixels. Each side is 250 + 3×120 = 610, so the grid spans 1220 plus 15,
    ''' 1235 pixels.
    ''' </summary>
    Private Sub DisplayResults3()
        ' Clear existing table styles.
        DataGrid1.TableStyles.Clear()

        ' Display the table in the grid.
        DataGrid1.DataSource = data_set1.Tables(0)

        Dim dg_table_style As New DataGridTableStyle
        ' As in DisplayResults2, DataSource and MappingName both come from data_set1, so this
        ' layout reflects whatever data_set1 holds when it runs, independent of data_set5.
        dg_table_style.MappingName = data_set1.Tables(0).TableName
        dg_table_style.BackColor = Color.White
        dg_table_style.AlternatingBackColor = Color.Lavender
        dg_table_style.ForeColor = Color.Black
        dg_table_style.GridLineColor = Color.Silver
        dg_table_style.GridLineStyle = DataGridLineStyle.Solid
        dg_table_style.HeaderBackColor = Color.WhiteSmoke
        dg_table_style.HeaderForeColor = Color.Black
        dg_table_style.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        dg_table_style.AllowSorting = False
        dg_table_style.RowHeaderWidth = 15

        ' Add TextBoxColumns.
        Dim column_style As DataGridTextBoxColumn

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount2"
        column_style.HeaderText = "مدين"
        column_style.NullText = ""
        column_style.Width = 250
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre1"
        column_style.HeaderText = "الأول"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount1"
        column_style.HeaderText = "دائن"
        column_style.NullText = ""
        column_style.Width = 250
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb1"
        column_style.HeaderText = "الأول "
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        DataGrid1.TableStyles.Add(dg_table_style)

    End Sub
    ''' <summary>
    ''' Shows data_set5's first table with four numbered columns per side. Accounts are 180 and
    ''' numbered columns 120, so each side is 180 + 4×120 = 660 and the grid spans 1320 plus 15,
    ''' 1335 pixels; DisplayResults5 and DisplayResults6 keep these widths and add 240 pixels per
    ''' extra pair of columns.
    ''' </summary>
    Private Sub DisplayResults4()
        ' Clear existing table styles.
        DataGrid1.TableStyles.Clear()

        ' Display the table in the grid.
        DataGrid1.DataSource = data_set5.Tables(0)

        Dim dg_table_style As New DataGridTableStyle
        dg_table_style.MappingName = data_set5.Tables(0).TableName
        dg_table_style.BackColor = Color.White
        dg_table_style.AlternatingBackColor = Color.Lavender
        dg_table_style.ForeColor = Color.Black
        dg_table_style.GridLineColor = Color.Silver
        dg_table_style.GridLineStyle = DataGridLineStyle.Solid
        dg_table_style.HeaderBackColor = Color.WhiteSmoke
        dg_table_style.HeaderForeColor = Color.Black
        dg_table_style.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        dg_table_style.AllowSorting = False
        dg_table_style.RowHeaderWidth = 15

        ' Add TextBoxColumns.
        Dim column_style As DataGridTextBoxColumn

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount2"
        column_style.HeaderText = "مدين"
        column_style.NullText = ""
        ' From this routine on, the account width stays at 180 pixels while the set of 120-pixel
        ' numbered columns grows.
        column_style.Width = 180
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre1"
        column_style.HeaderText = "الأول"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre4"
        column_style.HeaderText = "الرابع"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount1"
        column_style.HeaderText = "دائن"
        column_style.NullText = ""
        column_style.Width = 180
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb1"
        column_style.HeaderText = "الأول "
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb4"
        column_style.HeaderText = "الرابع"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        ' After this call the grid shows ten columns: acount2, cre1 to cre4, acount1 and deb1 to
        ' deb4.
        DataGrid1.TableStyles.Add(dg_table_style)

    End Sub
    ''' <summary>
    ''' Shows data_set5's first table with five numbered columns per side; each side is 180 + 5×120
    ''' = 780, so the grid needs 1560 plus 15, 1575 pixels, 240 more than DisplayResults4.
    ''' </summary>
    Private Sub DisplayResults5()
        ' Clear existing table styles.
        DataGrid1.TableStyles.Clear()

        ' Display the table in the grid.
        DataGrid1.DataSource = data_set5.Tables(0)

        Dim dg_table_style As New DataGridTableStyle
        ' This is the same table that DisplayResults, DisplayResults1, DisplayResults4 and
        ' DisplayResults6 bind, so whichever of them runs last decides which of its columns are
        ' shown.
        dg_table_style.MappingName = data_set5.Tables(0).TableName
        dg_table_style.BackColor = Color.White
        dg_table_style.AlternatingBackColor = Color.Lavender
        dg_table_style.ForeColor = Color.Black
        dg_table_style.GridLineColor = Color.Silver
        dg_table_style.GridLineStyle = DataGridLineStyle.Solid
        dg_table_style.HeaderBackColor = Color.WhiteSmoke
        dg_table_style.HeaderForeColor = Color.Black
        dg_table_style.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        dg_table_style.AllowSorting = False
        dg_table_style.RowHeaderWidth = 15

        ' Add TextBoxColumns.
        Dim column_style As DataGridTextBoxColumn

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount2"
        column_style.HeaderText = "مدين"
        column_style.NullText = ""
        column_style.Width = 180
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre1"
        column_style.HeaderText = "الأول"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre4"
        column_style.HeaderText = "الرابع"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre5"
        column_style.HeaderText = "الخامس"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount1"
        column_style.HeaderText = "دائن"
        column_style.NullText = ""
        column_style.Width = 180
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb1"
        column_style.HeaderText = "الأول "
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb4"
        column_style.HeaderText = "الرابع"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb5"
        column_style.HeaderText = "الخامس"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)


        ' The registered style lists twelve columns: cre1 to cre5 and deb1 to deb5 plus the two
        ' account columns.
        DataGrid1.TableStyles.Add(dg_table_style)

    End Sub
    ''' <summary>
    ''' Shows data_set5's first table with six numbered columns per side, the widest lavender
    ''' layout: 180 + 6×120 = 900 per side, 1800 plus the 15-pixel row header, 1815 pixels.
    ''' </summary>
    Private Sub DisplayResults6()
        ' Clear existing table styles.
        DataGrid1.TableStyles.Clear()

        ' Display the table in the grid.
        DataGrid1.DataSource = data_set5.Tables(0)

        Dim dg_table_style As New DataGridTableStyle
        dg_table_style.MappingName = data_set5.Tables(0).TableName
        dg_table_style.BackColor = Color.White
        dg_table_style.AlternatingBackColor = Color.Lavender
        dg_table_style.ForeColor = Color.Black
        dg_table_style.GridLineColor = Color.Silver
        dg_table_style.GridLineStyle = DataGridLineStyle.Solid
        dg_table_style.HeaderBackColor = Color.WhiteSmoke
        dg_table_style.HeaderForeColor = Color.Black
        dg_table_style.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        dg_table_style.AllowSorting = False
        dg_table_style.RowHeaderWidth = 15

        ' Add TextBoxColumns.
        Dim column_style As DataGridTextBoxColumn

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount2"
        column_style.HeaderText = "مدين"
        column_style.NullText = ""
        column_style.Width = 180
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre1"
        column_style.HeaderText = "الأول"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre4"
        column_style.HeaderText = "الرابع"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre5"
        column_style.HeaderText = "الخامس"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        ' Unlike in DisplayResults, cre6 here has the same 120 pixels as its neighbours.
        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "cre6"
        column_style.HeaderText = "السادس"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount1"
        column_style.HeaderText = "دائن"
        column_style.NullText = ""
        column_style.Width = 180
        dg_table_style.GridColumnStyles.Add(column_style)


        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb1"
        column_style.HeaderText = "الأول "
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb2"
        column_style.HeaderText = "الثاني"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb3"
        column_style.HeaderText = "الثالث"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb4"
        column_style.HeaderText = "الرابع"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb5"
        column_style.HeaderText = "الخامس"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "deb6"
        column_style.HeaderText = "السادس"
        column_style.NullText = ""
        column_style.Width = 120
        dg_table_style.GridColumnStyles.Add(column_style)


        ' Fourteen columns are listed: acount2, cre1 to cre6, acount1 and deb1 to deb6.
        DataGrid1.TableStyles.Add(dg_table_style)

    End Sub

End Class
