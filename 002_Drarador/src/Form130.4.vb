' Works out a balance brought forward for an account table and keeps a detail grid in step with
' the master grid. prev adds up debits and credits of the rows before a date and position,
' converting each amount according to its acunt4 value, and shows the net in Label29. Selecting or
' leaving a row in DataGridView1 makes sure drarador028 holds a record for that row's position,
' then reloads DataGridView2 from drarador028 and shades and numbers it through the two helper
' methods. Shared variables such as uu, eeetty, n_row_n and the data adapters and sets are
' overwritten on every call, so they only ever hold the last call's values.
Imports System.Data.SqlClient

Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the balance in one pass: each earlier row gives a debit and a credit, both are
    ''' converted, both are added to running sums, and Label29 gets debits minus credits.
    ''' </summary>
    Public Sub prev(ByVal aco As String, ByVal strtdate As String, ByVal t3 As String, ByVal t4 As String)
        Dim i As Integer
        Dim debt, credt, total As Decimal
        Dim aa As String
        Dim justnow As Decimal

        Try
            ' With no table name no query is run, and Label29 shows 0.
            If aco = "" Then
                Me.Label29.Text = 0
                Me.TextBox7.Focus()
                Exit Sub
            End If

            ' An empty t3 is treated as bas42, so by default rows in bas42 need no conversion.
            If t3 = "" Then t3 = bas42

            ' Each Modify_table pass takes the result of the one before. The table name is joined
            ' into the SQL text, while only strtdate and t4 are sent as parameters.
            aco = Modify_table(aco)
            aco = Modify_table(aco)
            aco = Modify_table(aco)
            Dim ds35 As New DataSet
            ' AND binds tighter than OR, so this selects rows dated before strtdate, plus rows on
            ' strtdate whose orderz is below t4.
            query35 = "select * from " & aco & " where dedate < @strtdate or dedate = @strtdate and orderz < @t4 order by dedate,orderz  "
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            ' A Nothing date or position is sent as an empty string rather than as a missing
            ' parameter.
            data_adapter35.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter35.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            debt = 0
            credt = 0
            Dim debt_f As Decimal = 0
            Dim credt_f As Decimal = 0
            total = 0
            ' With no earlier rows the balance is the literal "0", and the loop is skipped.
            If kk35 < 0 Then
                Me.Label29.Text = "0"
                Me.TextBox7.Focus()
                Exit Sub
            End If
            For i = 0 To kk35
                data_row35 = data_set35.Tables(0).Rows(i)
                aa = data_row35("acunt4")
                ' A row with an empty acunt4 is counted as a bas42 row.
                If aa = "" Then aa = bas42
                ' acunt5 is the multiplier used for non-bas42 rows; an empty value or "0" becomes
                ' 1, so a missing multiplier never zeroes an amount.
                If data_row35("acunt5") = "" Or data_row35("acunt5") = "0" Then
                    justnow = 1
                ElseIf data_row35("acunt5") <> "" Then
                    justnow = data_row35("acunt5")
                End If


                ' Whatever t3 is, bas42 rows take their amounts from debt and credit, and other
                ' rows take them from acunt2 and acunt3, where an empty value counts as 0.
                If aa = t3 And aa = bas42 Then
                    debt_f = data_row35("debt").ToString
                    credt_f = data_row35("credit").ToString

                ElseIf aa = t3 And aa <> bas42 Then
                    If data_row35("acunt2") = "" Then
                        debt_f = 0
                    ElseIf data_row35("acunt2") <> "" Then
                        debt_f = data_row35("acunt2").ToString
                    End If

                    If data_row35("acunt3") = "" Then
                        credt_f = 0
                    ElseIf data_row35("acunt3") <> "" Then
                        credt_f = data_row35("acunt3").ToString
                    End If
                ElseIf aa <> t3 And aa <> bas42 Then

                    If data_row35("acunt2") = "" Then
                        debt_f = 0
                    ElseIf data_row35("acunt2") <> "" Then
                        debt_f = data_row35("acunt2").ToString
                    End If

                    If data_row35("acunt3") = "" Then
                        credt_f = 0
                    ElseIf data_row35("acunt3") <> "" Then
                        credt_f = data_row35("acunt3").ToString
                    End If
                ElseIf aa <> t3 And aa = bas42 Then
                    debt_f = data_row35("debt").ToString
                    credt_f = data_row35("credit").ToString
                End If


                ' Rows in t3 are added as read. A bas42 row outside t3 is divided by
                ' Val(TextBox1.Text). Any other row is first multiplied by justnow: acunt2 100,
                ' acunt5 2 and TextBox1 4 give 100 * 2 / 4 = 50. Only positive amounts are
                ' converted. A zero in TextBox1 gives an infinite Double that cannot be stored in
                ' a Decimal, so the loop ends in the Catch.
                If aa <> t3 And aa = bas42 Then
                    If debt_f > 0 Then debt_f = CDbl(debt_f) / Val(Me.TextBox1.Text)
                    If credt_f > 0 Then credt_f = CDbl(credt_f) / Val(Me.TextBox1.Text)
                ElseIf aa <> t3 And aa <> bas42 Then
                    If debt_f > 0 Then debt_f = CDbl(debt_f * justnow) / Val(Me.TextBox1.Text)
                    If credt_f > 0 Then credt_f = CDbl(credt_f * justnow) / Val(Me.TextBox1.Text)
                End If

                debt = debt + debt_f
                credt = credt + credt_f
            Next
            total = debt - credt
            ' Formatting with countn sets the rounding. The CDbl round trip then drops trailing
            ' zeros, so a total formatted as 12.50 is shown as 12.5.
            Label29.Text = CDbl(total.ToString(countn))

        Catch ex As Exception
            ' Any failure, whether the query, a cell that is not numeric, or the conversion, ends
            ' the calculation with a message box; Label29 keeps its earlier text.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2586")
        End Try
    End Sub

    ''' <summary>
    ''' Shades rows alternately, starting with Lavender, so even indexes are Lavender and odd
    ''' indexes are Ivory; xs remembers the colour of the row before.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim i As Integer
        Dim xs As Integer
        Try
            For i = 0 To dgv.Rows.Count - 1
                ' Row 0 sets xs, so the alternation starts the same way on every call.
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    xs = 1
                Else
                    If xs = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        xs = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        xs = 1
                    End If
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Numbers the header cells from 1 in the grid's current row order. Both grids' header widths
    ''' are set on every call, whichever grid is passed.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim row As DataGridViewRow
        Dim vtn As Integer
        Try
            DataGridView1.RowHeadersWidth = 55
            DataGridView2.RowHeadersWidth = 50
            vtn = 1
            ' Cycle through all rows 
            For Each row In dgv.Rows
                ' The grid's blank new-entry row is given no number, so the count matches the real
                ' rows.
                If Not row.IsNewRow Then
                    ' Check to see that a new row is not being evaluated and add in increasing value for each row 
                    row.HeaderCell.Value = vtn.ToString
                    vtn = vtn + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")
        End Try
    End Sub

    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        ' The context must equal the combined Formatting and PreferredSize flags; an error with
        ' only one of the two flags does not match this test.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the sub-lines for the selected row of DataGridView1 into DataGridView2. A database
    ''' failure is shown in a message box; any other failure, such as having no current row, is
    ''' ignored silently.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        Try
            ' With no current row this throws, and the general Catch ends the handler with
            ' DataGridView2 left as it was.
            uu = Me.DataGridView1.CurrentRow.Index
            Me.DataGridView2.Rows.Clear()
            ' DataGridView2 has already been cleared, so a master row with an empty Column1 leaves
            ' the detail grid empty.
            If Me.DataGridView1.Rows(uu).Cells("Column1").Value = "" Then Exit Sub
            eeetty = Me.DataGridView1.Rows(uu).Cells("Column1").Value
            aaaddy = Me.DataGridView1.Rows(uu).Cells("Column22").Value
            color_nf = Me.DataGridView1.Rows(uu).Cells("Column15").Value
            ' Records in drarador028 are keyed by the row's position in the grid, not by a value in
            ' the row (the grid is not sortable). Removing rows changes which record a row matches.
            n_row_n = uu

            Dim cb1 As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn = Me.DataGridView2.Columns("Column6")
            Dim a1 As String
            ' The choices are cleared before each lookup, so choices from the previously selected
            ' row never carry over.
            cb1.Items.Clear()
            strSQL1 = "select * from drarador025 where taa01 = @taa01 and taa440 ='1'"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", eeetty)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' Choices for Column6 are filled only when exactly one drarador025 row matches. The
            ' choices are then every active drarador025 entry that shares its taa03. With zero or
            ' several matches the list stays empty.
            If kk1 = 0 Then
                ' kk1 is 0 here, so this reads the single matching row.
                data_row1 = data_set1.Tables(0).Rows(kk1)
                a1 = data_row1("taa03")

                strsql11 = "select * from drarador025 where taa03 = @taa03 and taa440 ='1'"
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@taa03", If(a1, ""))
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1

                For i As Integer = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(i)
                    cb1.Items.Add(data_row11("taa01"))
                Next
            End If

            ' Checks for the drarador028 record keyed by Column1 and the row position before
            ' reloading.
            strSQL1 = "select * from drarador028 where taa01 = @taa01 and taa06 = @taa06 "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", eeetty)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", n_row_n)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no record, insert_record22 is called with Column1 and Column22 each passed
            ' twice. With exactly one, update_recod gets the row's current Column22. With several,
            ' nothing is written.
            If kk2 < 0 Then
                insert_record22("drarador028", Me.DataGridView1.Rows(uu).Cells("Column1").Value, Me.DataGridView1.Rows(uu).Cells("Column1").Value, Me.DataGridView1.Rows(uu).Cells("Column22").Value, Me.DataGridView1.Rows(uu).Cells("Column22").Value, 0, n_row_n, "")
            ElseIf kk2 = 0 Then
                update_recod("drarador028", Me.DataGridView1.Rows(uu).Cells("Column22").Value, Me.DataGridView1.Rows(uu).Cells("Column1").Value, n_row_n)
            End If


            ' Loading again after the write means DataGridView2 shows any record just inserted,
            ' ordered by taa05.
            strSQL1 = "select * from drarador028 where taa01 = @taa01 and taa06 = @taa06 order by taa05  "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", eeetty)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", n_row_n)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)

                ' DataGridView2 was emptied at the start, so the row added on pass i is row i.
                Me.DataGridView2.Rows.Add()
                Me.DataGridView2.Rows(i).Cells("Column5").Value = data_row2("taa01")
                Me.DataGridView2.Rows(i).Cells("Column6").Value = data_row2("taa02")
                Me.DataGridView2.Rows(i).Cells("Column8").Value = data_row2("taa03")
                Me.DataGridView2.Rows(i).Cells("Column9").Value = data_row2("taa04")
                Me.DataGridView2.Rows(i).Cells("Column11").Value = data_row2("taa05")
            Next

            ' Shading and numbering run after every row is added, so they cover the whole reloaded
            ' set.
            coloring_rows_DataGridView(Me.DataGridView2)
            AutoNumberDataGridRows(Me.DataGridView2)

        Catch ex As SqlException
            ' Database errors are reported without a caption; all other errors end the handler
            ' without a message.
            MsgBox(ex.Message, vbExclamation)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' These are the same steps as SelectionChanged, driven by CurrentRow rather than e.RowIndex;
    ''' keep the two handlers in step. Errors are handled the same way here as well.
    ''' </summary>
    Private Sub DataGridView1_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowLeave
        Try
            ' The row is read from CurrentRow when the event fires, so which record is loaded
            ' depends on what CurrentRow is at that moment.
            uu = Me.DataGridView1.CurrentRow.Index
            Me.DataGridView2.Rows.Clear()
            If Me.DataGridView1.Rows(uu).Cells("Column1").Value = "" Then Exit Sub
            eeetty = Me.DataGridView1.Rows(uu).Cells("Column1").Value
            aaaddy = Me.DataGridView1.Rows(uu).Cells("Column22").Value
            color_nf = Me.DataGridView1.Rows(uu).Cells("Column15").Value
            n_row_n = uu

            Dim cb1 As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn = Me.DataGridView2.Columns("Column6")
            Dim a1 As String
            ' As in SelectionChanged, the choices are rebuilt only when exactly one active
            ' drarador025 row matches Column1.
            cb1.Items.Clear()
            strSQL1 = "select * from drarador025 where taa01 = @taa01 and taa440 ='1'"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", eeetty)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                a1 = data_row1("taa03")

                strsql11 = "select * from drarador025 where taa03 = @taa03 and taa440 ='1'"
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@taa03", If(a1, ""))
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1

                For i As Integer = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(i)
                    cb1.Items.Add(data_row11("taa01"))
                Next
            End If

            strSQL1 = "select * from drarador028 where taa01 = @taa01 and taa06 = @taa06 "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", eeetty)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", n_row_n)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' The same insert-or-update rule applies: no record gives an insert, one gives an
            ' update, and several give no write.
            If kk2 < 0 Then
                insert_record22("drarador028", Me.DataGridView1.Rows(uu).Cells("Column1").Value, Me.DataGridView1.Rows(uu).Cells("Column1").Value, Me.DataGridView1.Rows(uu).Cells("Column22").Value, Me.DataGridView1.Rows(uu).Cells("Column22").Value, 0, n_row_n, "")
            ElseIf kk2 = 0 Then
                update_recod("drarador028", Me.DataGridView1.Rows(uu).Cells("Column22").Value, Me.DataGridView1.Rows(uu).Cells("Column1").Value, n_row_n)
            End If


            strSQL1 = "select * from drarador028 where taa01 = @taa01 and taa06 = @taa06 order by taa05  "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", eeetty)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", n_row_n)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Cells are filled by index i, which relies on the Rows.Clear at the top of this
            ' handler.
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)

                Me.DataGridView2.Rows.Add()
                Me.DataGridView2.Rows(i).Cells("Column5").Value = data_row2("taa01")
                Me.DataGridView2.Rows(i).Cells("Column6").Value = data_row2("taa02")
                Me.DataGridView2.Rows(i).Cells("Column8").Value = data_row2("taa03")
                Me.DataGridView2.Rows(i).Cells("Column9").Value = data_row2("taa04")
                Me.DataGridView2.Rows(i).Cells("Column11").Value = data_row2("taa05")
            Next

            ' Shading and numbering are redone on the reloaded detail rows.
            coloring_rows_DataGridView(Me.DataGridView2)
            AutoNumberDataGridRows(Me.DataGridView2)

        Catch ex As SqlException
            ' Only SqlException shows a message here; anything else is caught and dropped.
            MsgBox(ex.Message, vbExclamation)
        Catch ex As Exception

        End Try
    End Sub

End Class
