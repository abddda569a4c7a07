' Covers the item search, item-entry reset and warehouse (stores1) parts of Form231, plus small
' popup-list and menu handlers. Each query follows one pattern: build SQL text, fill a new DataSet
' through a SqlDataAdapter on CSUD, store the last row index (row count minus one) in a kk field,
' then loop from 0 to it, so an empty result gives -1 and the loop body never runs. The adapters,
' data sets, rows, counters and query strings are form-level fields shared between handlers, so a
' later call overwrites what an earlier one loaded. close_lan picks the display language: "2"
' gives English text and the sname1 column, while "1" and "3" give the same Arabic text.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Reporting.WinForms

Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a new search on every change to TextBox20 while GroupBox5 is shown, so each keystroke
    ''' queries the database and rebuilds ListView1; while the group box is hidden, typing does
    ''' nothing.
    ''' </summary>
    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        Try
            If GroupBox5.Visible = True Then
                Dim noma As String
                Dim hh As String
                Dim q As Integer
                ' hh is the ComboBox6 filter on mprime; when it is blank, the queries below leave
                ' mprime out entirely.
                hh = ComboBox6.Text.Trim
                noma = TextBox20.Text.Trim
                ' Both CheckBox5 branches build the same SQL text; the checkbox only matters when
                ' the @noma pattern is built below.
                If CheckBox5.Checked = True Then
                    If ComboBox6.Text.Trim = "" Then
                        ' AND binds tighter than OR in SQL, so mchek = 1 is repeated in each OR
                        ' clause to keep every alternative limited to mchek 1 rows; a match in any
                        ' one of the four columns is enough.
                        strSQL11 = "select * from treetable1 where mchek = 1 and mname like @noma " & _
              " or mchek = 1 and mnumber like @noma" & _
              " or mchek = 1 and trem10 like @noma" & _
              " or mchek = 1 and trem11 like @noma " & _
              "order by mfraction"
                    Else
                        ' Same search as above, with each OR clause also requiring mprime to equal
                        ' the ComboBox6 text.
                        strSQL11 = "select * from treetable1 where mchek = 1 and mprime = @hh and mname like @noma" & _
             " or mchek = 1 and mprime = @hh and mnumber like @noma" & _
             " or mchek = 1 and mprime = @hh and trem10 like @noma" & _
              " or mchek = 1 and mprime = @hh and trem11 like @noma " & _
             "order by mfraction"
                    End If
                Else
                    If ComboBox6.Text.Trim = "" Then
                        strSQL11 = "select * from treetable1 where mchek = 1 and mname like @noma" & _
              " or mchek = 1 and mnumber like @noma" & _
               " or mchek = 1 and trem10 like @noma" & _
              " or mchek = 1 and trem11 like @noma " & _
              "order by mfraction"
                    Else
                        strSQL11 = "select * from treetable1 where mchek = 1 and mprime = @hh and mname like @noma" & _
             " or mchek = 1 and mprime = @hh and mnumber like @noma" & _
             " or mchek = 1 and mprime = @hh and trem10 like @noma" & _
              " or mchek = 1 and mprime = @hh and trem11 like @noma " & _
             "order by mfraction"
                    End If
                End If
                ' Each search creates a new adapter and DataSet, replacing the results of the
                ' previous keystroke.
                data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                ' Checked gives a prefix match and unchecked a substring match: typing "ab" yields
                ' "ab%" (values starting with ab) or "%ab%" (ab anywhere).
                If CheckBox5.Checked = True Then
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@noma", noma & "%")
                Else
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@noma", "%" & noma & "%")
                End If
                ' @hh is added in every case, including the SQL texts that do not reference it.
                data_adapter11.SelectCommand.Parameters.AddWithValue("@hh", hh)
                data_set11 = New DataSet()
                data_adapter11.Fill(data_set11)
                ' kk11 is the last row index; with no matches it is -1, the fill loop is skipped
                ' and Label83 shows 0.
                kk11 = data_set11.Tables(0).Rows.Count - 1

                ListView1.Items.Clear()
                For i = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(i)
                    ' The first column is the 1-based row position, not a database key; the
                    ' sub-items follow the ListView column order, each value followed by its unit
                    ' column.
                    Item = ListView1.Items.Add(i + 1)
                    Item.SubItems.Add(data_row11("mname"))
                    Item.SubItems.Add(data_row11("unite1"))
                    Item.SubItems.Add(data_row11("mnumber"))
                    Item.SubItems.Add(data_row11("unite2"))
                    Item.SubItems.Add(data_row11("trem10"))
                    Item.SubItems.Add(data_row11("unite3"))
                    Item.SubItems.Add(data_row11("trem11"))

                Next
                ' q alternates between 1 and 2, so rows 0, 2 and 4 get Lavender and rows 1, 3 and
                ' 5 get White, giving striped rows.
                q = 1
                ' Errors while coloring are swallowed so that the count label is still updated.
                Try
                    For j As Integer = 0 To ListView1.Items.Count - 1
                        If q = 1 Then
                            ListView1.Items(j).BackColor = Color.Lavender
                            q = 2
                        Else
                            If q = 2 Then
                                ListView1.Items(j).BackColor = Color.White
                                q = 1
                            End If
                        End If
                    Next
                    q = 1
                Catch ex As Exception
                End Try
                Label83.Text = kk11 + 1
            End If
        Catch ex As Exception
            ' Any failure while querying or filling is shown as a message, and the list stays as
            ' it was at the point of failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2512")
        End Try
    End Sub

    ''' <summary>
    ''' Loads all treetable1 rows with mchek 1, 4, 5, 6 or 7, ordered by mfraction, into data_set1,
    ''' shows their count in Label5, and returns every item-entry field to its default so a new item
    ''' can be entered.
    ''' </summary>
    Public Sub new_mat1()

        strSQL1 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 or mchek = 6" _
            & " or mchek = 7 order by mfraction asc"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet()
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        Label5.Text = kk1 + 1
        ' selected_mat and a_seri are cleared along with the fields so that no previously chosen
        ' item carries over to the next entry.
        selected_mat = ""
        a_seri = 0
        TextBox19.Text = ""
        TextBox39.Text = ""
        TextBox18.Text = ""
        TextBox57.Text = ""
        TextBox16.Text = ""
        ' The unit combo boxes and labels all restart from the same default unit text.
        ComboBox1.Text = "قطعة"
        ComboBox8.Text = "قطعة"
        ComboBox7.Text = "بضاعة آخر مدة  -1004"
        RadioButton1.Checked = True
        TextBox11.Text = 0
        TextBox10.Text = 0
        TextBox58.Text = 0
        TextBox9.Text = 0
        TextBox8.Text = 0
        TextBox7.Text = 0
        TextBox6.Text = 0
        TextBox44.Text = 0
        TextBox46.Text = "0"
        TextBox53.Text = "0"
        TextBox45.Text = "0"
        TextBox27.Text = "0"
        TextBox24.Text = "0"
        TextBox23.Text = "0"
        TextBox64.Text = "0"
        TextBox65.Text = "0"
        TextBox63.Text = "0"
        TextBox62.Text = "0"
        TextBox61.Text = "0"
        TextBox60.Text = "0"
        TextBox21.Text = ""
        TextBox17.Text = ""
        Label47.Text = ""
        RadioButton4.Checked = True
        Label54.Text = "قطعة"
        Label99.Text = "قطعة"
        Label100.Text = "قطعة"
        Label101.Text = "قطعة"
        ComboBox3.Text = "قطعة"
        ComboBox4.Text = "قطعة"
        ' TextBox14 and TextBox15 start at 1, while the neighbouring numeric fields start at 0.
        TextBox14.Text = 1
        TextBox15.Text = 1
        TextBox12.Text = 0
        TextBox13.Text = 0
        TextBox47.Text = ""
        TextBox48.Text = ""
        TextBox49.Text = ""
        TextBox50.Text = ""
        TextBox51.Text = ""
        TextBox52.Text = ""

        ' The placeholder picture is read from the path prefix in pp1; if the file is missing,
        ' Image.FromFile throws, and because this routine has no handler the exception goes to the
        ' caller.
        pht = pp1 & "wph.jpg"
        ' The old image is kept until the new one is assigned and only then disposed, so the
        ' PictureBox never holds a disposed image and the old image's resources are released.
        Dim oldImg As Image = PictureBox3.Image
        PictureBox3.Image = Image.FromFile(pht)
        If oldImg IsNot Nothing Then oldImg.Dispose()
        picok = "n"
    End Sub

    ''' <summary>
    ''' Deletes every stores1 row whose sname equals t1, so duplicate names are all removed; a name
    ''' with no match deletes nothing and reports no error.
    ''' </summary>
    Private Sub del_store(ByVal t1 As String)

        Dim s1 As String = "delete from stores1 where sname = @sname"

        ' The command borrows oCmd's connection, so this routine opens and closes that shared
        ' connection itself.
        Dim o As New SqlClient.SqlCommand(s1, oCmd.Connection)
        o.Parameters.AddWithValue("@sname", t1)
        Try
            oCmd.Connection.Open()
            o.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1025")

        Finally
            ' Closing in Finally returns the shared connection to the closed state even when Open
            ' or the delete fails, so the next user of oCmd.Connection can open it again.
            oCmd.Connection.Close()
        End Try

    End Sub


    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lode_stor()
    End Sub
    ''' <summary>
    ''' Reloads all stores1 rows, ordered by serial, into data_set6, fills DataGridView6 and the
    ''' bound DataGrid2 from them, and rebuilds the ComboBox5 list of warehouse names.
    ''' </summary>
    Public Sub lode_stor()
        Try
            ' When doo is 4, the current warehouse and kind choices are saved into mest and kindd
            ' before the ComboBox5 items are rebuilt below.
            If doo = 4 Then
                mest = ComboBox5.Text
                kindd = ComboBox2.Text
            End If
            DataGridView6.Rows.Clear()
            query6 = "select * from stores1 order by serial asc"
            data_adapter6 = New SqlClient.SqlDataAdapter(query6, CSUD)
            data_set6 = New DataSet()
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count - 1

            ' Rows.Add with a count below 1 throws, so the grid is only sized when at least one
            ' row came back; with 3 rows it adds 3 blank rows that the loop then fills by index.
            If kk6 >= 0 Then
                DataGridView6.Rows.Add(kk6 + 1)
                For j As Integer = 0 To kk6
                    data_row6 = data_set6.Tables(0).Rows(j)
                    DataGridView6.Rows(j).Cells("Column32").Value = data_row6("sname")
                    DataGridView6.Rows(j).Cells("Column37").Value = data_row6("sname1")
                    DataGridView6.Rows(j).Cells("Column34").Value = data_row6("sname2")
                    DataGridView6.Rows(j).Cells("Column38").Value = data_row6("sname3")
                    DataGridView6.Rows(j).Cells("Column35").Value = data_row6("snumber")
                    DataGridView6.Rows(j).Cells("Column36").Value = data_row6("saddress")
                    DataGridView6.Rows(j).Cells("Column40").Value = data_row6("sdef")
                    DataGridView6.Rows(j).Cells("Column39").Value = data_row6("serial")
                Next
            End If

            ' Striping and numbering are applied after every row is present, so they cover the
            ' whole grid.
            coloring_rows_DataGridView(DataGridView6)
            AutoNumberDataGridRows2(DataGridView6)

            ' snumber is rewritten in the DataTable through Val, which keeps the leading numeric
            ' part (for example "07" becomes 7); DataGridView6 already holds the original values,
            ' so only DataGrid2, which is bound to this table, sees the converted ones.
            For i = 0 To kk6
                data_row6 = data_set6.Tables(0).Rows(i)
                data_row6("snumber") = Val(data_row6("snumber"))
            Next


            DisplayResults5()
            DataGrid2.DataSource = data_set6.Tables(0)

            ComboBox5.Items.Clear()

            ' The first entry is a fixed all-warehouses choice, followed by each sname in serial
            ' order.
            ComboBox5.Items.Add("كل المستودعات")
            For i = 0 To kk6
                data_row6 = data_set6.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row6("sname"))
            Next


            ' doo 2 asks for both filters to be reset to their all-entries texts in the current
            ' language; doo then goes back to 0 so this happens once, while an unknown close_lan
            ' leaves doo at 2.
            If doo = 2 Then
                If close_lan = "1" Then
                    ComboBox5.Text = "كل المستودعات"
                    ComboBox2.Text = "عرض الكل"
                    doo = 0
                Else
                    If close_lan = "2" Then
                        ComboBox5.Text = "All Warehouses"
                        ComboBox2.Text = "View all"
                        doo = 0
                    Else
                        If close_lan = "3" Then
                            ComboBox5.Text = "كل المستودعات"
                            ComboBox2.Text = "عرض الكل"
                            doo = 0
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1665")
        End Try
    End Sub

    ''' <summary>
    ''' Binds DataGrid2 to data_set6 and replaces its table style so that only the number, name and
    ''' address columns show, with headers in the current language.
    ''' </summary>
    Private Sub DisplayResults5()

        ' Clearing first matters because adding a second style with the same MappingName throws,
        ' so repeated calls would otherwise fail.
        DataGrid2.TableStyles.Clear()

        DataGrid2.DataSource = data_set6.Tables(0)

        Dim Table As New DataGridTableStyle
        ' A DataGridTableStyle only applies when its MappingName equals the TableName of the bound
        ' table.
        Table.MappingName = data_set6.Tables(0).TableName
        Table.BackColor = Color.White
        Table.AlternatingBackColor = Color.Lavender
        Table.ForeColor = Color.Black
        Table.GridLineColor = Color.Silver
        Table.GridLineStyle = DataGridLineStyle.Solid
        Table.HeaderBackColor = Color.WhiteSmoke
        Table.HeaderForeColor = Color.Black
        Table.PreferredRowHeight = 20
        Table.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        Table.AllowSorting = False
        Table.RowHeaderWidth = 5


        Dim Column As New DataGridTextBoxColumn
        Column.MappingName = "snumber"
        If close_lan = "1" Then
            Column.HeaderText = "رقم"
        Else
            If close_lan = "2" Then
                Column.HeaderText = "Number"
            Else
                If close_lan = "3" Then
                    Column.HeaderText = "رقم"
                End If
            End If
        End If

        Column.NullText = ""
        Column.Width = 40
        Table.GridColumnStyles.Add(Column)

        ' In English the name column binds to sname1 instead of sname; for a close_lan other than
        ' 1, 2 or 3, the column gets no mapping and no header.
        Dim column1 As New DataGridTextBoxColumn
        If close_lan = "1" Then
            column1.MappingName = "sname"
            column1.HeaderText = "اسم المستودع"
        Else
            If close_lan = "2" Then
                column1.MappingName = "sname1"
                column1.HeaderText = "Warehouse name"
            Else
                If close_lan = "3" Then
                    column1.MappingName = "sname"
                    column1.HeaderText = "اسم المستودع"
                End If
            End If
        End If

        column1.NullText = ""
        column1.Width = 200
        Table.GridColumnStyles.Add(column1)


        Dim column3 As New DataGridTextBoxColumn
        column3.MappingName = "saddress"
        If close_lan = "1" Then
            column3.HeaderText = "عنوان المستودع"
        Else
            If close_lan = "2" Then
                column3.HeaderText = "Address of the warehouse"
            Else
                If close_lan = "3" Then
                    column3.HeaderText = "عنوان المستودع"
                End If
            End If
        End If

        column3.NullText = ""
        column3.Width = 280

        Table.GridColumnStyles.Add(column3)

        DataGrid2.TableStyles.Add(Table)

    End Sub
    ''' <summary>
    ''' Applies the same styling pattern to DataGrid3 over the first table of data_set4, which must
    ''' be filled before this call, and also attaches ContextMenu1 to the grid.
    ''' </summary>
    Private Sub DisplayResults4()

        DataGrid3.TableStyles.Clear()

        DataGrid3.DataSource = data_set4.Tables(0)

        Dim Table As New DataGridTableStyle
        Table.MappingName = data_set4.Tables(0).TableName
        Table.BackColor = Color.White
        Table.AlternatingBackColor = Color.Lavender
        Table.ForeColor = Color.Black
        Table.GridLineColor = Color.Silver
        Table.GridLineStyle = DataGridLineStyle.Solid
        Table.HeaderBackColor = Color.WhiteSmoke
        Table.HeaderForeColor = Color.Black
        Table.PreferredRowHeight = 20
        Table.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        Table.AllowSorting = False
        DataGrid3.ContextMenu = ContextMenu1
        Table.RowHeaderWidth = 5

        Dim column2 As New DataGridTextBoxColumn
        column2.MappingName = "material"
        If close_lan = "1" Then
            column2.HeaderText = "اسم المادة"
        Else
            If close_lan = "2" Then
                column2.HeaderText = "Item name"
            Else
                If close_lan = "3" Then
                    column2.HeaderText = "اسم المادة"
                End If
            End If
        End If
        column2.NullText = ""
        column2.Width = 240
        Table.GridColumnStyles.Add(column2)

        Dim column3 As New DataGridTextBoxColumn
        column3.MappingName = "amo"
        If close_lan = "1" Then
            column3.HeaderText = "الكمية"
        Else
            If close_lan = "2" Then
                column3.HeaderText = "Quantity"
            Else
                If close_lan = "3" Then
                    column3.HeaderText = "الكمية"
                End If
            End If
        End If
        column3.NullText = ""
        column3.Width = 60
        Table.GridColumnStyles.Add(column3)

        Dim column4 As New DataGridTextBoxColumn
        column4.MappingName = "unite"
        If close_lan = "1" Then
            column4.HeaderText = "الوحدة"
        Else
            If close_lan = "2" Then
                column4.HeaderText = "Unit"
            Else
                If close_lan = "3" Then
                    column4.HeaderText = "الوحدة"
                End If
            End If
        End If
        column4.NullText = ""
        column4.Width = 50
        ' Unit and unit price are read-only in the grid, while name, quantity and total stay
        ' editable.
        column4.ReadOnly = True
        Table.GridColumnStyles.Add(column4)

        Dim columnla As New DataGridTextBoxColumn
        columnla.MappingName = "lpay"
        If close_lan = "1" Then
            columnla.HeaderText = "الافرادي"
        Else
            If close_lan = "2" Then
                columnla.HeaderText = "U Price"
            Else
                If close_lan = "3" Then
                    columnla.HeaderText = "الافرادي"
                End If
            End If
        End If
        columnla.NullText = ""
        columnla.Width = 80
        columnla.ReadOnly = True
        Table.GridColumnStyles.Add(columnla)

        Dim columnl As New DataGridTextBoxColumn
        columnl.MappingName = "lsel"
        If close_lan = "1" Then
            columnl.HeaderText = "الاجمالي"
        Else
            If close_lan = "2" Then
                columnl.HeaderText = "Total"
            Else
                If close_lan = "3" Then
                    columnl.HeaderText = "الاجمالي"
                End If
            End If
        End If
        columnl.NullText = ""
        columnl.Width = 100
        Table.GridColumnStyles.Add(columnl)

        DataGrid3.TableStyles.Add(Table)

    End Sub

    ''' <summary>
    ''' When the mouse is released over DataGrid2, looks up the clicked warehouse in stores1 and
    ''' copies its fields into the edit controls.
    ''' </summary>
    Private Sub DataGrid2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid2.MouseUp
        Try

            xx = DataGrid2.CurrentCell.ColumnNumber
            yy = DataGrid2.CurrentCell.RowNumber
            ' Column 1 of the clicked row holds the name, which is matched against sname or, in
            ' English, against sname1, the same column that DisplayResults5 shows there.
            Dim noma As String = DataGrid2.Item(yy, 1).ToString.Trim

            query3 = "select * from stores1 where sname = @sname"
            If close_lan = "2" Then query3 = "select * from stores1 where sname1 = @sname"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", noma)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Fields are filled only when exactly one row matches; no match, or duplicate names,
            ' leaves the controls unchanged.
            If kk3 = 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' n_storid and n_storname keep the chosen warehouse's raw number and name, while
                ' Label44 shows the number after Val.
                n_storid = data_row3("snumber")
                n_storname = data_row3("sname")
                Label44.Text = Val(data_row3("snumber"))
                TextBox5.Text = data_row3("sname")
                TextBox22.Text = data_row3("saddress")
                TextBox26.Text = data_row3("sname1")
                ' An sdef of 1 checks CheckBox2 and 0 clears it; any other value leaves the
                ' checkbox as it was.
                If Val(data_row3("sdef")) = 1.0 Then
                    CheckBox2.Checked = True

                Else
                    If Val(data_row3("sdef")) = 0 Then
                        CheckBox2.Checked = False
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1664")
        End Try
    End Sub

    ''' <summary>
    ''' The menu items forward to the matching toolbar handlers with the same sender and arguments,
    ''' so both entry points behave alike.
    ''' </summary>
    Private Sub ToolStripMenuItem101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem101.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem102.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Lists the mcom text of treetable1 rows with mchek 0 or 2, ordered by mfraction, in ListBox1;
    ''' when there are no rows, the list is hidden instead of being shown empty.
    ''' </summary>
    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        Try
            ListBox1.Items.Clear()
            strSQL2 = "select * from treetable1 where mchek = 0 or mchek =2 order by mfraction asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
                Exit Sub
            End If
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ListBox1.Items.Add(data_row2("mcom"))
            Next
            ListBox1.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1292")
        End Try
    End Sub


    ''' <summary>
    ''' Escape (character 27) hides both popup lists.
    ''' </summary>
    Private Sub TabControl1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TabControl1.KeyPress
        If e.KeyChar = ChrW(27) Then
            ListBox1.Visible = False
            ListBox2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Escape closes ListBox1, clears TextBox3 and returns focus to it so that a new entry can be
    ''' typed.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = ChrW(27) Then
            ListBox1.Visible = False
            TextBox3.Text = ""
            TextBox3.Select()
            TextBox3.Focus()
        End If

    End Sub

End Class
