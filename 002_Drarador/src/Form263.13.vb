' Drives an invoice-style form over a SQL Server database reached through CSUD. It fills the
' account, branch and store lists, looks up customer accounts by name or by number as the user
' types, and sets the pricing currency and its rate. The lookups share form-level adapters, data
' sets, rows and counters (data_adapter1/2, data_set1/2, kk1/kk2), so each query overwrites the
' results of the one before it. Choosing a customer or a currency calls Prev with the customer,
' the date in datese22, the currency and now_orderz. The currency handler then uses
' Lap_datagridveiw1's cr11 to put the cursor on the first row after the last filled one.
Imports System.Data.SqlClient
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Dim strsql11 As String
    Dim strSQL As String
    Dim strSQL2 As String
    Dim data_adapter11 As SqlDataAdapter
    Dim data_adapter As SqlDataAdapter
    Dim data_row11 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim data_row As DataRow
    Dim kk11 As Integer
    Public Lode_inv As String
    Dim strSQL1 As String
    Dim data_adapter2 As SqlDataAdapter
    Dim kk2 As Integer
    Dim data_adapter1 As SqlDataAdapter
    Dim kk1 As Integer
    Dim i As Integer
    Dim name1 As String
    Dim now_orderz As String
    Dim r As Integer
    Dim acount_exist As Integer
    Dim kk As Integer
    Dim datese22 As String
    Dim msg2 As Integer
    Dim coust_p As String
    Dim coos2 As String

    Private Sub Mony_acounts(ByVal m_acount As String)
        Try
            ' مراقبة الحساب
            Dim ex_exist As String
            Dim check_sql As String
            Dim check_set As New DataSet
            ' The account name goes through Modify_table three times in a row, each pass taking
            ' the previous result, and the final string is used as a table name in the probe query
            ' below.
            ex_exist = Modify_table(m_acount)
            ex_exist = Modify_table(ex_exist)
            ex_exist = Modify_table(ex_exist)

            Try
                ' The query only checks that the table can be read. Its rows are never used, so
                ' any failure here is treated as a missing or unlinked account.
                check_sql = "select top 1 * from " & ex_exist & ""
                Dim ad As New SqlDataAdapter(check_sql, CSUD)
                check_set = New DataSet
                ad.Fill(check_set)
            Catch ex As Exception
                ' msg2 picks which warning is shown, for values 1 to 5. With any other value no
                ' message appears, but the form still closes.
                If msg2 = "1" Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                ElseIf msg2 = 2 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الصندوق الافتراضي للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                ElseIf msg2 = 3 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب ذمم فواتير المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                ElseIf msg2 = 4 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الخصم الممنوح للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                ElseIf msg2 = 5 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب مصاريف نقل المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                End If
                ' The form closes on every failed probe, whatever the value of msg2.
                Me.Close()
                Exit Sub
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2487")
        End Try
    End Sub

#Region " اصلاح خطأ ظهور رسالة في الجدول عند ملئ جميع مكوناته يجد اضافة سطر جديد "
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The context must equal the combined Formatting and PreferredSize flags. A context with
        ' only one of these flags, or with any other flag, keeps the grid's default error
        ' handling.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub
#End Region

#Region " قائمة الحسابات النهائية "

    Sub Lod_c4()
        Try
            ' dao is a one-shot skip flag. When it is "1", the next call does nothing except reset
            ' it to "0", so the call after that reloads the lists.
            If dao = "1" Then
                dao = "0"
                Exit Sub
            End If

            ComboBox4.Items.Clear()
            ComboBox18.Items.Clear()
            strSQL1 = "select * from treetable where trea21 = '1' order by fraction asc"

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index, so it is -1 when nothing matched. In that case the loop
            ' below does not run.
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then
                ' This fallback runs only when no account is marked with trea21 = '1'. It then
                ' offers every row whose cchek is '0' or '1'.
                strSQL1 = "select * from treetable where cchek = '0' or cchek = '1' order by fraction asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
            End If

            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox4.Items.Add(data_row1("acom"))
                ComboBox18.Items.Add(data_row1("acom"))
            Next
            ' Both combos get the same list and the same selbox text, so they start out in step.
            ComboBox4.Text = selbox
            ComboBox18.Text = selbox
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2515")
        End Try
    End Sub

#End Region

