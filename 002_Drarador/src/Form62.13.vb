' Lets the user search the treetable1 item list, reset the item-entry fields to their defaults,
' and view, pick and delete warehouse records in stores1 on this form. Each query fills a numbered
' module-level adapter and DataSet pair, and the kk variable of that pair holds the index of the
' last row, so -1 means no rows. lode_stor fills DataGridView6 and ComboBox5 and binds DataGrid2
' through DisplayResults5. DataGrid2_MouseUp then reads the clicked warehouse back into the edit
' fields. The shared close_lan value chooses Arabic or English text, and doo decides whether
' lode_stor saves or resets the filter combos.
Imports System.Data.SqlClient
Imports Drarador.Module21
Imports Drarador.Module15
Imports Drarador.Module1
Imports Drarador.Module5
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        Try
            If GroupBox5.Visible = True Then

                Dim K As String = ComboBox6.Text.Trim
                Dim G As String = TextBox20.Text.Trim

                If CheckBox5.Checked = True Then
                    If ComboBox6.Text.Trim = "" Then
                        ' AND binds tighter than OR, so each OR branch repeats mchek = 1. This
                        ' keeps every match limited to mchek = 1 rows, whichever of mname,
                        ' mnumber, trem10 or trem11 matched.
                        strSQL11 = "select * from treetable1 where mchek = 1 and mname like @G" _
& " + '%' or mchek = 1 and mnumber like @G + '%' or mchek = 1 and trem10 like @G" _
& " + '%' or mchek = 1 and trem11 like @G + '%' order by mfraction"
                    Else
                        ' Adds mprime = @K to every OR branch for the same reason, so the category
                        ' filter applies to all four searched columns.
                        strSQL11 = "select * from treetable1 where mchek = 1 and mprime = @K and mname like @G" _
& " + '%' or mchek = 1 and mprime = @K and mnumber like @G + '%' or mchek = 1 and mprime = @K and trem10 like @G" _
& " + '%' or mchek = 1 and mprime = @K and trem11 like @G + '%' order by mfraction"
                    End If
                Else
                    If ComboBox6.Text.Trim = "" Then
                        strSQL11 = "select * from treetable1 where mchek = 1 and mname like '%' + @G" _
& " + '%' or mchek = 1 and mnumber like '%' + @G + '%' or mchek = 1 and trem10 like '%' + @G" _
& " + '%' or mchek = 1 and trem11 like '%' + @G + '%' order by mfraction"
                    Else
                        strSQL11 = "select * from treetable1 where mchek = 1 and mprime = @K and mname like '%' + @G" _
