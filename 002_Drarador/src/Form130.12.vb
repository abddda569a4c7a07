' Form130 loads lookup lists from SQL Server into its combo boxes, prepares two fixed-size grids,
' looks up currency rates and customer data, and works out the next document number. The loaders
' share module-level adapter, data-set, row and count fields
' (data_adapter1/data_set1/data_row1/kk1, and the "13" and "11" sets), so each call overwrites
' what the previous one left there. close_lan decides which column is shown or which of a paired
' set of combo boxes is visible: "1" and "3" use the first column, "2" the second. get_number
' filters on ComboBox5.Text, so lode_far1 or lod_c5 should fill and select ComboBox5 first.
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the account name through Modify_table three times and selects every row from the
    ''' resulting table. A failed query shows the notice chosen by msg2 and then closes the form.
    ''' </summary>
    Private Sub mony_acounts(ByVal m_acount As String)
        Try
            Dim ds As New DataSet
            Dim MyAdapter As SqlClient.SqlDataAdapter
            Dim ssstr, sql5 As String
            ' Each Modify_table call takes the previous call's output, not the original m_acount.
            ssstr = Modify_table(m_acount)
            ssstr = Modify_table(ssstr)
            ssstr = Modify_table(ssstr)

            Try
                sql5 = "select * from " & ssstr
                MyAdapter = New SqlClient.SqlDataAdapter(sql5, CSUD)
                ds = New DataSet
                MyAdapter.Fill(ds)
            Catch XX As Exception
                ' msg2 picks one of three notices asking the user to create and link the relevant
                ' invoice account in the invoice options. Any other value shows nothing, but the
                ' form still closes.
                If msg2 = 1 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حسابات المتاجرة للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 2 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الصندوق الافتراضي للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 3 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب ذمم فاتورة المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Me.Close()

            End Try

        Catch ex As Exception
            ' Only errors raised outside the inner Try, such as from Modify_table, reach this
            ' handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2487")

        End Try
    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The test needs Context to equal the combined Formatting and PreferredSize flags exactly.
        ' A context holding only one of them does not match, so its exception is still raised.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Try
            Dim r2 As Integer
            Try
                ' CurrentRow is Nothing when no row is current, so reading Index throws and row 0
                ' is used instead.
                r2 = DataGridView1.CurrentRow.Index
            Catch ex As Exception
                r2 = 0
            End Try

            ' Stores the Column12 value of the row being edited in l_u_nm1. Any failure here is
            ' ignored silently.
            l_u_nm1 = DataGridView1.Rows(r2).Cells("Column12").Value
        Catch ex As Exception

        End Try

    End Sub
    Public Sub lod_c4()


        Try
            ComboBox4.Items.Clear()

            ' Only accounts whose cchek is 0 or 1 are listed, ordered by fraction, and only their
            ' acom column is shown.
            strSQL1 = "select * from treetable where cchek = 0 or cchek = 1 order by fraction asc"
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index, so an empty result gives -1 and the loop never runs.
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox4.Items.Add(data_row1("acom"))
            Next
            ' Restores the previous text from selbox, which need not be one of the loaded items.
            ComboBox4.Text = selbox
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2515")
        End Try

    End Sub
    Public Sub lod_c12()
        Try


            ComboBox12.Items.Clear()
            strSQL1 = "select * from drarador021 order by taa03"
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then

                Exit Sub
            End If

            For x As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(x)
                ' Any close_lan value other than "1", "2" or "3" adds no items, but the loop still
                ' runs.
                If (close_lan = "1") Then
                    ComboBox12.Items.Add(data_row1("taa03"))
                ElseIf (close_lan = "2") Then
                    ComboBox12.Items.Add(data_row1("taa04"))
                ElseIf (close_lan = "3") Then
                    ComboBox12.Items.Add(data_row1("taa03"))

                End If

            Next
            ' After the loop data_row1 holds the last row, so the text becomes the highest taa03
            ' in sort order, whatever the language. Rows sorted as A, B, C leave "C" selected.
            ComboBox12.Text = (data_row1("taa03"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3002")
        End Try

    End Sub
    Public Sub lod_c5()



        Try
            ComboBox5.Items.Clear()
            ' There is no ORDER BY here, so the items appear in whatever order the server returns
            ' them.
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then

                Exit Sub
            End If

            For x As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(x)
                If (close_lan = "1") Or (close_lan = "3") Then
                    ComboBox5.Items.Add(data_row1("taa01"))
                ElseIf (close_lan = "2") Then
                    ComboBox5.Items.Add(data_row1("taa02"))
                End If


            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3002")
        End Try
    End Sub
    Public Sub lod_c14()
        Try
            ComboBox14.Items.Clear()
            ComboBox13.Items.Clear()
            strSQL1 = "select * from drarador029 "
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then

                Exit Sub
            End If

            ' Both lists are filled row by row in step, so the same index in ComboBox14 (taa01)
            ' and ComboBox13 (taa02) refers to the same record.
            For x As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(x)
                ComboBox14.Items.Add(data_row1("taa01"))
                ComboBox13.Items.Add(data_row1("taa02"))

            Next
            If (close_lan = "1") Or (close_lan = "3") Then
                ComboBox14.Visible = True
                ComboBox13.Visible = False
                ComboBox14.Text = bas254
            ElseIf (close_lan = "2") Then
                ComboBox14.Visible = False
                ComboBox13.Visible = True
                ComboBox13.Text = bas254
            End If
            ' Runs after the language branch, so ComboBox14 receives bas254 even when it is
            ' hidden.
            ComboBox14.Text = bas254

            ' uc36 = "1" locks both combo boxes. Any other value unlocks them.
            If uc36 = "1" Then
                ComboBox14.Enabled = False
                ComboBox13.Enabled = False
            Else
                ComboBox14.Enabled = True
                ComboBox13.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3370")
        End Try
    End Sub
    ''' <summary>
    ''' With no WHERE clause, every row of the named table is removed. oCmd only supplies the
    ''' connection; the command that runs is cmd, and Finally closes the connection even after a
    ''' failure.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String)



        Dim t2 As String
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        t2 = "delete from " & table_name
        Dim cmd As New SqlClient.SqlCommand(t2, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3159")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox5 (taa01) and ComboBox11 (taa02) in step from drarador026 and then chooses the
    ''' selection. A non-empty bas245 selects the record whose taa01 or taa02 equals it; otherwise
    ''' the record flagged taa03 = '1' is the default.
    ''' </summary>
    Public Sub lode_far1()
        Try
            ComboBox5.Items.Clear()
            ComboBox11.Items.Clear()
            query13 = "select * from drarador026 order by taa01"
            data_adapter13 = New System.Data.SqlClient.SqlDataAdapter(query13, CSUD)
            data_set13 = New System.Data.DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For x As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(x)
                ComboBox5.Items.Add(data_row13("taa01"))
                ComboBox11.Items.Add(data_row13("taa02"))
            Next

            If bas245 <> "" Then

                query13 = "select * from drarador026 where taa01 = @bas245 or taa02 = @bas245"
                data_adapter13 = New System.Data.SqlClient.SqlDataAdapter(query13, CSUD)
                data_adapter13.SelectCommand.Parameters.AddWithValue("@bas245", bas245)
                data_set13 = New System.Data.DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 >= 0 Then
                    ' With several matches, Rows(kk13) is the last one returned.
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    ComboBox5.Text = data_row13("taa01")
                    ComboBox11.Text = data_row13("taa02")

                End If

            Else
                query13 = "select * from drarador026 where taa03 ='1'"
                data_adapter13 = New System.Data.SqlClient.SqlDataAdapter(query13, CSUD)
                data_set13 = New System.Data.DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                ' kk13 = 0 means exactly one flagged record. None or several leave the text
                ' unchanged.
                If kk13 = 0 Then
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    ComboBox5.Text = data_row13("taa01")
                    ComboBox11.Text = data_row13("taa02")

                End If

            End If

            If (close_lan = "1") Or (close_lan = "3") Then
                ComboBox5.Visible = True
                ComboBox11.Visible = False
            ElseIf (close_lan = "2") Then
                ComboBox5.Visible = False
                ComboBox11.Visible = True
            End If

            ' rsunshow = "1" enables these thirteen input controls, and any other value disables
            ' them. A later currency change still re-enables TextBox1 through ComboBox3's handler.
            If rsunshow = "1" Then
                ComboBox5.Enabled = True
                ComboBox11.Enabled = True
                TextBox4.Enabled = True
                DomainUpDown1.Enabled = True
                ComboBox3.Enabled = True
                TextBox1.Enabled = True
                ComboBox20.Enabled = True
                ComboBox2.Enabled = True
                ComboBox1.Enabled = True
                ComboBox4.Enabled = True
                ComboBox6.Enabled = True
                DateTimePicker1.Enabled = True
                DateTimePicker2.Enabled = True
            Else
                ComboBox5.Enabled = False
                ComboBox11.Enabled = False
                TextBox4.Enabled = False
                DomainUpDown1.Enabled = False
                ComboBox3.Enabled = False
                TextBox1.Enabled = False
                ComboBox20.Enabled = False
                ComboBox2.Enabled = False
                ComboBox1.Enabled = False
                ComboBox4.Enabled = False
                ComboBox6.Enabled = False
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3218")
        End Try
    End Sub
    ''' <summary>
    ''' Sets coust_p and coos2 from the account named in TextBox2. Blank input gives a fixed default
    ''' label and 0.
    ''' </summary>
    Sub acc_price()
        Try

            If (TextBox2.Text.Trim = "") Then
                coust_p = "مستهلك"
                coos2 = 0
            Else
                Dim namea As String = TextBox2.Text
                strsql11 = "select * from treetable where acom = @acom"

                data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", namea)
                data_set11 = New System.Data.DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1

                ' Values are copied only when exactly one account matches. Zero or duplicate
                ' matches leave coust_p and coos2 as they were before the call.
                If kk11 = 0 Then
                    data_row11 = data_set11.Tables(0).Rows(kk11)
                    coust_p = data_row11("trea1")
                    coos2 = data_row11("trea2")

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2516")
        End Try

    End Sub
    Sub cler_datagrid()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
        ' 0 To 150 is inclusive, so each grid receives 151 empty rows.
        For x As Integer = 0 To 150

            doa = 0
            ' first stays 1 while rows are being added and is reset to 0 after the loop, so
            ' anything reading it during the adds sees 1.
            first = 1

            DataGridView1.Rows.Add()
            DataGridView2.Rows.Add()

        Next
        first = 0

        coloring_rows_DataGridView(DataGridView1)

        AutoNumberDataGridRows(DataGridView1)

        coloring_rows_DataGridView(DataGridView2)

        AutoNumberDataGridRows(DataGridView2)

    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Val gives 0 for empty, non-numeric or zero text such as "", "abc" or "0.0", and the rate
        ' is then forced to 1. Setting the text raises this event again, which stops because
        ' Val("1") is 1.
        If Val(TextBox1.Text.Trim) = 0 Then
            TextBox1.Text = 1
        End If

    End Sub
    ''' <summary>
    ''' Sets cr13 to the last row index whose first cell is non-empty, or -1 if none is. On a
    ''' 151-row grid with rows 0–4 filled, Rows(151) throws, the error is swallowed, and cr13 stays
    ''' 4.
    ''' </summary>
    Sub lap_datagridveiw2(ByVal ddvd As DataGridView)
        Try
            cr13 = -1
            For x As Integer = 0 To 1000
                If CStr(ddvd.Rows(x).Cells(0).Value) <> "" Then
                    cr13 = x
                End If

            Next x
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Label12.Text = ComboBox3.Text
        Try
            ' A currency other than the base one in bas42 takes its rate from cnumber, falling
            ' back to 1 if there is no row or the value is empty. The base currency is fixed at 1
            ' and its rate box is locked.
            If ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New System.Data.SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
                data_set = New System.Data.DataSet
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= 0 Then
                    data_row = data_set.Tables(0).Rows(kk)
                    TextBox1.Text = data_row("cnumber")
                    If TextBox1.Text.Trim = "" Then
                        TextBox1.Text = 1

                    End If
                Else
                    TextBox1.Text = 1
                End If
                TextBox1.Enabled = True
            ElseIf ComboBox3.Text = bas42 Then
                TextBox1.Text = 1
                TextBox1.Enabled = False
            End If

            ' prev is called with the customer text, datese22, the currency and now_orderz. The
            ' grid is refreshed only when sbar is 1 afterwards.
            prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            If sbar = 1 Then

                lap_datagridveiw1()

                DataGridView1.Select()
                DataGridView1.Focus()
                ' Moves to Column1 of the row after cr11. If that row does not exist, the
                ' exception is caught and reported below.
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2369")
        End Try
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Escape clears the customer text and hides the suggestion list.
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
        End If
        If (e.KeyChar = ChrW(Keys.Enter)) Then

            ' Enter moves focus into ListBox2 only when it has items; otherwise focus stays on
            ' TextBox2.
            If Not ListBox2.Items.Count <= 0 Then
                ListBox2.Select()
                ListBox2.Focus()
                Exit Sub
            End If
            TextBox2.Select()
            TextBox2.Focus()

        End If
    End Sub
    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' Renumbering and recoloring after each removal keeps the row numbers contiguous and the
        ' row colors consistent.
        Me.AutoNumberDataGridRows(DataGridView1)

        coloring_rows_DataGridView(DataGridView1)
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' Reuses TextBox10's change handler so that changing ComboBox5 triggers the same
        ' recalculation.
        TextBox10_TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Sets new_number to one more than the highest taa01 among rows whose taa07 matches
    ''' ComboBox5.Text, or to 1 when there are none. If the highest is 57, the result is 58. On
    ''' error new_number keeps its earlier value.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)


        Try
            Dim ds As New DataSet
            Dim MyAdapter As SqlClient.SqlDataAdapter
            Dim sql1 As String
            Dim r1 As Integer
            sql1 = "select top 1 * from " & table_name & " where taa07 = @taa07 order by taa01 DESC"
            MyAdapter = New SqlClient.SqlDataAdapter(sql1, CSUD)
            MyAdapter.SelectCommand.Parameters.AddWithValue("@taa07", ComboBox5.Text)
            ds = New DataSet
            MyAdapter.Fill(ds)
            r1 = ds.Tables(0).Rows.Count - 1
            If r1 < 0 Then
                new_number = 1

                Exit Sub
            Else
                data_row = ds.Tables(0).Rows(r1)
                new_number = data_row("taa01") + 1

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2034")
        End Try

    End Sub
End Class