#Region " قائمة الفروع "

    Sub Lod_c12()
        Try

            ComboBox12.Items.Clear()
            ComboBox16.Items.Clear()
            ComboBox17.Items.Clear()
            strSQL1 = "select * from drarador021 where taa10 = @taa10 or taa10 ='جميع الفروع' order by taa09"

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            ' The query keeps branches whose taa10 equals the current ToolStripComboBox2 text,
            ' plus those stored with the fixed all-branches value.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa10", ToolStripComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ' With no rows the three combos stay cleared and no selection is made.
                Exit Sub
            End If

            For i1 As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i1)
                ' A blank entry is added before the first branch only. Item 0 is therefore always
                ' empty, and branch n sits at index n + 1. For example, 3 rows give "", b0, b1,
                ' b2.
                If i1 = "0" Then
                    ComboBox12.Items.Add("")
                    ComboBox16.Items.Add("")
                    ComboBox17.Items.Add("")

                    ' close_lan picks the name column: taa03 for 1 or 3, taa04 for 2. Any other
                    ' value adds no branch names, only the leading blank.
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox12.Items.Add(data_row1("taa03"))
                        ComboBox16.Items.Add(data_row1("taa03"))
                        ComboBox17.Items.Add(data_row1("taa03"))
                    ElseIf close_lan = "2" Then
                        ComboBox12.Items.Add(data_row1("taa04"))
                        ComboBox16.Items.Add(data_row1("taa04"))
                        ComboBox17.Items.Add(data_row1("taa04"))
                    End If
                Else

                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox12.Items.Add(data_row1("taa03"))
                        ComboBox16.Items.Add(data_row1("taa03"))
                        ComboBox17.Items.Add(data_row1("taa03"))
                    ElseIf close_lan = "2" Then
                        ComboBox12.Items.Add(data_row1("taa04"))
                        ComboBox16.Items.Add(data_row1("taa04"))
                        ComboBox17.Items.Add(data_row1("taa04"))
                    End If

                End If

            Next
            ' Index 1 is the first branch after the blank, so ComboBox12 starts on the first
            ' branch returned by the taa09 ordering.
            ComboBox12.Text = ComboBox12.Items(1).ToString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3002")
        End Try
    End Sub

#End Region

#Region " تصفير المستند وانشاء فاتورة جديدة "

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        ' Lode_inv is set to "N" before the shared Process1_Exited handler runs, with this click's
        ' sender and event arguments.
        Lode_inv = "N"
        Process1_Exited(sender, e)
    End Sub

#End Region

#Region "Lode price Acc"
    Sub Acc_price()
        Try
            ' With no customer, the pricing fields take a fixed default label and coos2 "0". The
            ' method returns before the discount controls are touched.
            If TextBox2.Text.Trim = "" Then

                coust_p = "مستهلك"
                coos2 = "0"
                Exit Sub
            End If
            Dim ty2 As String = TextBox2.Text
            strsql11 = "select * from treetable where acom = @acom"
            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", ty2)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' The account's values are copied only when exactly one row matches. With zero or
            ' several rows, coust_p and coos2 keep whatever they held before.
            If kk11 = "0" Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                coust_p = data_row11("trea1")
                coos2 = data_row11("trea2")
            End If
            ' coos2 is compared as a number, so the string "0" counts as zero. Any nonzero trea2
            ' switches the form to the discount mode below and sets cli to "2".
            If coos2 <> 0 Then
                cli = "2"
                If close_lan = "1" Then
                    Button4.Text = "خصم بالضرب"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount rate"
                ElseIf close_lan = "3" Then
                    Button4.Text = "خصم بالضرب"
                End If

                RadioButton3.Checked = True
                TextBox18.Enabled = True
                Label107.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2516")
        End Try


    End Sub
#End Region

#Region ""
    Sub Cler_datagrid()
        DataGridView1.Rows.Clear()
        ' dooo_103 is 2 only while the 400 blank rows are added, and it is set back to 1 right
        ' after.
        dooo_103 = 2
        DataGridView1.Rows.Add(400)
        dooo_103 = 1
        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
        ' DoEvents lets the grid repaint before the store query runs. There is no Try here, so a
        ' failed query reaches the caller.
        Application.DoEvents()
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        Column11.Items.Clear()
        Column18.Items.Clear()
        ' Both combo columns are filled from the same row in the same order, so index i in
        ' Column11 and index i in Column18 refer to the same store.
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column11.Items.Add(data_row2("sname"))
            Column18.Items.Add(data_row2("sname1"))
        Next i
    End Sub
