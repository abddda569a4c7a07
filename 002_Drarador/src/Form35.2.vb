' Builds a running balance from SQL Server records and links grid rows to document forms. prev
' picks a query by the checked radio button and the optional place filter, sums a_in minus a_out
' over the records before fdate, and appends one balance row to DataGridView1. DataGrid1's
' mouse-up handler writes the clicked row's kind and number into MenuItem1's caption.
' MenuItem1_Click and click then read that kind, set the shared number variable and open the
' matching form. The remaining helpers run whole-table deletes, single-column deletes and
' positional inserts, each on a new connection held in oCmd and closed in Finally.
Imports System.Data.SqlClient
Partial Public Class Form35
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source grid for the menu handlers: column 2 marks balance rows, column 3 holds the record
    ''' kind and column 4 its number, all read with DataGrid.Item(row, column).
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Receives the balance row from prev, which writes columns 0 through 19 by index, so the grid
    ''' must have at least 20 columns.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButton1 through RadioButton9 choose the bkind filter in prev. They are tested in
    ''' numeric order, so the first checked one wins, and RadioButton1 applies no kind filter at
    ''' all.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Adapter and result set of the latest prev query; each call replaces both.
    ''' </summary>
    Private data_adapter4 As SqlDataAdapter
    Private data_set4 As DataSet
    ''' <summary>
    ''' Only its Connection property is used. Each database helper puts a new connection here and
    ''' closes it in Finally before returning.
    ''' </summary>
    Private oCmd As SqlCommand
    Dim data_row4 As DataRow
    Dim strSQL3 As String
    ''' <summary>
    ''' Index of the last returned row, so -1 means the query found nothing.
    ''' </summary>
    Dim kk4 As Integer
    ''' <summary>
    ''' qqq accumulates a_in minus a_out; r1_rqqq keeps the rounded balance after prev returns.
    ''' </summary>
    Dim qqq, r1_rqqq As Decimal
    Dim fdate As String
    ''' <summary>
    ''' Place filter. Empty means all places, and because VB compares Nothing equal to "", a Nothing
    ''' value also takes the unfiltered branches.
    ''' </summary>
    Dim sstor As String
    ''' <summary>
    ''' Index of the last DataGridView1 row written by prev.
    ''' </summary>
    Dim r1_nd As Integer
    ''' <summary>
    ''' Selects the sales form in MenuItem1_Click: "" opens Form103, "1" opens Form67, and any other
    ''' value opens nothing.
    ''' </summary>
    Dim mhm3 As String
    ''' <summary>
    ''' Appends a single balance row to DataGridView1, dated the day before DateTimePicker1, for
    ''' table name1 under the current radio-button and place filters.
    ''' </summary>
    Sub prev(ByVal name1 As String)

        Try

            Me.DateTimePicker3.Value = Me.DateTimePicker1.Value.AddDays(-1)
            ' cc is used only as the label in column 0. The query's cutoff comes from the fdate
            ' field, not from this date.
            Dim cc As String = Format(DateTimePicker3.Value, "yyyy/MM/dd")
            If RadioButton1.Checked = True Then
                ' Each radio button has two variants of its query: one without and one with the
                ' place = @sstor condition.
                If sstor = "" Then

                    strSQL3 = "select * from " & name1 & " WHERE bdate < @fdate order by bdate "
                ElseIf sstor <> "" Then
                    strSQL3 = "select * from " & name1 & " WHERE place = @sstor and bdate < @fdate order by bdate "
                End If
            ElseIf RadioButton2.Checked = True Then
                If sstor = "" Then
                    ' SQL evaluates AND before OR, so each OR arm repeats the bdate (and, in the
                    ' place variants, place) conditions. If they were written only once, the
                    ' second kind would bypass them.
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
                    ' Single-kind filters need no OR, so the condition is a plain AND chain.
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
            ' name1 is spliced into the text as the table name, while the values travel as
            ' parameters. If no radio button is checked, strSQL3 keeps the text from the previous
            ' call.
            data_adapter4 = New SqlDataAdapter(strSQL3, CSUD)
            ' A null fdate or sstor is sent as "". @sstor is added even when the chosen query does
            ' not reference it.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@fdate", If(fdate, ""))
            data_adapter4.SelectCommand.Parameters.AddWithValue("@sstor", If(sstor, ""))
            data_set4 = New DataSet
            ' Fill opens and closes the connection itself, so no explicit Open is needed here.
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' With no earlier records, the row still appears, showing "0" in the signed-balance
            ' column and blanks in the debit and credit columns.
            If kk4 < 0 Then
                DataGridView1.Rows.Add()
                ' The code relies on r1_nd holding the index of the grid's last row before this
                ' call, so that after the increment it addresses the row just added.
                r1_nd = r1_nd + 1
                DataGridView1.Item(0, r1_nd).Value = cc
                DataGridView1.Item(1, r1_nd).Value = "الرصيد السابق"
                DataGridView1.Item(2, r1_nd).Value = ""
                DataGridView1.Item(3, r1_nd).Value = ""
                DataGridView1.Item(4, r1_nd).Value = ""
                DataGridView1.Item(5, r1_nd).Value = ""
                DataGridView1.Item(6, r1_nd).Value = ""
                DataGridView1.Item(7, r1_nd).Value = ""
                DataGridView1.Item(8, r1_nd).Value = ""
                DataGridView1.Item(9, r1_nd).Value = ""
                DataGridView1.Item(10, r1_nd).Value = ""
                DataGridView1.Item(11, r1_nd).Value = ""
                DataGridView1.Item(12, r1_nd).Value = ""
                DataGridView1.Item(13, r1_nd).Value = ""
                DataGridView1.Item(14, r1_nd).Value = ""
                DataGridView1.Item(15, r1_nd).Value = "0"
                DataGridView1.Item(16, r1_nd).Value = Label3.Text
                DataGridView1.Item(17, r1_nd).Value = ""
                DataGridView1.Item(18, r1_nd).Value = ""
                DataGridView1.Item(19, r1_nd).Value = ""
            ElseIf kk4 >= 0 Then
                qqq = 0
                ' Example: rows (a_in 10, a_out 4) and (a_in 0, a_out 9) give qqq = 6 then -3.
                For i = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)


                    ' Late-bound arithmetic on the row's column objects; any exception it raises
                    ' is caught below and shown in the message box.
                    qqq = qqq + data_row4("a_in") - data_row4("a_out")


                Next

                ' Formats with the countn format string and parses the result back, which rounds
                ' the total to that format's precision before it is stored and displayed.
                qqq = CDbl(qqq.ToString(countn))
                r1_rqqq = qqq

                DataGridView1.Rows.Add()
                r1_nd = r1_nd + 1
                DataGridView1.Item(0, r1_nd).Value = cc
                DataGridView1.Item(1, r1_nd).Value = "الرصيد السابق"
                DataGridView1.Item(2, r1_nd).Value = ""
                DataGridView1.Item(3, r1_nd).Value = ""
                DataGridView1.Item(4, r1_nd).Value = ""
                DataGridView1.Item(5, r1_nd).Value = ""
                DataGridView1.Item(6, r1_nd).Value = ""
                DataGridView1.Item(7, r1_nd).Value = ""
                DataGridView1.Item(8, r1_nd).Value = ""
                DataGridView1.Item(9, r1_nd).Value = ""
                DataGridView1.Item(10, r1_nd).Value = ""
                DataGridView1.Item(11, r1_nd).Value = ""
                DataGridView1.Item(12, r1_nd).Value = ""

                ' A non-negative balance goes to column 13 and a negative one to column 14 as its
                ' absolute value. With qqq = -3, column 13 is blank, column 14 shows 3 and column
                ' 15 keeps -3.
                If qqq >= 0 Then
                    DataGridView1.Item(13, r1_nd).Value = qqq
                    DataGridView1.Item(14, r1_nd).Value = ""
                Else
                    DataGridView1.Item(13, r1_nd).Value = ""
                    DataGridView1.Item(14, r1_nd).Value = Math.Abs(qqq)
                End If

                DataGridView1.Item(15, r1_nd).Value = qqq
                DataGridView1.Item(16, r1_nd).Value = Label3.Text
                DataGridView1.Item(17, r1_nd).Value = ""
                DataGridView1.Item(18, r1_nd).Value = ""
                DataGridView1.Item(19, r1_nd).Value = ""
            End If

        Catch ex As Exception
            ' On any failure no balance row is added; only the message is shown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2065")
        End Try
    End Sub

    ''' <summary>
    ''' Only DataGrid1's current cell is read here. dd is assigned but not used afterward.
    ''' </summary>
    Private Sub DataGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp
        Dim dd As Integer
        dd = DataGrid1.CurrentCell.ColumnNumber
        Dim ii As Integer
        ii = DataGrid1.CurrentCell.RowNumber
        ' Rows whose column 2 holds this marker leave MenuItem1's caption unchanged, so it still
        ' shows the previously clicked row.
        If DataGrid1.Item(ii, 2).ToString <> "رصيد سابق" Then
            Try
                ' Caption is "إظهار " + kind + " " + number. The click handlers depend on this
                ' layout, and a failed read leaves the old caption in place.
                MenuItem1.Text = "إظهار " + DataGrid1.Item(ii, 3).ToString + " " + DataGrid1.Item(ii, 4).ToString
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the form for the record named in MenuItem1's caption.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim ii As Integer
        ii = DataGrid1.CurrentCell.RowNumber
        If MenuItem1.Text <> "" Then


            ' The six-character prefix "إظهار " puts the kind at index 6. Substring throws if the
            ' caption is shorter than 6 plus the length asked for, and no Try surrounds these
            ' checks. The short three-letter kinds are tested first.
            If MenuItem1.Text.Substring(6, 3) = "دفع" Then
                ' Each branch stores the record number in the shared number variable before
                ' showing its form.
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form6
                y.Show()

            ElseIf MenuItem1.Text.Substring(6, 3) = "قبض" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form8
                y.Show()

            ElseIf MenuItem1.Text.Substring(6, 3) = "قيد" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form120
                y.Show()
            ElseIf MenuItem1.Text.Substring(6, 5) = "يومية" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form9
                y.Show()
            ElseIf MenuItem1.Text.Substring(6, 7) = "ميزانية" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form14
                y.Show()
            ElseIf MenuItem1.Text.Substring(6, 7) = "افتتاحي" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form20
                y.Show()
            ElseIf MenuItem1.Text.Substring(6, 7) = "أول مدة" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form80
                y.Show()
            ElseIf MenuItem1.Text.Substring(6, 8) = "شراء آجل" Then

                ' The prefix (6) plus the eight-character kind plus one space gives index 15, so
                ' everything after that is the number. For example, a caption ending in "شراء آجل
                ' 57" yields "57".
                number = MenuItem1.Text.Substring(15, MenuItem1.Text.Length - 15)
                Dim y As New Form115
                ' The purchase form is created before the permission check. When ubuys is "0", it
                ' is disposed unshown and the handler exits.
                If ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    y.Dispose()
                    Exit Sub
                End If
                y.Show()
            ElseIf MenuItem1.Text.Substring(6, 9) = "شراء نقدي" Then
                ' The nine-character kind shifts the number to index 16 (6 + 9 + 1).
                number = MenuItem1.Text.Substring(16, MenuItem1.Text.Length - 16)
                Dim y As New Form115
                If ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    y.Dispose()
                    Exit Sub
                End If
                y.Show()

            ElseIf MenuItem1.Text.Substring(6, 8) = "مبيع آجل" Then
                number = DataGrid1.Item(ii, 4).ToString

                ' mhm3 decides which sales form opens for both sale kinds.
                If mhm3 = "" Then
                    Dim y As New Form103
                    y.Show()
                ElseIf mhm3 = "1" Then
                    Dim y As New Form67
                    y.Show()
                End If
            ElseIf MenuItem1.Text.Substring(6, 9) = "مبيع نقدي" Then
                number = DataGrid1.Item(ii, 4).ToString
                If mhm3 = "" Then
                    Dim y As New Form103
                    y.Show()
                ElseIf mhm3 = "1" Then
                    Dim y As New Form67
                    y.Show()
                End If
            ElseIf Mid(MenuItem1.Text, 7, 12) = "مناقلة إدخال" Or Mid(MenuItem1.Text, 7, 12) = "مناقلة إخراج" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form66
                y.Show()
            ElseIf Mid(MenuItem1.Text, 7, 14) = "مرتجع شراء آجل" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form241
                y.Show()
            ElseIf Mid(MenuItem1.Text, 7, 14) = "مرتجع مبيع آجل" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form176
                y.Show()
            ElseIf Mid(MenuItem1.Text, 7, 15) = "مرتجع شراء نقدي" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form241
                y.Show()
            ElseIf Mid(MenuItem1.Text, 7, 15) = "مرتجع مبيع نقدي" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form176
                y.Show()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Uses the same kind-to-form mapping as MenuItem1_Click but reads the kind straight from
    ''' column 3. It still requires a non-empty caption, and for both sale kinds it always opens
    ''' Form103, regardless of mhm3.
    ''' </summary>
    Sub click()
        Dim ii As Integer
        ii = DataGrid1.CurrentCell.RowNumber
        If MenuItem1.Text <> "" Then


            If DataGrid1.Item(ii, 3).ToString = "دفع" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form6
                y.Show()

            ElseIf DataGrid1.Item(ii, 3).ToString = "قبض" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form8
                y.Show()

            ElseIf DataGrid1.Item(ii, 3).ToString = "قيد" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form120
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "يومية" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form9
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "ميزانية" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form14
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "افتتاحي" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form20
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "أول مدة" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form80
                y.Show()
            ElseIf MenuItem1.Text.Substring(6, 8) = "شراء آجل" Then
                number = MenuItem1.Text.Substring(15, MenuItem1.Text.Length - 15)
                Dim y As New Form115
                If ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    y.Dispose()
                    Exit Sub
                End If
                y.Show()
            ElseIf MenuItem1.Text.Substring(6, 9) = "شراء نقدي" Then
                number = MenuItem1.Text.Substring(16, MenuItem1.Text.Length - 16)
                Dim y As New Form115
                If ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    y.Dispose()
                    Exit Sub
                End If
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "مبيع آجل" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form103
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "مبيع نقدي" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form103
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "مناقلة إدخال" Or DataGrid1.Item(ii, 3).ToString = "مناقلة إخراج" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form66
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "مرتجع شراء آجل" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form241
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "مرتجع مبيع آجل" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form176
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "مرتجع شراء نقدي" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form241
                y.Show()
            ElseIf DataGrid1.Item(ii, 3).ToString = "مرتجع مبيع نقدي" Then
                number = DataGrid1.Item(ii, 4).ToString
                Dim y As New Form176
                y.Show()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Removes every row of table_name, using the CSQD connection string.
    ''' </summary>
    Sub delet_record(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim strSQL As String = "delete from " & table_name
        Dim data_command As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            data_command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            ' Return inside Catch still runs Finally, so the connection is closed on failure too.
            Return
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2, on the CSUD connection.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' t1 is spliced in as a column name and t2 is bound as a value. For example,
        ' delet_record1("tbl", "code", "7") runs "delete from tbl where code = @t2" with @t2 =
        ' "7".
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim data_command As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        data_command.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            data_command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4882")
            Return
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 13 string values into table_name on the CSQD connection, converting each
    ''' null to "".
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        ' Open runs before the Try, so a connection failure reaches the caller instead of the
        ' message box.
        oCmd.Connection.Open()

        Dim data_command As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            ' With no column list, the 13 values must match the table's columns in count and
            ' order. SQL Server converts each string to its column's type and fails the insert if
            ' a conversion fails.
            data_command.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
            data_command.Parameters.AddWithValue("@t1", If(t1, ""))
            data_command.Parameters.AddWithValue("@t2", If(t2, ""))
            data_command.Parameters.AddWithValue("@t3", If(t3, ""))
            data_command.Parameters.AddWithValue("@t4", If(t4, ""))
            data_command.Parameters.AddWithValue("@t5", If(t5, ""))
            data_command.Parameters.AddWithValue("@t6", If(t6, ""))
            data_command.Parameters.AddWithValue("@t7", If(t7, ""))
            data_command.Parameters.AddWithValue("@t8", If(t8, ""))
            data_command.Parameters.AddWithValue("@t9", If(t9, ""))
            data_command.Parameters.AddWithValue("@t10", If(t10, ""))
            data_command.Parameters.AddWithValue("@t11", If(t11, ""))
            data_command.Parameters.AddWithValue("@t12", If(t12, ""))
            data_command.Parameters.AddWithValue("@t13", If(t13, ""))
            data_command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2066")
            Return
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same as insert_record, but for tables that take nine values.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        oCmd.Connection.Open()

        Dim data_command As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            data_command.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            data_command.Parameters.AddWithValue("@t1", If(t1, ""))
            data_command.Parameters.AddWithValue("@t2", If(t2, ""))
            data_command.Parameters.AddWithValue("@t3", If(t3, ""))
            data_command.Parameters.AddWithValue("@t4", If(t4, ""))
            data_command.Parameters.AddWithValue("@t5", If(t5, ""))
            data_command.Parameters.AddWithValue("@t6", If(t6, ""))
            data_command.Parameters.AddWithValue("@t7", If(t7, ""))
            data_command.Parameters.AddWithValue("@t8", If(t8, ""))
            data_command.Parameters.AddWithValue("@t9", If(t9, ""))
            data_command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Return
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Closes this form.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Empties table_name like delet_record, but on the CSUD connection and with Open outside the
    ''' Try, so open failures propagate to the caller.
    ''' </summary>
    Sub delet_rows(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL As String = "delete from " & table_name
        Dim data_command As New SqlCommand(strSQL, oCmd.Connection)
        Try
            data_command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2205")
            Return
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