& " + '%' or mchek = 1 and mprime = @K and mnumber like '%' + @G + '%' or mchek = 1 and mprime = @K and trem10 like '%' + @G" _
& " + '%' or mchek = 1 and mprime = @K and trem11 like '%' + @G + '%' order by mfraction"
                    End If
                End If

                ' The typed text and category go in as parameter values, not spliced into the SQL,
                ' so a quote typed in the search box cannot change the statement. @K is added even
                ' when the chosen query does not use it.
                data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@G", G)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@K", K)
                data_set11 = New System.Data.DataSet
                data_adapter11.Fill(data_set11)
                ' kk11 is the last row index. With no matches it is -1, so the loop is skipped and
                ' Label83 shows 0.
                kk11 = data_set11.Tables(0).Rows.Count - 1
                ListView1.Items.Clear()
                For i = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(i)
                    ' The first column is a 1-based running number. The sub-items must be added in
                    ' the same order as the ListView's columns: name, unit 1, number, unit 2,
                    ' trem10, unit 3, trem11.
                    Item = ListView1.Items.Add(CStr(i + 1))
                    Item.SubItems.Add(data_row11.Item("mname"))
                    Item.SubItems.Add(data_row11.Item("unite1"))
                    Item.SubItems.Add(data_row11.Item("mnumber"))
                    Item.SubItems.Add(data_row11.Item("unite2"))
                    Item.SubItems.Add(data_row11.Item("trem10"))
                    Item.SubItems.Add(data_row11.Item("unite3"))
                    Item.SubItems.Add(data_row11.Item("trem11"))
                Next i
                ' H flips between 1 and 2 to stripe the rows. Row 0 is Lavender, row 1 White, row
                ' 2 Lavender, and so on.
                Dim H As Integer
                H = 1
                Try
                    For n As Integer = 0 To ListView1.Items.Count - 1
                        If H = 1 Then
                            ListView1.Items(n).BackColor = Color.Lavender
                            H = 2
                        ElseIf H = 2 Then
                            ListView1.Items(n).BackColor = Color.White
                            H = 1
                        End If
                    Next
                    H = 1
                Catch ex As Exception
                End Try
                ' Shows the number of matches, which is kk11 + 1.
                Label83.Text = kk11 + 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2512")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads treetable1 rows whose mchek is 1, 4, 5, 6 or 7 into data_set1 and shows their count
    ''' in Label5. It then resets the item-entry controls: texts are cleared, amounts set to 0, unit
    ''' combos set to the default unit, and the picture set to the placeholder image.
    ''' </summary>
    Sub new_mat1()
        strSQL1 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 or mchek = 6 or mchek = 7 order by mfraction asc"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New System.Data.DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        Label5.Text = kk1 + 1
        selected_mat = ""
        a_seri = 0
        TextBox19.Text = ""
        TextBox39.Text = ""
        TextBox18.Text = ""
        TextBox57.Text = ""
        TextBox16.Text = ""
        ComboBox1.Text = "قطعة"
        ComboBox8.Text = "قطعة"
        ComboBox7.Text = "بضاعة آخر مدة -1004"
        ComboBox7.Text = "بضاعة آخر مدة -1005"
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
        ' These four fields start from module-level values rather than fixed zeros or blanks.
        TextBox38.Text = bas654
        TextBox43.Text = bas720
        TextBox54.Text = bas723
        TextBox55.Text = bas726
        TextBox21.Text = ""
        TextBox17.Text = ""
        Label47.Text = ""
        Label157.Text = ""
        Label184.Text = ""
        Label185.Text = "0"
        Label162.Text = ""
        Label181.Text = ""
        Label182.Text = "0"
        Label166.Text = ""
        Label178.Text = ""
        Label177.Text = "0"
        RadioButton4.Checked = True
        Label54.Text = "قطعة"
        Label99.Text = "قطعة"
        Label100.Text = "قطعة"
        Label101.Text = "قطعة"
        ComboBox3.Text = "قطعة"
        ComboBox4.Text = "قطعة"
        TextBox14.Text = 1
        TextBox15.Text = 1
        TextBox12.Text = 0
        TextBox13.Text = 0
        TextBox34.Text = "0"
        TextBox67.Text = "0"
        TextBox47.Text = ""
        TextBox48.Text = ""
        TextBox49.Text = ""
        TextBox50.Text = ""
        TextBox51.Text = ""
        TextBox52.Text = ""
        ' The placeholder image file name is appended to the folder path held in pp1.
        pht = pp1 & "wph.jpg"
        ' The old image is kept and disposed only after the new one is in place. Disposing it
        ' first would leave the PictureBox pointing at a disposed image. Image.FromFile also keeps
        ' its file locked until the image is disposed.
        Dim oldImg As System.Drawing.Image = PictureBox3.Image
        PictureBox3.Image = System.Drawing.Image.FromFile(pht)
        If oldImg IsNot Nothing Then oldImg.Dispose()
        picok = "n"
    End Sub

    ''' <summary>
    ''' Deletes every stores1 row whose sname equals t1, so duplicate names are all removed
    ''' together. It works on the connection shared through oCmd, and the Finally closes that
    ''' connection whether the delete succeeds or fails.
    ''' </summary>
    Private Sub del_store(ByVal t1 As String)
        Dim query As String
        query = "delete from stores1 where sname = @sname"
        Dim command As SqlCommand
        command = New SqlCommand(query, oCmd.Connection)
        ' Nothing is replaced by an empty string, so the parameter always carries a value.
        command.Parameters.AddWithValue("@sname", If(t1, ""))

        Try

            oCmd.Connection.Open()

            command.ExecuteNonQuery()


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1025")

        Finally

            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the warehouse list and grids.
    ''' </summary>
    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lode_stor()
    End Sub

    ''' <summary>
    ''' Rebuilds every warehouse view from stores1 in serial order: DataGridView6, the DataGrid2
    ''' binding, and the ComboBox5 filter list. Errors are shown under code A1665.
    ''' </summary>
    Public Sub lode_stor()

        Try
            ' When doo is 4, the current warehouse and kind selections are saved in mest and kindd
            ' before ComboBox5's list is rebuilt below.
            If doo = 4 Then
                mest = ComboBox5.Text
                kindd = ComboBox2.Text
            End If
            DataGridView6.Rows.Clear()
            query6 = "select * from stores1 order by serial asc"
            data_adapter6 = New SqlClient.SqlDataAdapter(query6, CSUD)
            data_set6 = New System.Data.DataSet
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count - 1

            ' DataGridView6.Rows.Add(count) rejects a count below 1, so the empty-table case is
            ' skipped. The loop then fills the added rows by index.
            If kk6 >= 0 Then
                DataGridView6.Rows.Add(kk6 + 1)
                For jk As Integer = 0 To kk6
                    data_row6 = data_set6.Tables(0).Rows(jk)

                    DataGridView6.Rows(jk).Cells("Column32").Value = data_row6("sname")
                    DataGridView6.Rows(jk).Cells("Column37").Value = data_row6("sname1")
                    DataGridView6.Rows(jk).Cells("Column34").Value = data_row6("sname2")
                    DataGridView6.Rows(jk).Cells("Column38").Value = data_row6("sname3")
                    DataGridView6.Rows(jk).Cells("Column35").Value = data_row6("snumber")
                    DataGridView6.Rows(jk).Cells("Column36").Value = data_row6("saddress")
                    DataGridView6.Rows(jk).Cells("Column40").Value = data_row6("sdef")
                    DataGridView6.Rows(jk).Cells("Column39").Value = data_row6("serial")
                Next
            End If

            coloring_rows_DataGridView(DataGridView6)
            AutoNumberDataGridRows2(DataGridView6)
            ' The snumber values in the DataSet are passed through Val after DataGridView6 has its
            ' raw copy. Only DataGrid2 shows the numeric form, so "007" appears there as 7.
            For i = 0 To kk6
                data_row6 = data_set6.Tables(0).Rows(i)
                data_row6("snumber") = Val(data_row6("snumber"))
            Next
            ' DisplayResults5 binds DataGrid2 and applies its table style. The next line sets the
            ' same table as DataSource again.
            DisplayResults5()
            DataGrid2.DataSource = data_set6.Tables(0)

            ' The first entry is the "all warehouses" choice, followed by one entry per sname in
            ' serial order.
            ComboBox5.Items.Clear()
            ComboBox5.Items.Add("كل المستودعات")
            For i = 0 To kk6
                data_row6 = data_set6.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row6.Item("sname"))
            Next
            ' When doo is 2, the filter combos are reset to "all" in the current language and doo
            ' is cleared to 0. close_lan 1 and 3 use Arabic text and 2 uses English; any other
            ' value leaves doo at 2.
            If doo = 2 Then
                If close_lan = "1" Then
                    ComboBox5.Text = "كل المستودعات"
                    ComboBox2.Text = "عرض الكل"
                    doo = 0
                ElseIf close_lan = "2" Then
                    ComboBox5.Text = "All Warehouses"
                    ComboBox2.Text = "View all"
                    doo = 0
                ElseIf close_lan = "3" Then
                    ComboBox5.Text = "كل المستودعات"
                    ComboBox2.Text = "عرض الكل"
                    doo = 0
                End If
            End If


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1665")

        End Try

    End Sub
    ''' <summary>
    ''' Styles DataGrid2 with three columns: number, name and address. The style applies only
    ''' because MappingName equals the bound table's TableName. The name column is second, at index
    ''' 1, and shows sname or sname1 depending on close_lan. DataGrid2_MouseUp reads that index.
    ''' </summary>
    Private Sub DisplayResults5()
        DataGrid2.TableStyles.Clear()
        DataGrid2.DataSource = data_set6.Tables(0)
        Dim aGridTableStyle As New DataGridTableStyle
        aGridTableStyle.MappingName = data_set6.Tables(0).TableName
        aGridTableStyle.BackColor = Color.White
        aGridTableStyle.AlternatingBackColor = Color.Lavender
        aGridTableStyle.ForeColor = Color.Black
        aGridTableStyle.GridLineColor = Color.Silver
        aGridTableStyle.GridLineStyle = Windows.Forms.DataGridLineStyle.Solid
        aGridTableStyle.HeaderBackColor = Color.WhiteSmoke
        aGridTableStyle.HeaderForeColor = Color.Black
        aGridTableStyle.PreferredRowHeight = 20
        aGridTableStyle.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        ' With sorting off, rows stay in the serial order from lode_stor, and the row index
        ' matches the DataSet row.
        aGridTableStyle.AllowSorting = False
        aGridTableStyle.RowHeaderWidth = 5
        Dim TextCol1 As New DataGridTextBoxColumn
        TextCol1.MappingName = "snumber"
        If close_lan = "1" Then
            TextCol1.HeaderText = "رقم"
        ElseIf close_lan = "2" Then
            TextCol1.HeaderText = "Number"
        ElseIf close_lan = "3" Then
            TextCol1.HeaderText = "رقم"
        End If
        TextCol1.NullText = ""
        TextCol1.Width = 40
        aGridTableStyle.GridColumnStyles.Add(TextCol1)

        Dim textcol2 As New DataGridTextBoxColumn
        If close_lan = "1" Then
            textcol2.MappingName = "sname"
            textcol2.HeaderText = "اسم المستودع"
        ElseIf close_lan = "2" Then
            textcol2.MappingName = "sname1"
            textcol2.HeaderText = "Warehouse name"
        ElseIf close_lan = "3" Then
            textcol2.MappingName = "sname"
            textcol2.HeaderText = "اسم المستودع"
        End If
        textcol2.NullText = ""
        textcol2.Width = 200
        aGridTableStyle.GridColumnStyles.Add(textcol2)

        Dim Textcol3 As New DataGridTextBoxColumn
        Textcol3.MappingName = "saddress"
        If close_lan = "1" Then
            Textcol3.HeaderText = "عنوان المستودع"
        ElseIf close_lan = "2" Then
            Textcol3.HeaderText = "Address of the warehouse"
        ElseIf close_lan = "3" Then
            Textcol3.HeaderText = "عنوان المستودع"
        End If
        Textcol3.NullText = ""
        Textcol3.Width = 280
        aGridTableStyle.GridColumnStyles.Add(Textcol3)

        DataGrid2.TableStyles.Add(aGridTableStyle)
    End Sub
    ''' <summary>
    ''' Binds DataGrid3 to the first table of data_set4 and attaches ContextMenu1. It shows item,
    ''' quantity, unit, unit price and total columns. Unit and unit price are read-only; quantity
    ''' and total can still be edited.
    ''' </summary>
    Private Sub DisplayResults4()
        DataGrid3.TableStyles.Clear()
        DataGrid3.DataSource = data_set4.Tables(0)
        Dim aGridTableStyle As New DataGridTableStyle
        aGridTableStyle.MappingName = data_set4.Tables(0).TableName
        aGridTableStyle.BackColor = Color.White
        aGridTableStyle.AlternatingBackColor = Color.Lavender
        aGridTableStyle.ForeColor = Color.Black
        aGridTableStyle.GridLineColor = Color.Silver
        aGridTableStyle.GridLineStyle = Windows.Forms.DataGridLineStyle.Solid
        aGridTableStyle.HeaderBackColor = Color.WhiteSmoke
        aGridTableStyle.HeaderForeColor = Color.Black
        aGridTableStyle.PreferredRowHeight = 20
        aGridTableStyle.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        aGridTableStyle.AllowSorting = False
        DataGrid3.ContextMenu = ContextMenu1
        aGridTableStyle.RowHeaderWidth = 5
        Dim TextCol1 As New DataGridTextBoxColumn
        TextCol1.MappingName = "material"
        If close_lan = "1" Then
            TextCol1.HeaderText = "اسم المادة"
        ElseIf close_lan = "2" Then
            TextCol1.HeaderText = "Item name"
        ElseIf close_lan = "3" Then
            TextCol1.HeaderText = "اسم المادة"
        End If
        TextCol1.NullText = ""
        TextCol1.Width = 240
        aGridTableStyle.GridColumnStyles.Add(TextCol1)

        Dim textcol2 As New DataGridTextBoxColumn
        textcol2.MappingName = "amo"
        If close_lan = "1" Then
            textcol2.HeaderText = "الكمية"
        ElseIf close_lan = "2" Then
            textcol2.HeaderText = "Quantity"
        ElseIf close_lan = "3" Then
            textcol2.HeaderText = "الكمية"
        End If
        textcol2.NullText = ""
        textcol2.Width = 60
        aGridTableStyle.GridColumnStyles.Add(textcol2)

        Dim Textcol3 As New DataGridTextBoxColumn
        Textcol3.MappingName = "unite"
        If close_lan = "1" Then
            Textcol3.HeaderText = "الوحدة"
        ElseIf close_lan = "2" Then
            Textcol3.HeaderText = "Unit"
        ElseIf close_lan = "3" Then
            Textcol3.HeaderText = "الوحدة"
        End If
        Textcol3.NullText = ""
        Textcol3.Width = 50
        Textcol3.ReadOnly = True
        aGridTableStyle.GridColumnStyles.Add(Textcol3)

        Dim Textcol4 As New DataGridTextBoxColumn
        Textcol4.MappingName = "lpay"
        If close_lan = "1" Then
            Textcol4.HeaderText = "الافرادي"
        ElseIf close_lan = "2" Then
            Textcol4.HeaderText = "U Price"
        ElseIf close_lan = "3" Then
            Textcol4.HeaderText = "الافرادي"
        End If
        Textcol4.NullText = ""
        Textcol4.Width = 80
        Textcol4.ReadOnly = True
        aGridTableStyle.GridColumnStyles.Add(Textcol4)
        Dim Textcol5 As New DataGridTextBoxColumn
        Textcol5.MappingName = "lsel"
        If close_lan = "1" Then
            Textcol5.HeaderText = "الاجمالي"
        ElseIf close_lan = "2" Then
            Textcol5.HeaderText = "Total"
        ElseIf close_lan = "3" Then
            Textcol5.HeaderText = "الاجمالي"
        End If

        Textcol5.NullText = ""
        Textcol5.Width = 100
        aGridTableStyle.GridColumnStyles.Add(Textcol5)

        DataGrid3.TableStyles.Add(aGridTableStyle)
    End Sub

    ''' <summary>
    ''' Takes the name from column 1 of the clicked row and looks it up by sname, or by sname1 when
    ''' close_lan is 2. This matches the column DisplayResults5 shows in that language.
    ''' </summary>
    Private Sub DataGrid2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid2.MouseUp
        Try
            xx = DataGrid2.CurrentCell.ColumnNumber
            yy = DataGrid2.CurrentCell.RowNumber
            Dim tex As String
            tex = DataGrid2.Item(yy, 1).ToString.Trim
            query3 = "select * from stores1 where sname = @sname"
            If close_lan = "2" Then query3 = "select * from stores1 where sname1 = @sname"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", tex)
            data_set3 = New System.Data.DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The fields are filled only when exactly one row matches (kk3 = 0). No match or a
            ' duplicate name leaves the edit fields as they were.
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' n_storid and n_storname keep the raw database values, while Label44 shows
                ' snumber passed through Val.
                n_storid = data_row3("snumber")
                n_storname = data_row3("sname")
                Label44.Text = Val(data_row3("snumber"))
                TextBox5.Text = data_row3("sname")
                TextBox22.Text = data_row3("saddress")
                TextBox26.Text = data_row3("sname1")
                ' An sdef of 1 ticks CheckBox2 and 0 clears it. Any other value leaves the box
                ' unchanged.
                If Val(data_row3("sdef")) = 1 Then
                    CheckBox2.Checked = True
                ElseIf Val(data_row3("sdef")) = 0 Then
                    CheckBox2.Checked = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1664")

        End Try
    End Sub


    ''' <summary>
    ''' These menu items call the matching toolbar button handlers, so both routes run the same
    ''' code.
    ''' </summary>
    Private Sub ToolStripMenuItem101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem101.Click
        ToolStripButton6_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem102.Click
        ToolStripButton7_Click(sender, e)
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton11_Click(sender, e)
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists the mcom value of treetable1 rows whose mchek is 0 or 2, in mfraction order. ListBox1
    ''' is hidden when there are none.
    ''' </summary>
    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        Try
            ListBox1.Items.Clear()
            strSQL2 = "select * from treetable1 where mchek = 0 or mchek =2 order by mfraction asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row2.Item("mcom"))
                Next
                ListBox1.Visible = True
            Else
                ListBox1.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1292")
        End Try

    End Sub


End Class