#End Region

#Region ""
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        ' Val gives 0 for an empty, zero or non-numeric entry, so the rate field never stays at
        ' zero. For example, "abc" and "0" both become "1", while "0.5" is kept. The reassignment
        ' fires TextChanged again, but Val("1") is 1, so it stops there.
        If Val(TextBox1.Text.Trim) = "0" Then
            TextBox1.Text = "1"
        End If
    End Sub
#End Region

#Region ""
    Sub Lap_datagridveiw1()
        Try
            ' cr11 is read by the ComboBox3 handler as cr11 + 1, the first row after the last
            ' filled one. For an empty grid that is row 0.
            cr11 = -1
            cr12 = "0"
            ' The scan ends at the first exception, a row index past the grid, which the empty
            ' Catch absorbs. A cell whose value is Nothing reads as "". cr12 counts rows with text
            ' in the first or second cell, and cr11 is the last such index, or -1 when there is none.
            For i1 As Integer = "0" To 1000
                Dim ty1 As String = Convert.ToString(DataGridView1.Rows(i1).Cells(0).Value)
                Dim ty2 As String = Convert.ToString(DataGridView1.Rows(i1).Cells(1).Value)
                If ty1.Trim <> "" Or ty2.Trim <> "" Then
                    cr12 = cr12 + 1
                    cr11 = i1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region ""
    Sub Lap_datagridveiw2()
        Try
            ' dr12 starts at -1 and rises by one for each row with a non-empty second cell, so it
            ' ends at that count minus one. For example, three filled rows give 2.
            dr12 = -1
            For i3 As Integer = "0" To 100000
                ' An empty cell gives Nothing, which VB string comparison treats as equal to "",
                ' so such rows are not counted. The loop stops at the first row index past the
                ' grid, and the empty Catch absorbs that exception.
                Dim ty2 As String = DataGridView2.Rows(i3).Cells(1).Value
                If ty2 <> "" Then

                    dr12 = dr12 + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
#End Region
#Region "عرض عملة التسعير"
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Label12.Text = ComboBox3.Text
        Try
            ' bas42 is the base currency. Any other currency loads its stored rate, and the rate
            ' field stays editable.
            If ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"

                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1

                If kk >= 0 Then
                    ' When several currency rows share the name, the rate comes from the last one
                    ' returned.
                    data_row = data_set.Tables(0).Rows(kk)

                    ' Assigning TextBox1 fires its TextChanged guard, which turns a zero or
                    ' non-numeric rate into "1".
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

            If TextBox2.Text.Trim <> "" Then
                ' The invoice is recalculated through Prev only when a customer is entered. It
                ' uses datese22 as it was last stored, for example by TextBox20_Leave.
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            End If
            Try
                ' bas62 picks the starting column. When it is "1" the cursor goes to Column1 of
                ' the next free row, otherwise to Column2.
                If bas62 = "1" Then


                    Call Lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")


                Else
                    Call Lap_datagridveiw1()

                    DataGridView1.Select()

                    DataGridView1.Focus()
                    Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")

                End If
            Catch ex As Exception

            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2369")
        End Try
    End Sub
