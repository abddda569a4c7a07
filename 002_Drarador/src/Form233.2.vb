' Drives a stock-movement form: it looks up store names into a suggestion list, lists tree entries
' with alternating row colours, adds a prior-balance row to a ledger grid, and opens the document
' form that matches a selected grid row. prev picks a query by the checked radio button, sums a_in
' minus a_out over earlier rows and writes the result into the grid row at r1_nd plus one. The
' handlers share adapters, datasets and counters that each query overwrites. The insert and delete
' helpers each open their own connection, run one statement and close it in Finally.
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form233
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' data_adapter4 and data_set4 hold only prev's balance query, and data_row4 is the row being
    ''' summed there; oCmd is used by the helpers only as the holder of their connection.
    ''' </summary>
    Dim data_adapter4 As SqlDataAdapter
    Dim data_set4 As DataSet
    Dim oCmd As SqlCommand
    Dim data_row4 As DataRow
    ''' <summary>
    ''' Inside prev, the parameter of the same name hides this field.
    ''' </summary>
    Dim name1 As String
    ''' <summary>
    ''' Query text chosen in prev by the checked radio button and the sstor filter.
    ''' </summary>
    Dim strSQL3 As String
    ''' <summary>
    ''' Index of the last row in data_set4, so -1 means no earlier rows were found.
    ''' </summary>
    Dim kk4 As Integer
    ''' <summary>
    ''' qqq is the running balance, and r1_rqqq keeps a copy of it after rounding.
    ''' </summary>
    Dim qqq, r1_rqqq As Decimal
    Dim fdate As String
    Dim sstor As String
    ''' <summary>
    ''' Index of the last written row of DataGridView1; prev adds one before writing, so a grid
    ''' holding rows 0 to 4 needs r1_nd = 4 for the new row to land at index 5.
    ''' </summary>
    Dim r1_nd As Integer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            ' Trimmed text; an empty box leaves the suggestion list exactly as it was.
            d = TextBox2.Text.Trim
            If d = "" Then Exit Sub
            ListBox2.Items.Clear()
            ' Exact-name probe: kk2 = 0 means exactly one store has this name, so the typed text
            ' already names a store and the list is hidden instead of offering suggestions.
            strSQL2 = "select * from stores1 where sname = @d order by sname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count - 1)
            If kk2 = 0 Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            End If
            ' Second pass matches the typed text anywhere in sname, with the wildcards built
            ' around the bound parameter rather than spliced into the SQL.
            strSQL2 = "select * from stores1 where sname like '%' + @d + '%' order by sname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count - 1)
            ' No substring match hides the list; otherwise every match is added in ascending name
            ' order and the list is raised above neighbouring controls.
            If kk2 < 0 Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    nameh = data_row2("sname")
                    ListBox2.Items.Add(nameh)
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If

        Catch ex As Exception
            ' On any query failure the list keeps whatever state it had when the error hit.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2060")
        End Try
    End Sub
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Try

            ListView2.Items.Clear()
            Dim temp3 As Integer

            ' Only rows whose mchek is one of three values are shown, sorted by mname.
            strSQL2 = "select * from treetable1 where mchek = '1' OR mchek = '4' OR mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count - 1)
            ' With no rows the list is hidden, and the colouring loop below then runs zero times.
            If kk2 < 0 Then
                ListView2.Visible = False

            ElseIf kk2 >= 0 Then
                For ix As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(ix)
                    ' First column is mnumber, with mname as its subitem.
                    item = ListView2.Items.Add(data_row2("mnumber"))
                    item.SubItems.Add(data_row2("mname"))

                Next

                ListView2.Visible = True
                ListView2.BringToFront()
            End If
            ' temp3 flips between 1 and 2 on each row, so rows 0, 2, 4 get LemonChiffon and rows
            ' 1, 3 get White.
            temp3 = 1

            ' Any error while colouring is swallowed here, so it never reaches the outer message
            ' box.
            Try
                For ino As Integer = 0 To ListView2.Items.Count - 1
                    If temp3 = 1 Then
                        ListView2.Items(ino).BackColor = Color.LemonChiffon
                        temp3 = 2
                    ElseIf temp3 = 2 Then
                        ListView2.Items(ino).BackColor = Color.White
                        temp3 = 1
                    End If
                Next
                temp3 = 1
            Catch ex As Exception


            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2059")
        End Try

    End Sub
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        Try

            ListBox2.Items.Clear()
            ' Lists every store; on an empty table kk2 is -1, the loop is skipped, and the empty
            ' list is still shown.
            strSQL2 = "select * from stores1 order by sname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count - 1)
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                nameh = data_row2("sname")
                ListBox2.Items.Add(nameh)
            Next
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ' Selecting and focusing the list lets the user pick a store with the keyboard
            ' straight away.
            ListBox2.Select()
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2064")
        End Try
    End Sub
    Sub prev(ByVal name1 As String)
        Try
            ' The balance row is dated one day before DateTimePicker1, the date shown in column 0
            ' as yyyy/MM/dd.
            DateTimePicker3.Value = DateTimePicker1.Value.AddDays(-1)

            Dim fmday As String = Format(DateTimePicker3.Value, "yyyy/MM/dd")
            ' The first checked button from 1 to 9 decides which bkind values count; RadioButton1
            ' counts every kind.
            If RadioButton1.Checked = True Then
                If sstor = "" Then
                    ' A table name cannot be a SQL parameter, so name1 is joined into the text
                    ' while the date and place stay bound.
                    strSQL3 = "select * from " & name1 & " WHERE bdate < @fdate order by bdate "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE place = @sstor and bdate < @fdate order by bdate "
                End If
            ElseIf RadioButton2.Checked = True Then
                If sstor = "" Then
                    ' AND binds tighter than OR, so each OR branch repeats the date test (and the
                    ' place test below) to keep every kind limited to rows before @fdate.
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مبيع آجل' and bdate < @fdate or bkind = 'مبيع نقدي' and bdate < @fdate order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مبيع آجل' and bdate < @fdate and place = @sstor or bkind = 'مبيع نقدي' and bdate < @fdate  and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton3.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع مبيع آجل' and bdate < @fdate or bkind = 'مرتجع مبيع نقدي' and bdate < @fdate order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع مبيع آجل' and bdate < @fdate and place = @sstor or bkind = 'مرتجع مبيع نقدي' and bdate < @fdate and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton4.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'شراء آجل' and bdate < @fdate or bkind = 'شراء نقدي' and bdate < @fdate order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'شراء آجل' and bdate < @fdate and place = @sstor or bkind = 'شراء نقدي' and bdate < @fdate and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton5.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع شراء آجل' and bdate < @fdate or bkind = 'مرتجع شراء نقدي' and bdate < @fdate order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مرتجع شراء آجل' and bdate < @fdate and place = @sstor or bkind = 'مرتجع شراء نقدي' and bdate < @fdate and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton6.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'أول مدة' and bdate < @fdate order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'أول مدة' and bdate < @fdate and place = @sstor  order by bdate ,orderz "
                End If
            ElseIf RadioButton7.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مناقلة إدخال' and bdate < @fdate or bkind = 'مناقلة إخراج' and bdate < @fdate order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'مناقلة إدخال' and bdate < @fdate and place = @sstor or bkind = 'مناقلة إخراج' and bdate < @fdate and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton8.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'تصنيع إخراج' and bdate < @fdate or bkind = 'تصنيع إدخال' and bdate < @fdate order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'تصنيع إخراج' and bdate < @fdate and place = @sstor or bkind = 'تصنيع إدخال' and bdate < @fdate and place = @sstor order by bdate ,orderz "
                End If
            ElseIf RadioButton9.Checked = True Then
                If sstor = "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'فاتورة استيراد' and bdate < @fdate order by bdate ,orderz "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE bkind = 'فاتورة استيراد' and bdate < @fdate and place = @sstor  order by bdate ,orderz "
                End If
            End If
            data_adapter4 = New SqlDataAdapter(strSQL3, CSUD)
            ' Both parameters are always added, with null turned into an empty string; when the
            ' chosen query has no @sstor, that parameter goes unused.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@fdate", If(fdate, ""))
            data_adapter4.SelectCommand.Parameters.AddWithValue("@sstor", If(sstor, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = (data_set4.Tables(0).Rows.Count - 1)
            ' No earlier rows: the appended row shows a zero balance in column 10 and leaves the
            ' debit and credit columns 8 and 9 empty.
            If kk4 < 0 Then
                DataGridView1.Rows.Add()

                r1_nd = r1_nd + 1
                DataGridView1.Item(0, r1_nd).Value = fmday
                DataGridView1.Item(1, r1_nd).Value = "الرصيد السابق"
                DataGridView1.Item(2, r1_nd).Value = ""
                DataGridView1.Item(3, r1_nd).Value = ""
                DataGridView1.Item(4, r1_nd).Value = ""
                DataGridView1.Item(5, r1_nd).Value = ""
                DataGridView1.Item(6, r1_nd).Value = ""
                DataGridView1.Item(7, r1_nd).Value = ""
                DataGridView1.Item(8, r1_nd).Value = ""
                DataGridView1.Item(9, r1_nd).Value = ""
                DataGridView1.Item(10, r1_nd).Value = "0"
                ' Column 11 carries Label3's text on both branches.
                DataGridView1.Item(11, r1_nd).Value = Label3.Text
                DataGridView1.Item(12, r1_nd).Value = ""
            ElseIf kk4 >= 0 Then
                qqq = 0
                For i = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ' Balance is the sum of a_in minus a_out; rows (10, 0), (0, 4) and (3, 0) give
                    ' 9.
                    qqq = qqq + data_row4("a_in") - data_row4("a_out")
                Next
                ' Formatting with countn and reading the result back sets the balance's precision;
                ' with a format of "0.00", 9.456 would become 9.46.
                qqq = CDbl(qqq.ToString(countn))
                r1_rqqq = qqq
                DataGridView1.Rows.Add()
                r1_nd = r1_nd + 1
                DataGridView1.Item(0, r1_nd).Value = fmday
                DataGridView1.Item(1, r1_nd).Value = "الرصيد السابق"
                DataGridView1.Item(2, r1_nd).Value = ""
                DataGridView1.Item(3, r1_nd).Value = ""
                DataGridView1.Item(4, r1_nd).Value = ""
                DataGridView1.Item(5, r1_nd).Value = ""
                DataGridView1.Item(6, r1_nd).Value = ""
                DataGridView1.Item(7, r1_nd).Value = ""
                ' A zero or positive balance goes to column 8 and a negative one goes to column 9
                ' as its magnitude, so -5 shows 5 in column 9 while column 10 keeps the signed -5.
                If qqq >= 0 Then
                    DataGridView1.Item(8, r1_nd).Value = qqq
                    DataGridView1.Item(9, r1_nd).Value = ""
                Else
                    DataGridView1.Item(8, r1_nd).Value = ""
                    DataGridView1.Item(9, r1_nd).Value = Math.Abs(qqq)
                End If
                DataGridView1.Item(10, r1_nd).Value = qqq
                DataGridView1.Item(11, r1_nd).Value = Label3.Text
                DataGridView1.Item(12, r1_nd).Value = ""


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2065")
        End Try
    End Sub
    Private Sub DataGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp
        Dim m1 As String
        Dim m2, m33 As Integer
        ' DataGrid.Item takes row then column, so columns 2, 3 and 4 below are read from the row
        ' under the current cell.
        m2 = DataGrid1.CurrentCell.ColumnNumber
        m33 = DataGrid1.CurrentCell.RowNumber

        m1 = DataGrid1.Item(m33, 2).ToString
        ' Rows that are not the prior-balance label get a menu caption built from columns 3 and 4;
        ' an error while reading those cells leaves the caption unchanged.
        If m1 <> "رصيد سابق" Then
            Try
                MenuItem1.Text = "إظهار " + DataGrid1.Item(m33, 3).ToString + " " + DataGrid1.Item(m33, 4).ToString
            Catch
            End Try
        End If

    End Sub
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim r4 As Integer
        r4 = DataGrid1.CurrentCell.RowNumber
        ' An empty caption means no document row was chosen, so nothing opens.
        If MenuItem1.Text = "" Then Exit Sub
        Dim dkind As String = DataGrid1.Item(r4, 3).ToString

        ' The tests run in order and the first match wins. Each reads the kind from column 3 of
        ' the selected DataGrid1 row, while the document number comes from column 4 of the
        ' same row.
        If dkind = "دفع" Then
            ' number is assigned before each target form is created and shown.
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form6
            d23.Show()
            Exit Sub
        End If
        If dkind = "قبض" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form8
            d23.Show()
            Exit Sub
        End If
        If dkind = "قيد" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form120
            d23.Show()
            Exit Sub
        End If
        If dkind = "يومية" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form9
            d23.Show()
            Exit Sub
        End If
        If dkind = "ميزانية" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form14
            d23.Show()
            Exit Sub
        End If
        If dkind = "افتتاحي" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form20
            d23.Show()
            Exit Sub
        End If
        If dkind = "أول مدة" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form80
            d23.Show()
            Exit Sub
        End If
        If dkind = "شراء آجل" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form115
            ' The purchase kinds check ubuys first: "0" shows a message and disposes the created
            ' form without showing it.
            If ubuys = "0" Then MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه") : d23.Dispose() : Exit Sub
            d23.Show()
            Exit Sub
        End If
        If dkind = "شراء نقدي" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form115
            If ubuys = "0" Then MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه") : d23.Dispose() : Exit Sub
            d23.Show()
            Exit Sub
        End If
        ' Credit and cash variants of the same kind open the same form; a kind matching none of
        ' these tests opens nothing.
        If dkind = "مبيع آجل" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form103
            d23.Show()
            Exit Sub
        End If
        If dkind = "مبيع نقدي" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form103
            d23.Show()
            Exit Sub
        End If
        ' Both transfer directions open one form.
        If dkind = "مناقلة إدخال" Or dkind = "مناقلة إخراج" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form66
            d23.Show()
            Exit Sub
        End If
        If dkind = "مرتجع شراء آجل" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form241
            d23.Show()
            Exit Sub
        End If
        If dkind = "مرتجع مبيع آجل" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form176
            d23.Show()
            Exit Sub
        End If

        If dkind = "مرتجع شراء نقدي" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form241
            d23.Show()
            Exit Sub
        End If
        If dkind = "مرتجع مبيع نقدي" Then
            number = DataGrid1.Item(r4, 4).ToString
            Dim d23 As New Form176
            d23.Show()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Removes every row of table_name over the CSQD connection.
    ''' </summary>
    Sub delet_record(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim strDeleteStmt As String
        strDeleteStmt = "delete from " & table_name
        Dim myCommand As New SqlCommand(strDeleteStmt, oCmd.Connection)
        Try
            ' Open is inside the Try, so a failed connection is reported too, and Finally closes
            ' the connection even after Exit Sub.
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes rows where column t1 equals t2 over CSUD; the column name is joined into the text,
    ''' while the value is bound and null becomes an empty string.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strDeleteStmt As String
        strDeleteStmt = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim myCommand As New SqlCommand(strDeleteStmt, oCmd.Connection)
        myCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4882")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' No column list is given, so the 13 values must match the table's column count and order
    ''' exactly.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        ' Open runs before the Try, so a failed connection is not caught here and reaches the
        ' caller.
        oCmd.Connection.Open()
        Dim cmd As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try

            cmd.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13}
            For n As Integer = 0 To values.Length - 1
                ' Parameter names are built as @t1 to @t13 from the loop index plus one, each null
                ' value becoming an empty string.
                cmd.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2066")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as insert_record with 9 positional values, so the table must have exactly 9
    ''' columns in that order.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim cmd As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try

            cmd.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
            For n As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Empties table_name like delet_record but over CSUD, and its Open sits outside the Try, so an
    ''' open failure reaches the caller.
    ''' </summary>
    Sub delet_rows(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strDeleteStmt As String
        strDeleteStmt = "delete from " & table_name
        Dim myCommand As New SqlCommand(strDeleteStmt, oCmd.Connection)
        Try
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2205")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
