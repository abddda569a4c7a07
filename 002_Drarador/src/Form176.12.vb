' Runs the account, currency and store lookups behind Form176's invoice entry, mostly through
' shared module-level adapters, data sets and row counters (data_adapter2, kk2 and similar) that
' each routine overwrites with its own query. Typing in TextBox2 or TextBox20 searches treetable,
' first for an exact match and then for a partial one, and shows the hits in ListBox2. The
' KeyPress handlers move focus between each text box and that list. Changing the currency in
' ComboBox3 sets the exchange rate in TextBox1, calls Prev, and can move the grid cursor to the
' row after the last filled one, which it finds through Lap_datagridveiw1. The ado and dao flags
' each let one call skip its normal work and then reset themselves to "0".
Imports System.Data.SqlClient

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes m_acount through Modify_table three times, each call taking the previous result, and
    ''' selects every row from the table named by the final result. Only a failed read has a visible
    ''' effect: the inner Catch shows the warning picked by msg2 ("1", "2" or "3"; any other value
    ''' shows nothing) and closes the form.
    ''' </summary>
    Private Sub Mony_acounts(ByVal m_acount As String)
        Try
            Dim strSQL As String
            Dim new_acount As String
            Dim d_set As New DataSet

            new_acount = Modify_table(m_acount)
            new_acount = Modify_table(new_acount)
            new_acount = Modify_table(new_acount)

            Try
                strSQL = "select * from " & new_acount
                Dim d_adapter As New SqlClient.SqlDataAdapter(strSQL, CSUD)
                d_set = New DataSet
                d_adapter.Fill(d_set)
            Catch ex As Exception
                If msg2 = "1" Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حسابات المتاجرة للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.MsgBoxRight + 64, "تنبيه")
                ElseIf msg2 = "2" Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الصندوق الافتراضي للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.MsgBoxRight + 64, "تنبيه")
                ElseIf msg2 = "3" Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب ذمم فاتورة المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.MsgBoxRight + 64, "تنبيه")
                End If
                Me.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2487")
        End Try
    End Sub
    ''' <summary>
    ''' The test uses equality, not a flag check, so the grid's exception is suppressed only when
    ''' the context is exactly Formatting combined with PreferredSize; any other context, including
    ''' Formatting alone, keeps the default behaviour.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError

        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub
    ''' <summary>
    ''' Fills ComboBox4 with the acom names of treetable rows whose cchek is '0' or '1', in fraction
    ''' order, then shows bas413 as the current text.
    ''' </summary>
    Sub Lod_c4()
        Try
            ' A dao value of "1" skips exactly one reload and then clears itself, so the next call
            ' loads normally.
            If dao = "1" Then
                dao = "0"
                Exit Sub
            End If
            ComboBox4.Items.Clear()
            strSQL1 = "select * from treetable where cchek ='0' or cchek ='1' order by fraction asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox4.Items.Add(data_row1("acom"))
            Next
            ComboBox4.Text = bas413
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2515")
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox12 from drarador021 in taa03 order, using taa03 or taa04 depending on
    ''' close_lan.
    ''' </summary>
    Sub Lod_c12()
        Try

            ComboBox12.Items.Clear()
            strSQL1 = "select * from drarador021 order by taa03"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                Exit Sub
            End If
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If close_lan = "1" Then
                    ComboBox12.Items.Add(data_row1("taa03"))
                ElseIf close_lan = "2" Then
                    ComboBox12.Items.Add(data_row1("taa04"))
                ElseIf close_lan = "3" Then
                    ComboBox12.Items.Add(data_row1("taa03"))
                End If
            Next
            ' data_row1 now holds the last row read, so the combo shows the largest taa03 in the
            ' sort order, whatever close_lan chose for the list.
            ComboBox12.Text = data_row1("taa03")
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A3002")
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Lode_inv = "N"
        Call Process1_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Sets coust_p and coos2 from the treetable row whose acom equals TextBox2's text. A blank box
    ''' sets the fixed defaults below instead.
    ''' </summary>
    Sub Acc_price()
        Try
            If TextBox2.Text.Trim = "" Then
                coust_p = "مستهلك"
                coos2 = "0"
                Exit Sub
            End If

            Dim bb As String = TextBox2.Text
            strsql11 = "select * from treetable where acom = @acom"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", bb)
            data_set11 = New DataSet()
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' kk11 is the row count minus one, so "0" means exactly one match; zero or several
            ' matches leave coust_p and coos2 at their previous values.
            If kk11 = "0" Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                coust_p = data_row11("trea1")
                coos2 = data_row11("trea2")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2516")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the invoice grid to 150 blank rows and reloads the store lists of its two combo
    ''' columns.
    ''' </summary>
    Public Sub Cler_datagrid()

        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add(150)
        first = "0"
        Call Coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
        ' Stores are read with sdef descending, and each row adds sname to Column11 and sname1 to
        ' Column18, so the same index points to the same store in both lists.
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        Column11.Items.Clear()
        Column18.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column11.Items.Add(data_row2("sname"))
            Column18.Items.Add(data_row2("sname1"))
        Next
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Val gives 0 for empty or non-numeric text as well as for "0", so the rate box falls back
        ' to "1" in all of those cases. Setting Text raises this event once more, and it then
        ' stops because the value is 1.
        If Val(TextBox1.Text.Trim) = "0" Then
            TextBox1.Text = "1"
        End If
    End Sub
    ''' <summary>
    ''' Scans the grid's rows and leaves cr11 at the index of the last row whose first or second
    ''' cell has text (-1 if none) and cr12 at the number of such rows.
    ''' </summary>
    Sub Lap_datagridveiw1()
        Dim stxt As String
        Dim stxt2 As String
        Try



            cr11 = -1
            cr12 = "0"
            ' The grid holds far fewer than 1001 rows after Cler_datagrid, so the loop stops when
            ' an index past the last row throws; the empty Catch keeps the counts found so far.
            For ff As Integer = "0" To 1000
                With DataGridView1
                    stxt = .Rows(ff).Cells(0).Value
                    stxt2 = .Rows(ff).Cells(1).Value

                    If stxt <> "" Or stxt2 <> "" Then
                        cr12 = cr12 + 1
                        cr11 = ff
                    End If

                End With
            Next



        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Counts the rows of DataGridView2 whose second cell has text, leaving dr12 at that count
    ''' minus one.
    ''' </summary>
    Sub Lap_datagridveiw2()

        Try



            dr12 = -1

            ' The loop ends when indexing past the last row throws into the empty Catch, not when
            ' it reaches its upper bound.
            For ff As Integer = 0 To 10000000
                With DataGridView2
                    If CStr(.Rows(ff).Cells(1).Value) <> "" Then

                        dr12 = dr12 + 1

                    End If
                End With
            Next



        Catch ex As Exception

        End Try
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Label12.Text = ComboBox3.Text
        Try
            ' bas42 is compared as the base currency: any other currency takes its rate from
            ' currency.cnumber and can be edited, while the base currency is fixed at 1 with the
            ' box locked.
            If ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= 0 Then
                    ' If several currency rows share the name, the last one returned supplies the
                    ' rate.
                    data_row = data_set.Tables(0).Rows(kk)
                    TextBox1.Text = data_row("cnumber")
                    If TextBox1.Text.Trim = "" Then
                        TextBox1.Text = "1"
                    End If
                Else
                    TextBox1.Text = "1"
                End If
                TextBox1.Enabled = True
            ElseIf ComboBox3.Text = bas42 Then
                TextBox1.Text = "1"
                TextBox1.Enabled = False
            End If
            ' Prev is given the current TextBox2 account, datese22, the selected currency and
            ' now_orderz, so it sees the rate just set above.
            Call [Prev](TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            If bas399 = "1" Then


                Call Lap_datagridveiw1()
                DataGridView1.Select()
                DataGridView1.Focus()
                ' The cursor goes to Column1 of the row after the last filled one, or to row 0
                ' when cr11 is -1. If the last filled row is the last row of the grid, the index
                ' is out of range and the Catch shows the message.
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")


            End If


        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2369")
        End Try
    End Sub
    ''' <summary>
    ''' Escape clears the search and hides the suggestions. Enter moves focus into ListBox2 when it
    ''' holds suggestions and otherwise keeps focus on TextBox2.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
        ElseIf e.KeyChar = Chr(Keys.Enter) Then 'ENTER 
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox2.Select()
                TextBox2.Focus()
            End If
        End If
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            If ado = "0" Then

                If TextBox2.Text.Trim = "" Then
                    Exit Sub
                End If
                ListBox2.Items.Clear()
                dd = TextBox2.Text.Trim
                strSQL1 = "select * from treetable where acom = @acom and cchek ='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Exactly one exact acom match hides the list and fills TextBox15 from trea8 only
                ' if it is still blank. No match, or several matches, fall through to the partial
                ' search.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False
                    If TextBox15.Text.Trim = "" Then
                        TextBox15.Text = data_row2("trea8")
                    End If
                    Exit Sub
                End If
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek ='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' No partial match sets acount_exist to "1" and keeps the caret at the end of the
                ' text so typing can continue.
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length()
                    acount_exist = "1"
                    Exit Sub
                End If
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Items.Add(data_row2("acom"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    Exit Sub
                ElseIf kk2 > 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
            ado = "0"
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1402")
        End Try
    End Sub
    ''' <summary>
    ''' When focus leaves TextBox20, its text is resolved against treetable.trea13. A single exact
    ''' match fills the payment, list and party fields, while otherwise the partial matches are
    ''' offered, or creating a new account is suggested.
    ''' </summary>
    Private Sub TextBox20_Leave(sender As Object, e As EventArgs) Handles TextBox20.Leave
        Try


            If TextBox20.Text = "" Then
                Label29.Text = "0"
                Exit Sub
            End If
            name1 = TextBox20.Text.Trim()
            ListBox2.Items.Clear()
            strSQL1 = "select * from treetable where trea13 = @trea13 and cchek ='1' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", name1)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Exactly one exact match is needed here; several exact matches take the Else branch
            ' and are listed as suggestions.
            If kk2 = "0" Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Writing the matched name back raises TextBox20_TextChanged, which runs its own
                ' lookup unless ado is set.
                TextBox20.Text = data_row2("trea13")
                ' trea3 decides the payment type: "0" leaves ComboBox1 free, "1" locks it to Cash
                ' and "2" locks it to Credit; any other value leaves ComboBox1 as it was.
                If data_row2("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row2("trea3") = "1" Then

                    ComboBox1.Text = "Cash"
                    ComboBox1.Enabled = False

                ElseIf data_row2("trea3") = "2" Then
                    ComboBox1.Text = "Credit"
                    ComboBox1.Enabled = False
                End If

                ToolStripComboBox3.Text = data_row2("trea14")
                ' The picker date is stored as year/month/day with two-digit month and day, which
                ' is the form Prev receives here.
                datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                Call [Prev](TextBox20.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                ComboBox6.Text = data_row2("trea1")
                ListBox2.Visible = False

            Else
                strSQL1 = "select * from treetable where trea13 like '%' + @trea13 + '%' and cchek ='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", name1)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    ' Declining clears the box and returns focus to it. Accepting keeps the typed
                    ' name in new_name10, clears the box and opens Form102 modally.
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) <> DialogResult.Yes Then

                        TextBox20.Text = ""
                        TextBox20.Focus()
                        Exit Sub
                    Else
                        new_name10 = TextBox20.Text.Trim
                        TextBox20.Text = ""
                        Form102.ShowDialog()
                        Exit Sub
                    End If
                End If
                ' Reached only with at least one partial match, because the no-match case has
                ' already exited above.
                If kk2 >= 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("trea13"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4203")
        End Try
    End Sub
    ''' <summary>
    ''' Does the same Escape and Enter handling as TextBox2_KeyPress, but for TextBox20.
    ''' </summary>
    Private Sub TextBox20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox20.Text = ""
            TextBox20.Select()
            TextBox20.Focus()
        ElseIf e.KeyChar = Chr(Keys.Enter) Then 'ENTER 
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox20.Select()
                TextBox20.Focus()
            End If
        End If
    End Sub
    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged

        Try
            ' Uses the same ado skip-once rule as TextBox2_TextChanged, here searching trea13
            ' instead of acom.
            If ado = "0" Then

                If TextBox20.Text.Trim = "" Then
                    Exit Sub
                End If
                ListBox2.Items.Clear()
                dd = TextBox20.Text.Trim
                ' A lone "0" is not searched; the suggestions are just hidden.
                If dd = "0" Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                strSQL1 = "select * from treetable where trea13 = @trea13 and cchek ='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", dd)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' One exact trea13 match closes the list and fills a blank TextBox15 from trea8,
                ' so leaving the box afterwards still resolves the account in TextBox20_Leave.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False
                    If TextBox15.Text.Trim = "" Then
                        TextBox15.Text = data_row2("trea8")
                    End If
                    Exit Sub
                End If
                strSQL1 = "select * from treetable where trea13 like '%' + @trea13 + '%' and cchek ='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", dd)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox20.Focus()
                    TextBox20.SelectionStart = TextBox20.Text.Length()
                    acount_exist = "1"
                    Exit Sub
                End If
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' The suggestions show trea13, the searched column, as TextBox20_Leave does.
                    ListBox2.Items.Add(data_row2("trea13"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    Exit Sub
                ElseIf kk2 > 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("trea13"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
            ado = "0"
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4202")
        End Try
    End Sub
End Class