#End Region
#Region " خانة اختيار حساب العميل "

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Escape (character 27) hides the suggestions and clears the entry. Enter moves focus into
        ' the list only when it has items.
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
            Exit Sub
        ElseIf e.KeyChar = Chr(Keys.Enter) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
                Exit Sub
            Else
                TextBox2.Select()
                TextBox2.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.TextChanged
        Try
            ' A non-"0" ado skips one text change. The assignment at the end of the handler resets
            ' it, so only that single event is suppressed.
            If ado = "0" Then
                ' On empty text the handler returns before clearing ListBox2, so old suggestions
                ' stay in the list.
                If TextBox2.Text.Trim = "" Then Exit Sub
                ListBox2.Items.Clear()
                dd = TextBox2.Text.Trim
                ' Fewer than 3 characters never reach the database; the list is only hidden.
                If dd.Length < 3 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If

                strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' An exact, unique name match is taken as the chosen customer. TextBox15 is filled
                ' from trea8 only if it is still empty, so a value the user typed is kept. Several
                ' exact matches fall through to the partial search.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False
                    If TextBox15.Text.Trim = "" Then
                        TextBox15.Text = data_row2("trea8")

                    End If

                    Exit Sub
                End If

                ' The partial search is limited to accounts whose trea26 equals uc49 only when
                ' bas790 is "2" and uc49 is non-empty.
                If bas790 = "2" Then
                    If uc49 <> "" Then
                        strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = '1' and trea26 = @trea26 order by aname asc"
                    Else
                        strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = '1' order by aname asc"
                    End If
                Else
                    strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = '1' order by aname asc"
                End If

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                ' @trea26 is always supplied, as "" when uc49 is Nothing, even though only the
                ' restricted query refers to it.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea26", If(uc49, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    ' No partial matches: the caret goes back to the end of the text and
                    ' acount_exist is set to 1.
                    acount_exist = "1"
                    Exit Sub
                Else
                    If kk2 = "0" Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ListBox2.Items.Add(data_row2("acom"))
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                        Exit Sub
                    ElseIf kk2 > 0 Then
                        For i = "0" To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox2.Items.Add(data_row2("acom"))
                        Next i
                        ListBox2.Visible = True
                        ListBox2.BringToFront()

                    End If
                End If


            End If
            ado = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1402")
        End Try
    End Sub

#End Region

#Region " خانة اختيار الرقم الحسابي للعميل "

    Private Sub TextBox20_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox20.Leave
        Try
            ' An empty number sets Label29 to "0" and skips every lookup.
            If TextBox20.Text = "" Then
                Label29.Text = "0"
                Exit Sub
            End If

            name1 = TextBox20.Text.Trim
            ListBox2.Items.Clear()
            strSQL1 = "select * from treetable where trea13 = @trea13 and cchek = '1' order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", name1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' A unique exact account-number match fills the customer, payment mode,
            ' ToolStripComboBox3, date and ComboBox6. Several exact matches go to the partial
            ' search instead.
            If kk2 = "0" Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Setting TextBox2 raises its TextChanged search unless ado is non-"0" at that
                ' moment.
                TextBox2.Text = data_row2("acom")
                TextBox20.Text = data_row2("trea11")
                ' trea3 sets the payment mode: 0 leaves the choice open, 1 locks it to Cash and 2
                ' locks it to Credit.
                If data_row2("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row2("trea3") = "1" Then
                    ComboBox1.Text = "Cash"
                    ComboBox1.Enabled = False
                ElseIf data_row2("trea3") = 2 Then
                    ComboBox1.Text = "Credit"
                    ComboBox1.Enabled = False
                End If

                ToolStripComboBox3.Text = data_row2("trea14")
                ' datese22 holds the picker date as a four-digit year, month and day separated by
                ' slashes. It is stored before Prev so that Prev gets the current date.
                datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

                ComboBox6.Text = data_row2("trea1")
                ListBox2.Visible = False
            Else
                strSQL1 = "select * from treetable where trea13 like '%' + @trea13 + '%' and cchek = '1' order by aname asc"

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", name1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' When nothing matches even partially, the user can create the account. Its typed
                ' number goes into new_name10 before Form102 opens as a modal dialog.
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                        TextBox20.Text = ""
                        TextBox20.Focus()
                        Exit Sub
                    Else
                        new_name10 = TextBox20.Text.Trim
                        TextBox20.Text = ""
                        My.Forms.Form102.ShowDialog()
                        Exit Sub
                    End If
                Else
                    ' This branch is reached only when kk2 is at least 0, so each partial match's
                    ' number is listed and focus moves into the list.
                    If kk2 >= 0 Then
                        For i = "0" To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox2.Items.Add(data_row2("trea13"))
                        Next i
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                        ListBox2.Focus()
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4203")
        End Try
    End Sub

    Private Sub TextBox20_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox20.KeyPress
        ' Same key handling as TextBox2: Escape clears the entry and hides the list, and Enter
        ' moves into the list when it has items.
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox20.Text = ""
            TextBox20.Select()
            TextBox20.Focus()
            Exit Sub
        ElseIf e.KeyChar = Chr(Keys.Enter) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
                Exit Sub
            Else
                TextBox20.Select()
                TextBox20.Focus()
            End If
        End If
    End Sub
#End Region

End Class
